' Holds JSON properties under their names, so arbitrary relation data round-trips through
' Newtonsoft.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Public Class IRelationShip
    ''' <summary>
    ''' Json.NET fills this with JSON properties no member matches, and writes them back.
    ''' </summary>
    <JsonExtensionData>
    Public RelationD As Dictionary(Of String, JToken)

    Public Sub New()
        RelationD = New Dictionary(Of String, JToken)
    End Sub
End Class
