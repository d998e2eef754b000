Imports GSE.Libs.Common

''' <summary>
''' Each test reads its own copy of the bundled save from CopyStubSave, which creates a new
''' temporary folder every time, so writes made in one test never reach another.
''' </summary>
Public Class DataTests
    ''' <summary>
    ''' GetDataOrgFilenameIndex turns a data file name into its position in the list that ReadSave
    ''' returns.
    ''' </summary>
    Private Shared Function DataFile(ByVal J As List(Of JObject), ByVal Name As String) As JObject
        Return J(GameSaveOperator.GetDataOrgFilenameIndex(Name))
    End Function

    <Fact>
    Public Sub ASaveReadAndWrittenBackIsUnchanged()
        Dim Folder = CopyStubSave()
        Dim J = GameSaveOperator.ReadSave(Folder)
        ' A second copy receives the write, so the first copy stays untouched as the reference.
        Dim Copy = CopyStubSave()
        GameSaveOperator.WriteSave(Copy, J)
        For Each Name In {"DataUnit", "CacheData", "DataWorld", "DataBuildTown", "DataMap"}
            ' DateParseHandling.None keeps date-like text as a plain string, so DeepEquals
            ' compares exactly what is in the file rather than a parsed date.
            Dim Original = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JObject)(File.ReadAllText(Path.Combine(Folder, Name & ".json")), New Newtonsoft.Json.JsonSerializerSettings With {.DateParseHandling = Newtonsoft.Json.DateParseHandling.None})
            Assert.True(JToken.DeepEquals(Original, DataFile(GameSaveOperator.ReadSave(Copy), Name)), Name)
        Next
        ' A date the game wrote stays the string it was.
        Assert.Contains("""saveTime"":""2026-12-01T08:30:00""", File.ReadAllText(Path.Combine(Copy, "CacheData.json")))
    End Sub

    <Fact>
    Public Sub PathsReadObjectKeysFromTheRootAndNothingWhereTheyLeadNowhere()
        Dim J = GameSaveOperator.ReadSave(CopyStubSave())
        ' The path is a dot-separated chain of keys from the root, and the last argument names the
        ' key read on the object the path reaches: allUnit, then p001, then q, then d gives 3.
        Assert.Equal(3, CInt(DataOperator.getProperty(DataFile(J, "DataUnit"), "allUnit.p001.q", "d")))
        Assert.Equal(5, CInt(DataOperator.getProperty(DataFile(J, "DataWorld"), "", "playerView")))
        Assert.Equal(700201, CInt(DataOperator.getProperty(DataFile(J, "DataWorld"), "playerLog.upGrade.3", "luck")))
        ' Without a key argument, the token at the path itself comes back; here it is the qn array
        ' with four entries.
        Assert.Equal(4, CType(DataOperator.getProperty(DataFile(J, "DataUnit"), "allUnit.p001.q.qn"), JArray).Count)
        Assert.Equal(2, DataOperator.getStorageItems(DataFile(J, "DataBuildTown")).Count)
        ' Both a missing key and a path that runs on past a value give Nothing rather than an
        ' exception.
        Assert.Null(DataOperator.getProperty(DataFile(J, "DataUnit"), "allUnit.nobody.q"))
        Assert.Null(DataOperator.getProperty(DataFile(J, "DataUnit"), "allUnit.p001.q.q.d"))
    End Sub

    <Fact>
    Public Sub WritesChangeTheValueAtThePathAndSayFalseWhereThePathLeadsNowhere()
        Dim J = GameSaveOperator.ReadSave(CopyStubSave())
        Dim Units = DataFile(J, "DataUnit")
        Assert.True(DataOperator.changeKeyValue(DataFile(J, "DataWorld"), "", "playerView", 9))
        ' The array form sets keys and values pairwise: f to 3 and g to 15.
        Assert.True(DataOperator.changeKeyValue(Units, "allUnit.p001.q", {"f", "g"}, {3, 15}))
        Assert.True(DataOperator.replaceArray(Units, "allUnit.p001.q", "qv", New JArray(202, 204, 206)))
        ' Indices are passed highest first, so removing position 3 before position 0 leaves the
        ' lower positions unshifted. Two of the four entries go, and insertArrayItem then appends,
        ' giving 700201, 700301, 700401.
        Assert.True(DataOperator.removeArrayItem(Units, "allUnit.p001.q.qn", {3, 0}))
        Assert.True(DataOperator.insertArrayItem(Units, "allUnit.p001.q.qn", New JObject From {{"q", 700401}}))
        Assert.True(DataOperator.setStorageItems(DataFile(J, "DataBuildTown"), New JArray))
        Assert.Equal(9, CInt(DataFile(J, "DataWorld")("playerView")))
        ' Subtracting 2 from element 1 of the replaced qv array (204) gives 202, which confirms
        ' that the new array keeps its order.
        Assert.Equal({3, 15, 202}, {CInt(Unit(J, "p001")("q")("f")), CInt(Unit(J, "p001")("q")("g")), CInt(Unit(J, "p001")("q")("qv")(1)) - 2})
        Assert.Equal({700201, 700301, 700401}, Unit(J, "p001")("q")("qn").Select(Function(t) CInt(t("q"))))
        Assert.Empty(DataOperator.getStorageItems(DataFile(J, "DataBuildTown")))

        ' The snapshot proves that each failing call below leaves the data untouched.
        Dim Before = Units.DeepClone
        Assert.False(DataOperator.changeKeyValue(Units, "allUnit.nobody.q", "d", 1))
        Assert.False(DataOperator.changeKeyValue(Units, "allUnit.nobody.q", {"f"}, {1}))
        Assert.False(DataOperator.replaceArray(Units, "allUnit.nobody.q", "qv", New JArray))
        ' A path that ends on an object rather than an array makes both array operations return
        ' False.
        Assert.False(DataOperator.removeArrayItem(Units, "allUnit.p001.q", {0}))
        Assert.False(DataOperator.insertArrayItem(Units, "allUnit.p001.q", New JObject))
        Assert.True(JToken.DeepEquals(Before, Units))
    End Sub

    <Fact>
    Public Sub AnEntryKeepsEveryFieldThroughItemInfo()
        Dim Storage = DataOperator.getStorageItems(DataFile(GameSaveOperator.ReadSave(CopyStubSave()), "DataBuildTown"))
        Dim Entries = Storage.ToObject(Of List(Of ItemInfo))
        Assert.Equal("s002", Entries(1).q)
        Assert.Equal(2, Entries(1).w(0))
        Assert.True(JToken.DeepEquals(Storage, JArray.FromObject(Entries)))
    End Sub

    <Fact>
    Public Sub TheShippedTablesAgreeWhereTheCodeReadsTwoAtOnePositionAndNameEveryIdOfTheSave()
        Dim Info As New SysInfo(GameSaveOperator.ReadSave(CopyStubSave()))
        For i As Integer = 0 To Info.GlobalLuckIdIndex.Count - 1
            Assert.Equal(Info.IDLuckList(Info.GlobalLuckIdIndex(i)), Info.GlobalLuckNameIndex(i))
        Next
        Assert.Equal(6, Info.IDAllItemInfo.Count)
        For Each Cata In Info.IDAllItemInfo
            For i As Integer = 0 To Cata.Count - 1
                ' Pairs the i-th key with the i-th value, the same pairing that code makes when it
                ' reads Keys and Values side by side.
                Assert.Equal(Cata(Cata.Keys.ToArray()(i)), Cata.Values.ToArray()(i))
            Next
        Next
        ' Every item id in the stub save must map to a category, which means never -1.
        For Each ItemID In {10001, 10011, 10041, 40101, 20101, 40201, 20102, 50102, 50101}
            Assert.True(GameSaveOperator.GetItemCata(ItemID) >= 0, $"{ItemID}")
        Next
        Assert.Equal(5, GameSaveOperator.GetItemCata(10001))
        Assert.Equal(-1, GameSaveOperator.GetItemCata(99999))
        ' An item with its own inventory size reports 8, and an ordinary item reports 0.
        Assert.Equal(8, GameSaveOperator.GetRingInvenSize(40101))
        Assert.Equal(0, GameSaveOperator.GetRingInvenSize(10001))
        Assert.True({101, 102, 103, 104, 105}.All(AddressOf Info.IDLuckList.ContainsKey))
        Assert.True({700101, 700201, 700301}.All(AddressOf Info.IDAddLuckList.ContainsKey))
        Assert.Equal("林清雪", Info.IDUnitNameList("u002"))
        Assert.Equal({"武技", "身法", "绝技", "心法"}, DataOperator.GetSkillTypeNames)
        Assert.Equal("结晶", DataOperator.GetSkillGradeList(2))
    End Sub
End Class
