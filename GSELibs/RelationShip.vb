Imports Newtonsoft.Json.Linq

''' <summary>
''' A unit's relations, its "x" in DataUnit. Each field is one relation kind, an object of the
''' related units' ids and their favour values; as IRelationShip maps no member, every field lands
''' in RelationD and is written back as it came.
''' </summary>
Public Class RelationShip
    Inherits IRelationShip

    Private _GBInfo As SysInfo

    Public Sub SetGlobalInfo(ByVal Info As SysInfo)
        _GBInfo = Info
    End Sub

    ''' <summary>
    ''' One node per relation kind (named by its key), with a child per related unit (named by its
    ''' id) that shows the unit's name where the save has one.
    ''' </summary>
    Public Function ToTreeNode() As TreeNode()
        Dim Nodes As New List(Of TreeNode)
        For Each Kind In RelationD
            Dim KindName As String = Nothing
            _GBInfo.IDRelationKindList.TryGetValue(Kind.Key, KindName)
            Dim KindNode As New TreeNode(If(KindName, Kind.Key)) With {.Name = Kind.Key}
            For Each Unit As JProperty In Kind.Value
                Dim UnitName As String = Nothing
                _GBInfo.IDUnitNameList.TryGetValue(Unit.Name, UnitName)
                KindNode.Nodes.Add(New TreeNode(If(UnitName, Unit.Name)) With {.Name = Unit.Name})
            Next
            Nodes.Add(KindNode)
        Next
        Return Nodes.ToArray
    End Function

    Public Function GetValue(ByVal Kind As String, ByVal UnitID As String) As JToken
        Return RelationD(Kind)(UnitID)
    End Function

    Public Sub SetValue(ByVal Kind As String, ByVal UnitID As String, ByVal Value As Integer)
        RelationD(Kind)(UnitID) = Value
    End Sub

    ''' <summary>Adds the unit to the kind with a favour value of 0; a unit already there stays as it is.</summary>
    Public Sub AddRelation(ByVal Kind As String, ByVal UnitID As String)
        If RelationD(Kind)(UnitID) Is Nothing Then RelationD(Kind)(UnitID) = 0
    End Sub

    Public Sub RemoveRelation(ByVal Kind As String, ByVal UnitID As String)
        CType(RelationD(Kind), JObject).Remove(UnitID)
    End Sub

    ''' <summary>Puts another unit in the place of one, keeping its favour value and position.</summary>
    Public Sub ReplaceUnit(ByVal Kind As String, ByVal UnitID As String, ByVal NewUnitID As String)
        Dim Relation = CType(RelationD(Kind), JObject).Property(UnitID)
        Relation.Replace(New JProperty(NewUnitID, Relation.Value))
    End Sub
End Class
