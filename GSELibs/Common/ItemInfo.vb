Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace Common
    ''' <summary>
    ''' One inventory or storage entry. q is the entry's own id; w holds its numbers: w(0) is 1 for
    ''' an item and 2 for a skill book, then the item id and the amount, and more for special items
    ''' and skill records. Any other field of the entry is kept as it is.
    ''' </summary>
    Public Class ItemInfo
        Public Property q As String
        Public Property w As List(Of Integer)
        <JsonExtensionData>
        Private _OtherFields As IDictionary(Of String, JToken)
    End Class
End Namespace
