Imports Newtonsoft.Json.Linq

Namespace Common.UnitDatas.UnitExtraData
    ''' <summary>
    ''' What the unit editor keeps of a unit beside its controls: the name as the save holds it and
    ''' the player's add-lucks. Of the constructor's arguments only the saved name is kept.
    ''' </summary>
    Public Class ModifiedData
        ''' <summary>The saved name's two parts, q.q(0) and q.q(1).</summary>
        Public ReadOnly Property OriginalName As String()
        ''' <summary>Upgrade key in playerLog.upGrade (2 for the first realm reached) to its add-luck id.</summary>
        Public ReadOnly Property ExistAddLucks As New Dictionary(Of Integer, Integer)
        ''' <summary>How many add-lucks the realms reached have given.</summary>
        Public Property AddLuck As Integer
        ''' <summary>Upgrade line to the add-luck that the last apply chose for it.</summary>
        Public Property ReplaceAddLucks As IDictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)

        Public Sub New(ByVal UnitID As String, ByVal OrgUnitName As JArray, ByVal UnitName As String, ByVal Modified As Boolean)
            _OriginalName = OrgUnitName.ToObject(Of String())
        End Sub
    End Class
End Namespace
