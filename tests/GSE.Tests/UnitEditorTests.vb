Imports GSE.Libs.Common

''' <summary>
''' Drives the unit editor of frmMain from its controls, applies the edits, reads the results back
''' from the save and closes Main at the end of each test.
''' </summary>
Public Class UnitEditorTests
    Private Main As GSE.frmMain

    ''' <summary>The save as the program holds it now.</summary>
    Private Function SaveData() As List(Of JObject)
        ' The private field is read by reflection, so the JObjects returned are the ones apply
        ' writes into, and renaming the field breaks every check that uses it.
        Return GetType(GSE.frmMain).GetField("SaveData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main)
    End Function

    Private Function Player() As JObject
        ' The player unit is keyed "p001" in this save, and the other units in these tests are
        ' "u002" and "u003".
        Return Unit(SaveData(), "p001")
    End Function

    Private Function DataFile(ByVal Name As String) As JObject
        ' GameSaveOperator turns a data file name into its position in the save list.
        Return SaveData()(GameSaveOperator.GetDataOrgFilenameIndex(Name))
    End Function

    Private Shared Function Texts(ByVal Items As IEnumerable) As String()
        ' A ListView row gives its Text, and any other item is converted with CStr, so both list
        ' kinds compare as plain string arrays.
        Return Items.Cast(Of Object).Select(Function(Item) If(TypeOf Item Is ListViewItem, CType(Item, ListViewItem).Text, CStr(Item))).ToArray
    End Function

    <Fact>
    Public Sub LoadingThePlayerShowsTheSavesValuesInEveryGroup()
        Dim Ed = PlayerEditor(Main)
        ' Before any apply, the old-name boxes match the editable ones, and the last test shows
        ' them following only after apply.
        Assert.Equal({"陈", "长生", "陈", "长生"}, {Ed.tbFirstNameOld.Text, Ed.tbLastNameOld.Text, Ed.tbFirstName.Text, Ed.tbLastName.Text})
        Assert.Equal("结晶", Ed.cbLevels.Text)
        ' q_y holds 240 months and tbAge shows 20, that is 240 / 12.
        Assert.Equal({"240", "20", "1200", "100", "30", "40", "300"}, {Ed.q_y.Text, Ed.tbAge.Text, Ed.q_u.Text, Ed.tbTotalAge.Text, Ed.q_4.Text, Ed.q_k.Text, Ed.q_a.Text})
        Assert.Equal({"120", "15", "10", "20"}, {Ed.q_o.Text, Ed.q_p.Text, Ed.tbCurrX.Text, Ed.tbCurrY.Text})
        Assert.Equal({"天生神力", "福星高照"}, Texts(Ed.lbLucks.Items))
        Assert.Equal({"700101 - 道心坚定·一", "700201 - 气运加身·一", ""}, {Ed.cbAddLuck_0.Text, Ed.cbAddLuck_1.Text, Ed.cbAddLuck_2.Text})
        ' Two add-luck slots are filled and enabled, and the third stays empty and disabled.
        Assert.Equal({True, True, False}, {Ed.cbAddLuck_0.Enabled, Ed.cbAddLuck_1.Enabled, Ed.cbAddLuck_2.Enabled})
        Assert.True(Ed.cbEnableExtendedAddLucks.Checked)
        Assert.Equal({"700301 - 万法归宗"}, Texts(Ed.lbExtendedAddLucks.Items))
        Assert.Equal({"5", "困难", "1"}, {Ed.tbPlayerView.Text, Ed.cbDifficulty.Text, Ed.tbresurgeCount.Text})
        Assert.Equal({"正直", "沉稳", "孤僻", "男"}, {Ed.q_f.Text, Ed.q_g.Text, Ed.q_h.Text, Ed.cbGender.Text})
        Assert.Equal({"抚琴", "书法", "品茶"}, {Ed.q_qv_1.Text, Ed.q_qv_2.Text, Ed.q_qv_3.Text})
        Assert.Equal({"1", "8", "5", "男", "男"}, {Ed.e_w.Text, Ed.e_t.Text, Ed.w_t.Text, Ed.cbBaseAppearanceGender.Text, Ed.cbBattleAppearanceGender.Text})
        Assert.Equal({"灵石", "贡献点", "储物戒指", "回春丹", "青锋剑", "声望令"}, Texts(Ed.lvInventoryItems.Items))
        Assert.Equal("背包(3/42): 双击数量即可修改", Ed.gbInventory.Text)
        Assert.Equal({"灵草", "功法"}, Texts(Ed.lvStorageItems.Items))
        Assert.Equal(12, Ed.tvRelationship.Nodes.Count)
        ' The relation tree has a fixed set of twelve kind nodes, and kind 7 lists two named
        ' units.
        Assert.Equal({"好友", "林清雪", "王大锤"}, {Ed.tvRelationship.Nodes(7).Text, Ed.tvRelationship.Nodes(7).Nodes(0).Text, Ed.tvRelationship.Nodes(7).Nodes(1).Text})
        ' The suffix on kind 11 appears for the player, and the next test checks it is absent for
        ' another unit.
        Assert.Equal({"爱慕(别自恋了)", "陈长生"}, {Ed.tvRelationship.Nodes(11).Text, Ed.tvRelationship.Nodes(11).Nodes(0).Text})
        Assert.Equal(Color.Black, Ed.btnApplyAllModify.ForeColor)
        ' A fresh load leaves the apply button black and Changed False.
        Assert.False(Ed.Changed)
        Main.Close()
    End Sub

    <Fact>
    Public Sub AnotherUnitShowsItsOwnValuesAndLeavesThePlayerOnlyGroupsEmpty()
        Main = OpenMain()
        ' Opening the unit at index 2 of the toolbar list replaces the player editor with that
        ' unit's editor.
        Main.tscbUnits.SelectedIndex = 2
        Main.tsbOpenUnit.PerformClick()
        Dim Ed = Editor(Main)
        Assert.Equal({"王", "大锤", "练气", "多疑"}, {Ed.tbFirstName.Text, Ed.tbLastName.Text, Ed.cbLevels.Text, Ed.q_h.Text})
        Assert.Equal({"灵石"}.Length, Ed.lvInventoryItems.Items.Count)
        ' All nine add-luck slots are cleared and disabled for a unit that isn't the player.
        Assert.True(Enumerable.Range(0, 9).All(Function(i) Ed.gbAddLuck.Controls($"cbAddLuck_{i}").Text = "" AndAlso Not Ed.gbAddLuck.Controls($"cbAddLuck_{i}").Enabled))
        Assert.Empty(Ed.lbExtendedAddLucks.Items)
        Assert.Equal({"", "", ""}, {Ed.tbPlayerView.Text, Ed.cbDifficulty.Text, Ed.tbresurgeCount.Text})
        Assert.Empty(Ed.lvStorageItems.Items)
        ' Storage, its add button and the extra lucks are all disabled here.
        Assert.False(Ed.gbStorage.Enabled Or Ed.btnAddToStorage.Enabled Or Ed.gbExtendedAddLucks.Enabled)
        Assert.DoesNotContain("别自恋了", Ed.tvRelationship.Nodes(11).Text)
        Ed.tbFirstName.Text = "李"
        Ed.btnApplyAllModify.PerformClick()
        ' Apply writes the name parts into q.q of "u003".
        Assert.Equal({"李", "大锤"}, Unit(SaveData(), "u003")("q")("q").Values(Of String))
        ' CacheData keeps the player's name, while the tab text follows the edited unit.
        Assert.Equal({"陈长生", "李大锤"}, {CStr(DataFile("CacheData")("name")), Main.tcUnits.SelectedTab.Text})
        Main.Close()
    End Sub

    <Fact>
    Public Sub BaseValuesTakeDigitsOnlyTurnNegativesTo0KeepTheCapOf200AndTheAgeFollowsTheMonths()
        Dim Ed = PlayerEditor(Main)
        ' As used here, TypeKey returns True when the box refuses the key: a letter and a minus
        ' are refused in a base-value box, a digit passes, and the name box refuses nothing.
        Assert.True(TypeKey(Ed.q_1, "x"c))
        Assert.True(TypeKey(Ed.q_1, "-"c))
        Assert.False(TypeKey(Ed.q_1, "7"c))
        Assert.False(TypeKey(Ed.tbFirstName, "x"c))
        ' The refused keys still leave the button red, marking an unapplied edit.
        Assert.Equal(Color.Red, Ed.btnApplyAllModify.ForeColor)
        Ed.q_1.Text = "-5"
        ' Pasted text that is no number, or no Integer, is let through or capped without a throw.
        Ed.q_4.Text = "abc"
        ' A value past Integer is capped at 200 instead of throwing.
        Ed.q_4.Text = "99999999999"
        Assert.Equal("200", Ed.q_4.Text)
        Ed.q_4.Text = "250"
        Ed.q_k.Text = "200"
        ' The same cap doesn't hold for q_2, which keeps 250.
        Ed.q_2.Text = "250"
        Ed.q_y.Text = "99999999999"
        ' 365 months give an age of 30, because 365 / 12 is cut to a whole number.
        Ed.q_y.Text = "365"
        Assert.Equal({"0", "200", "200", "250", "30"}, {Ed.q_1.Text, Ed.q_4.Text, Ed.q_k.Text, Ed.q_2.Text, Ed.tbAge.Text})
        Assert.True(Ed.Changed)
        Ed.btnApplyAllModify.PerformClick()
        ' The four saved values match the boxes after capping and clamping.
        Assert.Equal({0, 200, 250, 365}, {CInt(Player()("q")("1")), CInt(Player()("q")("4")), CInt(Player()("q")("2")), CInt(Player()("q")("y"))})
        Main.Close()
    End Sub

    <Fact>
    Public Sub InnateLucksAreAddedReplacedAndRemoved()
        Dim Ed = PlayerEditor(Main)
        ' Starting from two lucks, adding gives three; replacing index 0 and then removing index 1
        ' leaves the pair asserted below.
        Ed.cbLucks.Text = "剑心通明"
        Ed.btnAddLuck.PerformClick()
        Ed.lbLucks.SelectedIndex = 0
        Ed.cbLucks.Text = "百毒不侵"
        Ed.btnReplaceLuck.PerformClick()
        Ed.lbLucks.SelectedIndex = 1
        Ed.btnRemoveSel.PerformClick()
        Assert.Equal({"百毒不侵", "剑心通明"}, Texts(Ed.lbLucks.Items))
        Ed.btnApplyAllModify.PerformClick()
        ' Lucks are saved in list order as their ids under q.qb.
        Assert.Equal({106, 105}, Player()("q")("qb").Select(Function(Luck) CInt(Luck("q"))))
        ' Eight more adds bring the list from 2 to 10, and the eleventh add is refused with a
        ' dialog.
        For i As Integer = 3 To 10
            Ed.btnAddLuck.PerformClick()
        Next
        Assert.Equal({"最多只能有10个"}, AnswerDialogs(Sub() Ed.btnAddLuck.PerformClick()))
        Assert.Equal(10, Ed.lbLucks.Items.Count)
        Main.Close()
    End Sub

    <Fact>
    Public Sub AddLucksOfTheRealmsReachedAndTheExtraOnesAreWrittenNewestRealmFirst()
        Dim Ed = PlayerEditor(Main)
        Ed.cbAddLuck_1.Text = "700202 - 气运加身·二"
        Ed.cbExtendedAddLuck.Text = "700401"
        ' 700401 is added after the loaded 700301, and removing index 0 leaves only 700401.
        Ed.btnAddExtendedAddLuck.PerformClick()
        Ed.lbExtendedAddLucks.SelectedIndex = 0
        Ed.btnRemoveSelExtendedAddLuck.PerformClick()
        Ed.btnApplyAllModify.PerformClick()
        ' The slot-1 choice is also written into the upgrade log of realm 3.
        Assert.Equal(700202, CInt(DataFile("DataWorld")("playerLog")("upGrade")("3")("luck")))
        ' qn holds 12001 first, then slot 1 before slot 0, then the extra lucks.
        Assert.Equal({12001, 700202, 700101, 700401}, Player()("q")("qn").Select(Function(Luck) CInt(Luck("q"))))
        Ed.cbEnableExtendedAddLucks.Checked = False
        Ed.btnApplyAllModify.PerformClick()
        ' Unticking the extra lucks drops them from qn on the next apply.
        Assert.Equal({12001, 700202, 700101}, Player()("q")("qn").Select(Function(Luck) CInt(Luck("q"))))
        Main.Close()
    End Sub

    <Fact>
    Public Sub ATypedAddLuckThatIsNoNumberIsRefusedAndNothingChanges()
        Dim Ed = PlayerEditor(Main)
        ' Deep clones keep a snapshot that later writes can't change.
        Dim Before = SaveData().Select(Function(Data) Data.DeepClone).ToList
        Ed.q_k.Text = "99"
        Ed.cbAddLuck_1.Text = "好运"
        Assert.Equal({"自输入的逆天改命必须是数字或者""数字 - 名字""格式"}, AnswerDialogs(Sub() Ed.btnApplyAllModify.PerformClick()))
        ' A refused apply writes nothing at all, not even the valid q_k edit made before it.
        Assert.True(Before.Zip(SaveData(), AddressOf JToken.DeepEquals).All(Function(Same) Same))
        Assert.True(Ed.Changed)
        Main.Close()
    End Sub

    <Fact>
    Public Sub WorldSettingsAreWrittenAndAViewEmptyOrUnder3IsRefused()
        Dim Ed = PlayerEditor(Main)
        Ed.tbPlayerView.Text = ""
        Assert.Equal({"视野不能为空"}, AnswerDialogs(Sub() Ed.btnApplyAllModify.PerformClick()))
        Ed.tbPlayerView.Text = "2"
        ' An empty view and a view of 2 are each refused, and the saved view stays 5.
        Assert.Equal({"视野不能小于3【原版默认】"}, AnswerDialogs(Sub() Ed.btnApplyAllModify.PerformClick()))
        Assert.Equal(5, CInt(DataFile("DataWorld")("playerView")))
        Ed.tbPlayerView.Text = "7"
        Ed.cbDifficulty.SelectedIndex = 3
        Ed.tbresurgeCount.Text = "4"
        Ed.btnApplyAllModify.PerformClick()
        ' Difficulty index 3 is saved as 4 in both DataWorld and CacheData.
        Assert.Equal({7, 4, 4, 4}, {CInt(DataFile("DataWorld")("playerView")), CInt(DataFile("DataWorld")("gameLevel")), CInt(DataFile("CacheData")("gameLevel")), CInt(DataFile("DataWorld")("resurgeCount"))})
        Main.Close()
    End Sub

    <Fact>
    Public Sub DispositionHobbiesGenderRealmAndReputationAreWritten()
        Dim Ed = PlayerEditor(Main)
        Ed.q_f.SelectedIndex = 0
        Ed.q_g.SelectedIndex = 2
        Ed.q_h.SelectedIndex = 5
        Ed.q_qv_1.SelectedIndex = 7
        Ed.cbGender.SelectedIndex = 1
        Ed.cbLevels.SelectedIndex = 5
        Ed.q_o.Text = "200"
        Ed.q_p.Text = "30"
        Ed.btnApplyAllModify.PerformClick()
        Dim q = Player()("q")
        ' Disposition and hobby indexes map to stored codes, and gender index 1 and realm index 5
        ' are saved as 2 and 6.
        Assert.Equal({1, 13, 16, 208, 2, 6, 200, 30}, {q("f"), q("g"), q("h"), q("qv")(0), q("r"), q("d"), q("o"), q("p")}.Select(Function(t) CInt(t)))
        Main.Close()
    End Sub

    <Fact>
    Public Sub TeleportMovesTheUnitAndItsGridEntryOnlyWhenTicked()
        Dim Ed = PlayerEditor(Main)
        ' The target boxes stay disabled until teleport is ticked.
        Assert.False(Ed.root_t.Enabled)
        Ed.cbTeleport.Checked = True
        Assert.True(Ed.root_t.Enabled And Ed.root_y.Enabled)
        Ed.root_t.Text = "30"
        Ed.root_y.Text = "40"
        Ed.btnApplyAllModify.PerformClick()
        Dim Grid As JObject = DataFile("DataMap")("allGridUnit")
        Assert.Equal({30, 40}, {CInt(Player()("t")), CInt(Player()("y"))})
        ' Grid keys are "x,y" strings, and the unit's entry moves from "10,20" to "30,40".
        Assert.True(Grid("30,40")("p001") IsNot Nothing AndAlso Grid("10,20")("p001") Is Nothing)
        Assert.Equal({"30", "40"}, {Ed.tbCurrX.Text, Ed.tbCurrY.Text})
        ' A move onto the grid the unit is on keeps it there.
        Ed.btnApplyAllModify.PerformClick()
        Assert.NotNull(DataFile("DataMap")("allGridUnit")("30,40")("p001"))
        Main.Close()
    End Sub

    <Fact>
    Public Sub ChoosingOrSearchingAnItemFindsItInInventoryAndStorage()
        Dim Ed = PlayerEditor(Main)
        Ed.tcMain.SelectedTab = Ed.tpItems
        Ed.tcItemCata.SelectedIndex = 5
        Ed.lbItemCata_5.SelectedIndex = 2
        ' Picking item 2 of category 5 selects the matching inventory row 5.
        Assert.True(Ed.lvInventoryItems.Items(5).Selected)
        Ed.cbSearchItem.Text = "灵草"
        ' Typing a search text switches both the category tab and the list selection, and selects
        ' the row in storage.
        Assert.Equal({3, 0}, {Ed.tcItemCata.SelectedIndex, Ed.lbItemCata_3.SelectedIndex})
        Assert.True(Ed.lvStorageItems.Items(0).Selected)
        Ed.cbSearchItem.Text = "回春丹"
        Assert.Equal(0, Ed.lbItemCata_0.SelectedIndex)
        Assert.True(Ed.lvInventoryItems.Items(3).Selected)
        Main.Close()
    End Sub

    <Fact>
    Public Sub ItemsAreAddedUnderTheRulesRemovedAndTheirAmountsChanged()
        Dim Ed = PlayerEditor(Main)
        Ed.tcMain.SelectedTab = Ed.tpItems
        Ed.tbAddItemAmount.Text = ""
        Ed.lbItemCata_0.SelectedIndex = 2
        Assert.Equal({"输入想要添加的物品的数量。"}, AnswerDialogs(Sub() Ed.btnAddToInventory.PerformClick()))
        Ed.tbAddItemAmount.Text = "99999999999"
        ' Empty amounts and amounts past Integer get the same prompt.
        Assert.Equal({"输入想要添加的物品的数量。"}, AnswerDialogs(Sub() Ed.btnAddToInventory.PerformClick()))
        Ed.tbAddItemAmount.Text = "5"
        Ed.btnAddToInventory.PerformClick()
        Assert.Equal("背包(4/42): 双击数量即可修改", Ed.gbInventory.Text)
        Ed.lbItemCata_0.SelectedIndex = 0
        ' This item is refused as a duplicate, yet the weapon below is added twice, giving the two
        ' 40201 entries saved later.
        Assert.Equal({"所选物品【回春丹】已存在"}, AnswerDialogs(Sub() Ed.btnAddToInventory.PerformClick()))
        Ed.tcItemCata.SelectedIndex = 2
        Ed.lbItemCata_2.SelectedIndex = 2
        Ed.btnAddToInventory.PerformClick()
        Ed.btnAddToStorage.PerformClick()
        ' Six loaded rows plus two adds put the weapon at index 7.
        Assert.Equal({"青锋剑", "1"}, {Ed.lvInventoryItems.Items(7).Text, Ed.lvInventoryItems.Items(7).SubItems(1).Text})

        Ed.lvInventoryItems.SelectedIndices.Clear()
        Ed.lvInventoryItems.Items(3).Selected = True
        Ed.btnRemoveFromInventory.PerformClick()
        Dim Row = Ed.lvInventoryItems.Items(0)
        ' Double-clicking inside the amount cell, done through reflection, opens the inline amount
        ' box.
        Dim OpenAmount = Sub() GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ed.lvInventoryItems,
            {New MouseEventArgs(MouseButtons.Left, 2, Row.SubItems(1).Bounds.X + 3, Row.SubItems(1).Bounds.Y + 3, 0)})
        ' An amount past Integer is no amount and leaves the row as it was.
        OpenAmount()
        Ed.tbEditInventoryAmount.Text = "99999999999"
        Assert.True(TypeKey(Ed.tbEditInventoryAmount, " "c))
        ' A space commits the box, but an amount past Integer leaves 5000 as it was.
        Assert.Equal("5000", Row.SubItems(1).Text)
        OpenAmount()
        Assert.True(Ed.tbEditInventoryAmount.Visible)
        Ed.tbEditInventoryAmount.Text = "6000"
        Assert.True(TypeKey(Ed.tbEditInventoryAmount, " "c))
        ' A valid amount is written to the row and hides the box.
        Assert.Equal({"6000", "False"}, {Row.SubItems(1).Text, CStr(Ed.tbEditInventoryAmount.Visible)})

        Ed.btnApplyAllModify.PerformClick()
        Dim Inventory = Player()("z")("allProps").Select(Function(Entry) String.Join(",", Entry("w")))
        ' Each entry is its "w" array joined, with the removed row 3 absent; the weapon entries
        ' carry two more values.
        Assert.Equal({"1,10001,6000", "1,10011,120", "1,40101,1", "1,40201,1,100,100", "1,10041,7", "1,20103,5", "1,40201,1,100,100"}, Inventory)
        Assert.Equal("1,40201,1,100,100", String.Join(",", DataOperator.getStorageItems(DataFile("DataBuildTown")).Last()("w")))
        Main.Close()
    End Sub

    <Fact>
    Public Sub TheInventoryTakesNoItemPastItsSizeAndTheDumpShowsItAsJson()
        Dim Ed = PlayerEditor(Main)
        Ed.tcMain.SelectedTab = Ed.tpItems
        Ed.tbAddItemAmount.Text = "1"
        Ed.tcItemCata.SelectedIndex = 2
        Ed.lbItemCata_2.SelectedIndex = 3
        ' The limit counts every row, the currencies too.
        For i As Integer = 1 To 36
            ' Thirty-six adds take the six loaded rows to 42, and the next add is refused with a
            ' single dialog.
            Ed.btnAddToInventory.PerformClick()
        Next
        Assert.Equal(42, Ed.lvInventoryItems.Items.Count)
        Assert.Single(AnswerDialogs(Sub() Ed.btnAddToInventory.PerformClick()))
        Assert.Equal(42, Ed.lvInventoryItems.Items.Count)
        Ed.btnDumpStorage.PerformClick()
        ' The dump window is taken as the last open form, and its first control holds the storage
        ' JSON.
        Dim Dump = Application.OpenForms.Cast(Of Form).Last
        Assert.Equal(DataOperator.getStorageItems(DataFile("DataBuildTown")).ToString, Dump.Controls(0).Text)
        Dump.Close()
        Main.Close()
    End Sub

    <Fact>
    Public Sub RelationsAreShownAddedRemovedRevaluedAndReplaced()
        Dim Ed = PlayerEditor(Main)
        Ed.tcMain.SelectedTab = Ed.tpRelation
        ' Kind nodes are keyed by letter and their children by unit id.
        Ed.tvRelationship.SelectedNode = Ed.tvRelationship.Nodes("i").Nodes("u002")
        Assert.Equal({"u002", "林清雪", "60"}, {Ed.tbRelationUUID.Text, Ed.tbRelationName.Text, Ed.tbRelationValue.Text})
        ' Selecting a relation fills the boxes without marking a change.
        Assert.False(Ed.Changed)
        Ed.tbRelationValue.Text = "75"
        Ed.tvRelationship.SelectedNode = Ed.tvRelationship.Nodes("r")
        ' The prompt is answered "u003", which adds that unit under kind r.
        AnswerDialogs(Sub() Ed.tsmiAddRelation.PerformClick(), "u003")
        Assert.Equal("王大锤", Ed.tvRelationship.Nodes("r").Nodes(0).Text)
        Ed.tvRelationship.SelectedNode = Ed.tvRelationship.Nodes("q").Nodes("u003")
        Ed.tsmiRemoveRelation.PerformClick()
        Ed.tvRelationship.SelectedNode = Ed.tvRelationship.Nodes("t").Nodes("u002")
        AnswerDialogs(Sub() Ed.btnReplaceUnit.PerformClick(), "u003")
        ' Replacing u002 under t with u003 keeps the value 80 shown in the boxes.
        Assert.Equal({"u003", "王大锤", "80"}, {Ed.tbRelationUUID.Text, Ed.tbRelationName.Text, Ed.tbRelationValue.Text})
        Assert.Same(Ed.cmsEditRelationShip, Ed.tvRelationship.ContextMenuStrip)
        Ed.btnApplyAllModify.PerformClick()
        Dim x = Player()("x")
        ' The edited value 75 is written, the added relation starts at 0, and the removed one
        ' leaves kind q empty.
        Assert.Equal({"{""u002"":75,""u003"":20}", "{""u003"":0}", "{}", "{""u003"":80}"}, {x("i"), x("r"), x("q"), x("t")}.Select(Function(Kind) Kind.ToString(Newtonsoft.Json.Formatting.None)))
        Main.Close()
    End Sub

    <Fact>
    Public Sub AppearanceAndItsTwoGendersAreWritten()
        Dim Ed = PlayerEditor(Main)
        Ed.e_w.Text = "9"
        Ed.w_t.Text = "12"
        Ed.cbBaseAppearanceGender.SelectedIndex = 1
        Ed.btnApplyAllModify.PerformClick()
        ' Base gender index 1 is saved as w.q 2, while e.q keeps 1.
        Assert.Equal({9, 12, 2, 1}, {Player()("q")("e")("w"), Player()("q")("w")("t"), Player()("q")("w")("q"), Player()("q")("e")("q")}.Select(Function(t) CInt(t)))
        Main.Close()
    End Sub

    <Fact>
    Public Sub ApplyingANewNameWritesItRaisesOnNameChangesAndTheTabFollows()
        Dim Ed = PlayerEditor(Main)
        Dim Raised As Dictionary(Of String, String) = Nothing
        ' The event's dictionary is copied so the assert reads what was raised.
        AddHandler Ed.OnNameChanges, Sub(Sender, Info) Raised = New Dictionary(Of String, String)(Info)
        Ed.tbFirstName.Text = "张"
        Assert.Equal(Color.Red, Ed.btnApplyAllModify.ForeColor)
        Ed.btnApplyAllModify.PerformClick()
        Assert.Equal({"张", "长生"}, Player()("q")("q").Values(Of String))
        Assert.Equal("张长生", CStr(DataFile("CacheData")("name")))
        Assert.Equal("张长生", Raised("p001"))
        ' The tab name, the tab text and the old-name box all follow the applied name.
        Assert.Equal({"张长生", "张长生", "张"}, {Ed.TabName, Main.tcUnits.SelectedTab.Text, Ed.tbFirstNameOld.Text})
        Assert.Equal(Color.Black, Ed.btnApplyAllModify.ForeColor)
        Assert.False(Ed.Changed)
        Main.Close()
    End Sub
End Class
