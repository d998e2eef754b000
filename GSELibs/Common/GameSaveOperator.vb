Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace Common
    ''' <summary>
    ''' Reads a save folder into the list that the editors index, one JSON file per data name, and
    ''' writes it back; answers item questions from the game's tables.
    ''' </summary>
    Public Class GameSaveOperator
        Private Shared ReadOnly DataNames() As String = {"DataUnit", "CacheData", "DataWorld", "DataBuildTown", "DataMap"}

        Public Shared Function GetDataOrgFilenameIndex(ByVal DataName As String) As Integer
            Return Array.IndexOf(DataNames, DataName)
        End Function

        Public Shared Function ReadSave(ByVal Folder As String) As List(Of JObject)
            Dim J As New List(Of JObject)
            For Each DataName In DataNames
                ' Dates stay the strings the game wrote, so they go back unchanged.
                Using Reader As New JsonTextReader(File.OpenText(Path.Combine(Folder, DataName & ".json"))) With {.DateParseHandling = DateParseHandling.None}
                    J.Add(JObject.Load(Reader))
                End Using
            Next
            Return J
        End Function

        Public Shared Sub WriteSave(ByVal Folder As String, ByVal J As List(Of JObject))
            For i As Integer = 0 To DataNames.Length - 1
                File.WriteAllText(Path.Combine(Folder, DataNames(i) & ".json"), J(i).ToString(Formatting.None))
            Next
        End Sub

        ''' <summary>
        ''' The item's category, the index into SysInfo.IDAllItemInfo and the tabs of tcItemCata;
        ''' -1 for an id that no category holds.
        ''' </summary>
        Public Shared Function GetItemCata(ByVal itemID As Integer) As Integer
            Return SysInfo.GameTables.IDAllItemInfo.FindIndex(Function(Cata) Cata.ContainsKey(itemID))
        End Function

        ''' <summary>The inventory slots that a ring adds; 0 for any other item.</summary>
        Public Shared Function GetRingInvenSize(ByVal itemID As Integer) As Integer
            Dim Size As Integer = 0
            SysInfo.GameTables.IDRingSizeInfo.TryGetValue(itemID, Size)
            Return Size
        End Function
    End Class
End Namespace
