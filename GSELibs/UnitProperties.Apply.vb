' Copies the values edited on this control back into the save's JSON objects, each picked from the
' shared list by its data name (DataUnit, DataWorld, CacheData, DataMap, DataBuildTown) and mostly
' written under allUnit.<unit identity>. Each Change… writer returns False to refuse, and the
' apply handler chains them with AndAlso on a deep copy of JInfo, so the first refusal stops the
' rest and discards the copy. For the player the world data and added lucks run before the unit
' writers, and teleporting runs last and only when its box is checked. The two button handlers
' show the item lists as JSON and add a chosen item to storage or inventory.
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class UnitProperties
    Inherits UserControl


    ''' <summary>
    ''' Each appearance TextBox whose name has an underscore writes its integer text to the second
    ''' part of its name, under the object named by the first part. For example a box "a_b" holding
    ''' "7" sets allUnit.&lt;id&gt;.q.a.b to 7. The results are joined with And, not AndAlso, so
    ''' every box is still written after one fails.
    ''' </summary>
    Private Function ChangeUnitAppearance(ByRef J As List(Of JObject)) As Boolean
        '外貌设定

        Dim Rst As Boolean = True

        For Each ctl As TextBox In GetAll(tpAppearance, GetType(TextBox))

            If ctl.Name.Contains("_") Then

                Dim split = ctl.Name.Split("_"c)

                Rst = Rst And DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.{split(0)}", split(1), CType(ctl.Text.Trim, Integer))
            End If

        Next

        ' Gender indexes are stored one higher, so the first entry becomes 1; the base and battle
        ' looks keep separate genders, under q.w and q.e.
        Rst = Rst And DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.w", "q", cbBaseAppearanceGender.SelectedIndex + 1)
        Rst = Rst And DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.e", "q", cbBattleAppearanceGender.SelectedIndex + 1)

        Return Rst
    End Function


    ''' <summary>
    ''' Rebuilds the whole qb array from the list box, so any luck removed from the list is gone
    ''' from the save. Blank lines are skipped.
    ''' </summary>
    Private Function ChangeLucks(ByRef J As List(Of JObject)) As Boolean
        Dim Lucks = New JArray
        For Each LuckString As String In lbLucks.Items

            If LuckString.Trim = vbNullString Then
                Continue For
            End If


            Dim LukHere As Integer
            If IsNumeric(LuckString) Then
                LukHere = CType(LuckString, Integer)
            Else
                ' A non-numeric line is a luck name, and the ID is read at the same position in
                ' the parallel ID index, so both index lists must stay in the same order.
                LukHere = _GBInfo.GlobalLuckIdIndex(_GBInfo.GlobalLuckNameIndex.IndexOf(LuckString))
            End If

            'qb
            Dim LuckJString = "{""q"":" & $"{LukHere}" & ",""w"":-1,""e"":63,""t"":" & "{""allObject"":{}}}"
            ' Every entry gets the fixed shape {q: id, w: -1, e: 63, t: {allObject: {}}}; only q
            ' changes from entry to entry.
            Dim LuckJToken As JToken = JToken.Parse(LuckJString)
            Lucks.Add(LuckJToken)
        Next

        Return DataOperator.replaceArray(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "qb", Lucks)
    End Function

    ''' <summary>
    ''' Reads up to nine add-luck combos, writes each one to the world's upgrade log, and then
    ''' rebuilds the unit's qn entries for added lucks. A combo whose text is neither a number nor
    ''' "number - name" refuses the whole apply.
    ''' </summary>
    Private Function ChangeAddLucks(ByRef J As List(Of JObject)) As Boolean
        '添加逆天改命

        Dim Result As Boolean = True

        Dim validataAddLuck As IDictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer) '验证改命是否已升，<部位索引,需要替换的改命ID>
        Dim validataedAddLucks As IList(Of Integer) = New List(Of Integer)  '包含主改命和附加改命
        Dim validataedAddLuckList As IList(Of Integer) = New List(Of Integer)  '包含主改命和附加改命
        Dim AllNewAddLucks As IList(Of Integer) = New List(Of Integer)
        Dim neatLuck As IList(Of Integer) = New List(Of Integer)

        For i As Integer = 0 To 8

            ' Disabled combos are skipped, so they write nothing and add no luck.
            If Not CType(gbAddLuck.Controls($"cbAddLuck_{i}"), ComboBox).Enabled Then
                Continue For
            End If

            '字符串转数字
            Dim LukHere As Integer

            If CType(gbAddLuck.Controls($"cbAddLuck_{i}"), ComboBox).Text.Contains("-") Then
                ' For "1234 - Name" only the number before the first dash is used.
                LukHere = CType(CType(gbAddLuck.Controls($"cbAddLuck_{i}"), ComboBox).Text.Split("-"c)(0).Trim, Integer)
            Else
                If Not IsNumeric(CType(gbAddLuck.Controls($"cbAddLuck_{i}"), ComboBox).Text) Then
                    MsgBox("自输入的逆天改命必须是数字或者""数字 - 名字""格式", MsgBoxStyle.Exclamation, "鬼谷八荒存档修改器")
                    CType(gbAddLuck.Controls($"cbAddLuck_{i}"), ComboBox).Focus()
                    Return False
                Else
                    LukHere = CType(CType(gbAddLuck.Controls($"cbAddLuck_{i}"), ComboBox).Text, Integer)
                End If
            End If

            AllNewAddLucks.Add(LukHere)

            ' Combo i writes to upGrade.{i+2}, so combo 0 goes to upGrade.2 and combo 8 to
            ' upGrade.10.
            Result = Result And DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataWorld")), $"playerLog.upGrade.{i + 2}", "luck", LukHere)

            ' An ID listed under several mapper keys is counted under each of them. For one key
            ' the highest entered ID wins, so entering 101 and then 105 under the same key keeps
            ' 105.
            For Each item In _GBInfo.IDAddLuckUpgradeMapper
                If item.Value.Contains(LukHere) Then

                    validataedAddLuckList.Add(LukHere)

                    If validataAddLuck.ContainsKey(item.Key) Then
                        If validataAddLuck.Item(item.Key) < LukHere Then '保证等级Key相同时，最高的ID能替换成功
                            validataAddLuck.Item(item.Key) = LukHere
                        End If
                    Else
                        validataAddLuck.Add(item.Key, LukHere)

                    End If

                End If
            Next

            '对validataedAddLucks删除重复的
            If Not validataedAddLucks.Contains(LukHere) And Not validataedAddLuckList.Contains(LukHere) Then
                ' validataedAddLuckList already holds every mapped ID by this point, so only IDs
                ' absent from the mapper reach this list, each once.
                validataedAddLucks.Add(LukHere)
            End If

        Next

        ' Reversed, so the last enabled combo ranks first when neatLuck is sorted below.
        AllNewAddLucks = AllNewAddLucks.Reverse.ToList

        ' Set before the qn array is touched and before the later writers run, so it holds this
        ' run's map even if the apply is later refused.
        PlayerInfo.ReplaceAddLucks = validataAddLuck

        '删除多余的逆天改命、增改key处理
        Dim playerluck = DataOperator.getProperty(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.qn")
        Dim playerluckKeyIndex As Integer = 0
        Dim RemoveluckID As IList(Of Integer) = New List(Of Integer)
        For Each itm In playerluck
            Dim addLuck As Integer = CType(itm("q"), Integer)

            ' Existing qn entries whose ID has six digits and starts with 7, such as 712345, count
            ' as added lucks and are removed before the new ones go in.
            If CStr(addLuck).Length = 6 And CStr(addLuck).StartsWith("7") Then
                RemoveluckID.Add(playerluckKeyIndex)
            End If
            ' Counts every entry, so the recorded positions match the qn array.
            playerluckKeyIndex += 1
        Next
        'Sort RemoveluckID in Descend order
        RemoveluckID = RemoveluckID.Reverse.ToList

        'remove by index
        Result = Result And DataOperator.removeArrayItem(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.qn", RemoveluckID.ToArray)

        '排序luck的添加
        For Each nat In validataAddLuck
            neatLuck.Add(nat.Value)    'validataAddLuck key无意义，Value仅用于逆天改命ID
        Next
        For Each nl In validataedAddLucks
            neatLuck.Add(nl)
        Next

        ' Orders the winners by their position in the reversed combo list. With combos 101, 202
        ' and 303 entered in that order, the result is 303, 202, 101.
        Sort(neatLuck, AllNewAddLucks)

        Dim ExtendedAddLucks As IList(Of Integer) = New List(Of Integer)

        ' Extended lucks are parsed like the combos but are not sorted. They are appended after
        ' the sorted ones in list-box order.
        If cbEnableExtendedAddLucks.Checked Then
            For Each LuckString As String In lbExtendedAddLucks.Items
                Dim LukHere As Integer

                If LuckString.Contains("-") Then
                    LukHere = CType(LuckString.Split("-"c)(0).Trim, Integer)
                Else
                    If Not IsNumeric(LuckString) Then
                        MsgBox("自输入的逆天改命必须是数字或者""数字 - 名字""格式", MsgBoxStyle.Exclamation, "鬼谷八荒存档修改器")
                        Return False
                    Else
                        LukHere = CType(LuckString, Integer)
                    End If
                End If

                ExtendedAddLucks.Add(LukHere)
            Next
        End If

        If ExtendedAddLucks.Count > 0 Then
            neatLuck = neatLuck.Concat(ExtendedAddLucks).ToList
        End If


        ' Each inserted entry's e starts at 1. Rnd with a positive argument returns a value in [0,
        ' 1), and CInt rounds that to 0 or 1, so e either stays the same or grows by one after
        ' each entry.
        Dim AddLuckChid As Integer = 1
        Randomize()
        For Each addLuck In neatLuck

            '插入逆天改命
            Dim addLuckString = "{""q"":" & $"{addLuck}" & ",""w"":-1,""e"":" & AddLuckChid & ",""t"":" & "{""allObject"":{}}}"
            Dim addLuckToken As JToken = JToken.Parse(addLuckString)
            Result = Result And DataOperator.insertArrayItem(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.qn", addLuckToken)
            AddLuckChid += CInt(Rnd(CSng(neatLuck.Count)))
        Next


        Return Result
    End Function


    ''' <summary>
    ''' Exchange sort in place: each position i is compared with every later j and swapped when j's
    ''' value comes earlier in order. Values are ranked by their first index in order, so a value
    ''' not in order gets -1 and moves to the front. Takes O(n²) comparisons.
    ''' </summary>
    Private Sub Sort(ByRef l1 As IList(Of Integer), order As IList(Of Integer))
        '排序算法Bubble Sort

        '注意的是ref 实例类型参数 List (Of xxx)传入子函数会被修改


        Dim n As Integer = l1.Count - 1

        For i As Integer = 0 To n
            For j As Integer = i + 1 To l1.Count - 1

                If order.IndexOf(l1(i)).CompareTo(order.IndexOf(l1(j))) > 0 Then
                    Dim tmp As Integer = l1(i)
                    l1(i) = l1(j)
                    l1(j) = tmp
                End If

            Next
        Next
    End Sub


    ''' <summary>
    ''' Writes the view range, difficulty and resurge count at the top level of the world data. A
    ''' view below 3 refuses the apply, and non-numeric text throws in CType.
    ''' </summary>
    Private Function ChangeWorldData(ByRef J As List(Of JObject)) As Boolean

        Dim Result As Boolean = True

        If tbPlayerView.Text.Trim = vbNullString Then
            MsgBox("视野不能为空", MsgBoxStyle.Information, "鬼谷八荒存档修改器")
            Return False
        ElseIf CType(tbPlayerView.Text, Integer) < 3 Then
            MsgBox("视野不能小于3【原版默认】", MsgBoxStyle.Information, "鬼谷八荒存档修改器")
            Return False
        End If
        Result = Result And DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataWorld")), "", "playerView", CType(tbPlayerView.Text, Integer))
        Result = Result And DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataWorld")), "", "gameLevel", cbDifficulty.SelectedIndex + 1)
        ' Difficulty goes to both DataWorld and CacheData so the two copies agree; index 0 is
        ' stored as 1.
        Result = Result And DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("CacheData")), "", "gameLevel", cbDifficulty.SelectedIndex + 1)

        '天劫
        '没找到roundCount所在文件，修改 resurgeCount 暂未发现效果
        Result = Result And DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataWorld")), "", "resurgeCount", CType(tbresurgeCount.Text, Integer))


        Return Result
    End Function

    ''' <summary>
    ''' Each combo's index selects the key at the same position in its dictionary, so the combo
    ''' items must be listed in the dictionaries' key order. Both outer trails draw on the same
    ''' dictionary. The three values are written together as q.f, q.g and q.h.
    ''' </summary>
    Private Function ChangeUnitTrails(ByRef J As List(Of JObject)) As Boolean
        Dim InTrail As Integer = _GBInfo.IDinTrailList.Keys.ToArray(q_f.SelectedIndex)
        Dim FirstOutTrail As Integer = _GBInfo.IDoutTrailList.Keys.ToArray(q_g.SelectedIndex)
        Dim SecondOutTrail As Integer = _GBInfo.IDoutTrailList.Keys.ToArray(q_h.SelectedIndex)

        Return DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", {"f", "g", "h"}, {InTrail, FirstOutTrail, SecondOutTrail})
    End Function

    Private Function ChangeUnitGender(ByRef J As List(Of JObject)) As Boolean
        ' The first gender entry is stored as 1.
        Dim gender As Integer = cbGender.SelectedIndex + 1
        Return DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "r", gender)

    End Function


    Private Function ChangeUnitHobby(ByRef J As List(Of JObject)) As Boolean


        ' Each hobby combo maps its index to an ID from 201, so the first item is 201, and the
        ' three replace the whole qv array.
        Dim Hobby = New JArray From {q_qv_1.SelectedIndex + 201, q_qv_2.SelectedIndex + 201, q_qv_3.SelectedIndex + 201}

        Return DataOperator.replaceArray(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "qv", Hobby)
    End Function

    ''' <summary>
    ''' Moves the unit between cells of DataMap's allGridUnit, whose keys are "x,y" strings holding
    ''' objects keyed by unit identity. It then stores the new coordinates as t and y on the unit.
    ''' </summary>
    Private Function ChangeUnitPosition(ByRef J As List(Of JObject)) As Boolean

        ' The text goes through Integer, so " 05" becomes "5" and the key matches the save's "x,y"
        ' form.
        Dim NewGrid As String = $"{CType(root_t.Text.Trim, Integer)},{CType(root_y.Text.Trim, Integer)}"
        Dim OldGrid As String = $"{CType(tbCurrX.Text.Trim, Integer)},{CType(tbCurrY.Text.Trim, Integer)}"

        ' The unit leaves its old grid before it joins the new one, so a move onto the grid it is on keeps it there.
        CType(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataMap"))("allGridUnit")(OldGrid), JObject).Remove(_UnitIdentity)
        If CType(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataMap"))("allGridUnit"), JObject).ContainsKey(NewGrid) Then
            If Not CType(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataMap"))("allGridUnit")(NewGrid), JObject).ContainsKey(_UnitIdentity) Then
                ' The unit's entry in a cell carries an empty string as its value.
                CType(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataMap"))("allGridUnit")(NewGrid), JObject).Add(_UnitIdentity, "")
            End If
        Else
            ' A cell with no units yet is created with this unit as its only entry.
            CType(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataMap"))("allGridUnit"), JObject).Add(NewGrid, JObject.Parse("{""" & _UnitIdentity & """:""""}"))
        End If


        Return DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}", {"t", "y"},
                                                      {CType(root_t.Text.Trim, Integer), CType(root_y.Text.Trim, Integer)})
    End Function

    ''' <summary>
    ''' Serializes the in-memory item lists and replaces the saved ones. Storage exists only for the
    ''' player and goes to DataBuildTown; inventory replaces allUnit.&lt;id&gt;.z.allProps.
    ''' </summary>
    Private Function ChangeItemInfos(ByRef J As List(Of JObject)) As Boolean

        Dim Result As Boolean = True
        Dim InvItemArray As JArray
        If IsPlayer Then
            Dim StorageItemArray As JArray = JArray.FromObject(_StorageIteminfoClasses)
            Result = Result And DataOperator.setStorageItems(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataBuildTown")), StorageItemArray)
        End If
        '添加装备-背包
        InvItemArray = JArray.FromObject(_InventoryIteminfoClasses)
        Result = Result And DataOperator.replaceArray(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.z", "allProps", InvItemArray)
        Return Result
    End Function

    ''' <summary>
    ''' Opens a separate non-modal window showing the current in-memory storage or inventory list as
    ''' indented JSON, for viewing only. The sender is typed as Button, so only a Button may be
    ''' wired to this handler.
    ''' </summary>
    Private Sub btnDump_Click(sender As Button, e As EventArgs)

        '实例化窗体
        Dim Frmdump = New Form With {
            .Size = New Size(415, 740)
        }

        '实例化文本框
        Dim txtBoxdump = New TextBox With {
            .Location = New Point(0, 0),
            .Size = Frmdump.ClientSize
        }

        Dim ArrayItems As JArray
        If sender.Name = "btnDumpStorage" Then
            ArrayItems = JArray.FromObject(_StorageIteminfoClasses)
        Else
            ArrayItems = JArray.FromObject(_InventoryIteminfoClasses)
        End If

        '文本配置
        txtBoxdump.Multiline = True
        txtBoxdump.ScrollBars = ScrollBars.Vertical
        txtBoxdump.ReadOnly = True
        ' Anchored on all four sides, so the text box follows the window when it is resized.
        txtBoxdump.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        '字符串操作
        txtBoxdump.Text = ArrayItems.ToString

        Frmdump.Controls.Add(txtBoxdump)

        Frmdump.StartPosition = FormStartPosition.CenterScreen

        Frmdump.Text = "JArray Dumper by ElriVel"

        Frmdump.Show()
    End Sub

    ''' <summary>
    ''' Adds the item selected on the current category tab to storage or inventory, depending on
    ''' which button was clicked, and adds a matching row to that ListView.
    ''' </summary>
    Private Sub btnAddItem_Click(sender As Button, e As EventArgs)

        If sender.Name = "btnAddToInventory" Then
            ' The size limit applies only to the inventory; storage is not checked.
            If lvInventoryItems.Items.Count >= _TotalInvSize Then
                MsgBox($"已达到/超出背包上限【{_TotalInvSize}】个，继续添加物品将导致游戏BUG，取消添加。{System.Environment.NewLine}如超出上限，请整理背包物品数量，否则将会导致BUG。", MsgBoxStyle.Exclamation, "鬼谷八荒存档修改器")
                Exit Sub
            End If
        End If

        '必须有物品数量

        If Not Integer.TryParse(tbAddItemAmount.Text, Nothing) OrElse CType(tbAddItemAmount.Text, Integer) = 0 Then
            MsgBox("输入想要添加的物品的数量。", MsgBoxStyle.Exclamation, "鬼谷八荒存档修改器")
            tbAddItemAmount.Focus()
        Else
            '获取选中物品相对ID
            Dim SelectedItemIndex As Integer = CType(tcItemCata.SelectedTab.Controls(0), ListBox).SelectedIndex
            ' The selected tab's first control must be the item ListBox, and its index selects the
            ' entry at the same position in that category's dictionary.
            If SelectedItemIndex < 0 Then
                MsgBox("请选择想要添加的物品。", MsgBoxStyle.Exclamation, "鬼谷八荒存档修改器")
            Else
                Dim ItemAmount As Integer = CType(tbAddItemAmount.Text, Integer)
                '确定是添加到背包还是添加到战备
                '获取配置文件中的资源(Item)绝对的ID
                Dim txt As String
                Dim lv As ListView = IIf(sender.Name = "btnAddToStorage", lvStorageItems, lvInventoryItems)
                ' 0 means storage and 1 means inventory; AddItem and CheckContain both read this
                ' code.
                Dim OptListInfo As Object = IIf(sender.Name = "btnAddToStorage", 0, 1)
                txt = _GBInfo.IDAllItemInfo(tcItemCata.SelectedIndex).Values.ToArray(SelectedItemIndex)
                Dim ItemID As Integer = _GBInfo.IDAllItemInfo(tcItemCata.SelectedIndex).Keys.ToArray(SelectedItemIndex)
                Dim innerIndex As Integer = CheckContain(OptListInfo, ItemID)
                '检查IDSpecialItemInfo里面是否含有这种物品，并获取结果（有就是xx，没有就是0）
                Dim SpecialItemInfo As Integer
                ' Items missing from IDSpecialItemInfo count as ordinary (0).
                If Not _GBInfo.IDSpecialItemInfo.TryGetValue(ItemID, SpecialItemInfo) Then
                    SpecialItemInfo = 0
                End If
                Dim CanAppend As Boolean = True
                Select Case SpecialItemInfo
                    ' Special items are always added as one separate entry with extra fields, even
                    ' when the same ID is already present, and the amount shown is forced to 1.
                    Case 2
                        '是特殊武器，有攻击力
                        ItemAmount = 1
                        AddItem(OptListInfo, New List(Of Integer) From {1, ItemID, ItemAmount, 100, 100}, "")
                    Case 1
                        '是特殊武器，无攻击力
                        ItemAmount = 1
                        AddItem(OptListInfo, New List(Of Integer) From {1, ItemID, ItemAmount, 100}, "")
                    Case 0
                        ' An ordinary item is added only once. If it is already present, its row
                        ' is selected instead; this assumes the ListView rows are in the same
                        ' order as the item list.
                        If innerIndex <> -1 Then
                            MsgBox($"所选物品【{txt}】已存在", MsgBoxStyle.Information, "鬼谷八荒存档修改器")
                            CanAppend = False
                            lv.Items(innerIndex).Selected = True
                            lv.Focus()
                            Exit Sub
                        Else
                            AddItem(OptListInfo, New List(Of Integer) From {1, ItemID, ItemAmount}, "")
                        End If
                End Select

                '添加到存档成功，添加到ListView
                If CanAppend Then
                    Dim lvm = New ListViewItem(txt)
                    lvm.SubItems.Add(CType(ItemAmount, String))
                    lv.Items.Add(lvm)
                    ' Selects the new last row so the added item is visible.
                    lv.Items.Item(lv.Items.Count - 1).Selected = True
                    UpdateInvSizeNotice()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Linear search for the first entry whose w(1), the item ID slot AddItem fills, equals ItemID.
    ''' Returns its list index, or -1 when there is no match.
    ''' </summary>
    Private Function CheckContain(OptListInfo As Integer, ItemID As Integer) As Integer

        '默认添加|优先增加背包中存在的物品


        Select Case OptListInfo
            Case 0
                For Each ll In _StorageIteminfoClasses
                    If ll.w(1) = ItemID Then
                        Return _StorageIteminfoClasses.IndexOf(ll)
                    End If
                Next

                Return -1
            Case 1
                For Each ll In _InventoryIteminfoClasses
                    If ll.w(1) = ItemID Then
                        Return _InventoryIteminfoClasses.IndexOf(ll)
                    End If
                Next

                Return -1
        End Select

    End Function

    Private Function ChangeUnitName(ByRef J As List(Of JObject)) As Boolean
        ' An unchanged name returns early and records nothing in NameChangeInfo, so the apply
        ' raises no rename event.
        If tbFirstName.Text = tbFirstNameOld.Text AndAlso tbLastName.Text = tbLastNameOld.Text Then Return True
        Dim NewName As String = tbFirstName.Text & tbLastName.Text
        ' The name is kept as a two-element array [first, last]; the CacheData copy and the tab
        ' title join them with no separator.
        Dim Result As Boolean = DataOperator.replaceArray(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "q", New JArray(tbFirstName.Text, tbLastName.Text))
        ' The player's name is also kept in CacheData.
        If IsPlayer Then Result = Result And DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("CacheData")), "", "name", NewName)
        ' Recorded in the working run only; the apply reads it after committing.
        NameChangeInfo(_UnitIdentity) = NewName
        Return Result
    End Function

    Private Function ChangeUnitGrade(ByRef J As List(Of JObject)) As Boolean
        ' Writes the grade only after it was changed; the combo index is stored one higher as q.d.
        If Not _Grade_Changed Then Return True
        Return DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "d", cbLevels.SelectedIndex + 1)
    End Function

    ''' <summary>
    ''' The base values and the two reputation values: a box named "q_b" writes key b under q.
    ''' </summary>
    Private Function ChangeUnitProperties(ByRef J As List(Of JObject)) As Boolean
        ' Joined with And, so every box is written even after one fails, and text that is not an
        ' integer throws in CType.
        Dim Result As Boolean = True
        For Each ctl As TextBox In gbBase.Controls.OfType(Of TextBox).Concat({q_o, q_p})
            If ctl.Name.Contains("_") Then
                Result = Result And DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", ctl.Name.Split("_"c)(1), CType(ctl.Text.Trim, Integer))
            End If
        Next
        Return Result
    End Function

    Private Function ChangeRelationShip(ByRef J As List(Of JObject)) As Boolean
        ' Serializes the whole in-memory relationship object and stores it as x on the unit.
        Return DataOperator.changeKeyValue(J(common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}", "x", JObject.FromObject(_RelationShip))
    End Function

    Private Sub btnApplyAllModify_Click(sender As Object, e As EventArgs) Handles btnApplyAllModify.Click
        ' The writers work on a copy of the save, which replaces it only when every one of them
        ' succeeded: a refusal leaves the save as it was.
        Dim Work As List(Of JObject) = JInfo.Select(Function(Data) CType(Data.DeepClone, JObject)).ToList
        ' Cleared first so only a rename from this run can raise the event.
        NameChangeInfo.Clear()
        ' A non-player skips the world data and add-luck writers. For the player, a refusal from
        ' either one also skips every unit writer.
        Dim Result As Boolean = Not IsPlayer OrElse (ChangeWorldData(Work) AndAlso ChangeAddLucks(Work))
        Result = Result AndAlso ChangeUnitName(Work) AndAlso ChangeUnitGrade(Work) AndAlso ChangeUnitProperties(Work) AndAlso ChangeLucks(Work) AndAlso
            ChangeUnitTrails(Work) AndAlso ChangeUnitGender(Work) AndAlso ChangeUnitHobby(Work) AndAlso ChangeUnitAppearance(Work) AndAlso
            ChangeItemInfos(Work) AndAlso ChangeRelationShip(Work) AndAlso (Not cbTeleport.Checked OrElse ChangeUnitPosition(Work))
        ' Returning here discards Work, and no flags or UI state change.
        If Not Result Then Return
        For i As Integer = 0 To JInfo.Count - 1
            ' Each element is replaced rather than the list itself, so anything holding JInfo sees
            ' the new objects.
            JInfo(i) = Work(i)
        Next
        If NameChangeInfo.ContainsKey(_UnitIdentity) Then
            _TabName = NameChangeInfo(_UnitIdentity)
            RaiseEvent OnNameChanges(Me, NameChangeInfo)
        End If
        _Grade_Changed = False
        ' Flags are reset and ReNewAll runs only after the commit, so a refused apply keeps the
        ' pending edits.
        ReNewAll()
        _Changed = False
        btnApplyAllModify.ForeColor = Color.Black
    End Sub

End Class
