Imports Newtonsoft.Json.Linq

''' <summary>
''' Reads and writes the values of a save file. A path such as "allUnit.{id}.q" walks object keys
''' from the file's root; "" is the root itself. The Boolean functions say whether the write
''' happened: False when the path does not lead to an object (or an array where one is written).
''' </summary>
Public Module DataOperator
    Public Function getProperty(ByVal J As JObject, ByVal path As String) As JToken
        Dim Node As JToken = J
        For Each Key In path.Split({"."c}, StringSplitOptions.RemoveEmptyEntries)
            Node = TryCast(Node, JObject)?(Key)
        Next
        Return Node
    End Function

    Public Function getProperty(ByVal J As JObject, ByVal path As String, ByVal key As String) As JToken
        Return TryCast(getProperty(J, path), JObject)?(key)
    End Function

    Public Function changeKeyValue(ByVal J As JObject, ByVal path As String, ByVal key As String, ByVal value As Object) As Boolean
        Dim Target = TryCast(getProperty(J, path), JObject)
        If Target Is Nothing Then Return False
        Target(key) = JToken.FromObject(value)
        Return True
    End Function

    Public Function changeKeyValue(Of T)(ByVal J As JObject, ByVal path As String, ByVal keys() As String, ByVal values() As T) As Boolean
        Dim Result As Boolean = True
        For i As Integer = 0 To keys.Length - 1
            Result = Result And changeKeyValue(J, path, keys(i), values(i))
        Next
        Return Result
    End Function

    Public Function replaceArray(ByVal J As JObject, ByVal path As String, ByVal key As String, ByVal array As JArray) As Boolean
        Return changeKeyValue(J, path, key, array)
    End Function

    ''' <summary>Removes the items at the indexes, in the order given: highest first.</summary>
    Public Function removeArrayItem(ByVal J As JObject, ByVal path As String, ByVal indexes() As Integer) As Boolean
        Dim Target = TryCast(getProperty(J, path), JArray)
        If Target Is Nothing Then Return False
        For Each Index In indexes
            Target.RemoveAt(Index)
        Next
        Return True
    End Function

    ''' <summary>Appends the token to the array.</summary>
    Public Function insertArrayItem(ByVal J As JObject, ByVal path As String, ByVal token As JToken) As Boolean
        Dim Target = TryCast(getProperty(J, path), JArray)
        If Target Is Nothing Then Return False
        Target.Add(token)
        Return True
    End Function

    ''' <summary>The player's storage, held in DataBuildTown.</summary>
    Public Function getStorageItems(ByVal J As JObject) As JArray
        Return getProperty(J, "storage")
    End Function

    Public Function setStorageItems(ByVal J As JObject, ByVal array As JArray) As Boolean
        Return replaceArray(J, "", "storage", array)
    End Function

    Public Function GetSkillTypeNames() As String()
        Return SysInfo.GameTables.SkillTypeNames.ToArray
    End Function

    Public Function GetSkillGradeList() As String()
        Return SysInfo.GameTables.GradeNames.ToArray
    End Function
End Module
