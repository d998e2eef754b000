Imports System.ComponentModel
Imports GSE.Libs.Common
Imports GSE.Libs.Common.UnitDatas.UnitExtraData
Imports Newtonsoft.Json.Linq

Partial Public Class UnitProperties : Inherits UserControl
    ''' <summary>
    ''' Maps a unit id to its new name after a rename has been applied; TabName holds the same new
    ''' name.
    ''' </summary>
    Public Property NameChangeInfo As New Dictionary(Of String, String)
    Private _StorageIteminfo As JArray = New JArray
    Private _InventoryIteminfo As JArray = New JArray
    Private _InitState As Boolean = False
    ''' <summary>
    ''' These text boxes may hold any text, so the digit filter and the numeric clamps in SetChanged
    ''' skip them.
    ''' </summary>
    Private ReadOnly _Numeric_Restrict_Ignore() As String = {"tbFirstName", "tbLastName"}
    ''' <summary>
    ''' These boxes show values worked out by CalcRealAge, so SetChanged leaves them out of the
    ''' clamping and recalculation that would otherwise re-enter on their own text.
    ''' </summary>
    Private ReadOnly _Age_Real() As String = {"tbAge", "tbTotalAge"}
    ''' <summary>
    ''' SetChanged caps a numeric value above 200 to 200 in these boxes, so typing 250 leaves 200.
    ''' </summary>
    Private ReadOnly _Restrict_200() As String = {"q_4", "q_k", "root_t", "root_y"}
    ''' <summary>
    ''' When either of these boxes changes, SetChanged calls CalcRealAge to recompute the two
    ''' derived age boxes.
    ''' </summary>
    Private ReadOnly _Calc_Age() As String = {"q_y", "q_u"}
    ''' <summary>
    ''' Caps the entries in each luck list box: btnAddLuck_Click refuses an add once a list holds
    ''' this many.
    ''' </summary>
    Private LuckLimit As Integer = 10
    ''' <summary>
    ''' True while ReNewAll or tvRelationship_AfterSelect fills controls, so the change handlers
    ''' treat the text they write as loaded data rather than an edit.
    ''' </summary>
    Private _IsOnInit As Boolean = False
    Private _Is_InStorage As Boolean = False
    Private _Is_InInventory As Boolean = False
    ''' <summary>
    ''' Format for the inventory group caption: {0} is the rows minus currency rows, {1} is the
    ''' total capacity.
    ''' </summary>
    Private ReadOnly _InvNotice As String = "背包({0}/{1}): 双击数量即可修改"
    ''' <summary>
    ''' Item ids counted in _CurrencyCount; rows with these ids do not count toward the used slots
    ''' in the caption.
    ''' </summary>
    Private ReadOnly _Currencies As New List(Of Integer) From {10001, 10011, 10041}
    Private _CurrencyCount As Integer = 0
    Private _TotalInvSize As Integer = 0
    ''' <summary>
    ''' The grade as stored, which is 1-based; cbLevels shows it at index value - 1, and
    ''' SetCBChanged compares against that index.
    ''' </summary>
    Private _Orginal_Grade_Index As Integer = 0
    Private _Grade_Changed As Boolean = False

    ''' <summary>
    ''' Raised after applying all changes renamed the unit; NameChangeInfo maps its id to the new
    ''' name, which TabName now holds too.
    ''' </summary>
    Public Delegate Sub OnNameChangesEventHandler(ByVal sender As UnitProperties, ByVal NameChangeInfo As Dictionary(Of String, String))

    ''' <summary>
    ''' Only stores the identity and shared info; the save data arrives later through InitUnitData,
    ''' which waits until Load has finished.
    ''' </summary>
    Public Sub New(ByVal UnitID As String, ByVal UnitName As String, ByRef MainInfo As SysInfo, Optional ByVal Player As Boolean = False)
        InitializeComponent()
        _UnitIdentity = UnitID
        _GBInfo = MainInfo
        _IsPlayer = Player
        _TabName = UnitName
    End Sub

    ''' <summary>
    ''' Rejects any key that is neither a digit nor a control key, so Backspace and similar keys
    ''' still work; the name boxes are exempt.
    ''' </summary>
    Private Sub RestrictDigital(ByVal sender As TextBox, ByVal e As KeyPressEventArgs)
        If _Numeric_Restrict_Ignore.Contains(sender.Name) Then Return
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            ' A rejected key still counts as an edit outside loading; during loading the apply
            ' button is reset to black and the key is left unhandled.
            If _IsOnInit = False Then
                _Changed = True
                btnApplyAllModify.ForeColor = Color.Red
            Else
                btnApplyAllModify.ForeColor = Color.Black
                Return
            End If
            ' In an amount box, a non-digit key such as Enter's character ends the edit and
            ' commits what was typed.
            If sender.Name.Contains("Amount") Then tbEditAmount_ModifyEnd(sender, New EventArgs)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Owner-draws the category list rows as a bordered, centred label, bold on the selected row,
    ''' inside the row bounds.
    ''' </summary>
    Private Sub LB_DrawItem(ByVal sender As ListBox, ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        Dim rect As New RectangleF(e.Bounds.X + 1, e.Bounds.Y + 1, e.Bounds.Width - 5, e.Bounds.Height - 3)
        Dim rect2 As New Rectangle(e.Bounds.X + 1, e.Bounds.Y + 1, e.Bounds.Width - 3, e.Bounds.Height - 3)
        Dim flag As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected

        Select Case e.Index
            ' Indexes outside the item range, such as -1 on an empty list, draw only the
            ' background and the focus rectangle.
            Case Is < 0, Is >= sender.Items.Count
                Exit Select
            Case Else
                Using brush As New SolidBrush(IIf(flag, Color.Violet, Color.AliceBlue)), textBrush As New SolidBrush(IIf(flag, Color.White, Color.DarkViolet)),
                      pen As New Pen(CType(IIf(flag, Color.White, Color.FromArgb(-3348993)), Color), 1),
                      font As New Font("宋体", 9, CType(IIf(flag = True, FontStyle.Bold, FontStyle.Regular), FontStyle)),
                      stringFormat As New StringFormat() With {.Alignment = StringAlignment.Center}
                    e.Graphics.FillRectangle(brush, e.Bounds)
                    Dim s As String = sender.Items(e.Index).ToString()
                    stringFormat.LineAlignment = StringAlignment.Center
                    e.Graphics.DrawRectangle(pen, rect2)
                    e.Graphics.DrawString(s, font, textBrush, rect, stringFormat)
                End Using
        End Select

        e.DrawFocusRectangle()
    End Sub

    Private Sub LB_SelectIndexChanged(ByVal sender As ListBox, ByVal e As EventArgs)
        If sender.SelectedIndex < 0 Then Return
        ' The category number comes from the list box's name suffix, so "lbItemCata_3" reads
        ' category 3.
        Dim ItemCata As Integer = CInt(sender.Name.Replace("lbItemCata_", ""))
        ' Row n in the list matches key n of the category dictionary, because Load filled the list
        ' from Values in that same order.
        Dim ItemID As Integer = _GBInfo.IDAllItemInfo(ItemCata).Keys.ToArray()(sender.SelectedIndex)
        SearchAndLocateItem(ItemID)
    End Sub

    ''' <summary>
    ''' Selects the first storage row (player only) and the first inventory row whose entry has this
    ''' id, and records in the two flags whether a row was found.
    ''' </summary>
    Private Sub SearchAndLocateItem(ByVal itemID As Integer)
        If Me.IsPlayer Then
            If _StorageIteminfoClasses.Count > 0 Then
                _Is_InStorage = False
                For Each ItemInfo_Storage As ItemInfo In _StorageIteminfoClasses
                    If ItemInfo_Storage.w(1) = itemID Then
                        Dim ItemIndex As Integer = _StorageIteminfoClasses.IndexOf(ItemInfo_Storage)
                        ' Rows and entries share indexes, so the entry's index is also its list
                        ' view row.
                        lvStorageItems.Items(ItemIndex).Selected = True
                        _Is_InStorage = True
                        Exit For
                    End If
                Next
            End If
        End If
        _Is_InInventory = False
        If _InventoryIteminfoClasses.Count > 0 Then
            For Each Iteminfo_Inven As ItemInfo In _InventoryIteminfoClasses
                If Iteminfo_Inven.w(1) = itemID Then
                    Dim ItemIndex As Integer = _InventoryIteminfoClasses.IndexOf(Iteminfo_Inven)
                    lvInventoryItems.Items(ItemIndex).Selected = True
                    _Is_InInventory = True
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs on every text change of every text box: it marks the unit edited, then applies the
    ''' per-box numeric rules.
    ''' </summary>
    Private Sub SetChanged(ByVal sender As TextBox, ByVal e As EventArgs)
        If _IsOnInit = False Then
            _Changed = True
            btnApplyAllModify.ForeColor = Color.Red
        Else
            btnApplyAllModify.ForeColor = Color.Black
            Return
        End If
        If sender.Name.Contains("Amount") Then Return
        ' An empty or blank box is left as typed, so the user can clear a box before typing a new
        ' number.
        If sender.Text.Trim = Nothing Then Return
        If _Age_Real.Contains(sender.Name) Then Return
        If _Numeric_Restrict_Ignore.Contains(sender.Name) Then Return

        ' A negative number becomes 0, so "-5" turns into "0", except in boxes named with
        ' "Relation", which may stay negative; the new text raises TextChanged again and runs this
        ' handler once more.
        If IsNumeric(sender.Text) AndAlso CDbl(sender.Text) < 0 Then
            If sender.Name.Contains("Relation") = False Then
                sender.Text = 0
            End If
        End If

        If _Restrict_200.Contains(sender.Name) Then
            If IsNumeric(sender.Text) AndAlso CDbl(sender.Text) > 200 Then sender.Text = 200
        End If

        ' After the clamps, a change to either source box refreshes the derived ages.
        If _Calc_Age.Contains(sender.Name) Then CalcRealAge()
    End Sub

    ''' <summary>
    ''' Each derived box is the integer quotient of its source by 12, so 250 shows 20; text that is
    ''' not numeric or is negative leaves the derived box unchanged.
    ''' </summary>
    Private Sub CalcRealAge()
        If IsNumeric(q_y.Text.Trim) Then
            If CLng(q_y.Text) >= 0 Then
                tbAge.Text = String.Format("{0}", CLng(q_y.Text) \ 12)
            End If
        End If
        If IsNumeric(q_u.Text.Trim) Then
            If CLng(q_u.Text) >= 0 Then
                tbTotalAge.Text = String.Format("{0}", CLng(q_u.Text) \ 12)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any combo change outside loading marks the unit edited; for cbLevels it also records whether
    ''' the grade now differs from the loaded one.
    ''' </summary>
    Private Sub SetCBChanged(ByVal sender As ComboBox, ByVal e As EventArgs)
        If _IsOnInit = False Then
            _Changed = True
            btnApplyAllModify.ForeColor = Color.Red
        Else
            Return
        End If
        If sender.Name.Contains("cbLevel") Then
            If sender.SelectedIndex <> _Orginal_Grade_Index - 1 Then _Grade_Changed = True
        End If
    End Sub

    ''' <summary>
    ''' Returns every descendant of the control, at any depth, whose exact type is the one given;
    ''' subclasses of that type are not matched.
    ''' </summary>
    Public Function GetAll(ByVal control As Control, ByVal type As Type) As IEnumerable(Of Control)
        Dim controls = control.Controls.Cast(Of Control)()
        Return controls.SelectMany(Function(ctrl) GetAll(ctrl, type)).Concat(controls).Where(Function(c) c.GetType() = type)
    End Function

    ''' <summary>
    ''' Blocks, while still pumping messages, until Load has set _InitState, then fills every tab;
    ''' an exception anywhere in here returns False.
    ''' </summary>
    Public Function InitUnitData(ByRef J As List(Of JObject)) As Boolean
        Try
            While _InitState = False
                Application.DoEvents()
            End While
            JInfo = J
            ReNewAll()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' _IsOnInit stays True while loading, so the change handlers do not mark the unit edited
    ''' during loading.
    ''' </summary>
    Private Sub ReNewAll()
        _IsOnInit = True
        ' A loader that throws is abandoned at that statement and the next loader still runs, so
        ' one bad field leaves only its own controls partly filled, and _IsOnInit is still reset
        ' at the end.
        On Error Resume Next
        Call LoadUnitBaseData(JInfo)
        Call LoadUnitProperties(JInfo)
        ' Runs after LoadUnitProperties because it reads the q_y and q_u boxes that
        ' LoadUnitProperties fills.
        Call CalcRealAge()
        Call LoadUnitExtraData(JInfo)
        Call LoadLucks(JInfo)
        If IsPlayer Then
            Call LoadAddLucks(JInfo)
            Call LoadWorldData(JInfo)
        End If
        Call LoadUnitTrails(JInfo)
        Call LoadUnitGender(JInfo)
        Call LoadUnitHobby(JInfo)
        Call LoadUnitAppearance(JInfo)
        ' Loads the item lists after the base data, because the capacity caption uses
        ' _BaseInvSize.
        Call LoadItemInfo(JInfo)
        Call LoadRelationShipInfo(JInfo)
        _IsOnInit = False
    End Sub

    Private Sub LoadRelationShipInfo(ByRef J As List(Of JObject))
        ' Reads the relation data from the unit's x property and builds the tree from it.
        _RelationShip = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.x").ToObject(Of RelationShip)
        _RelationShip.SetGlobalInfo(_GBInfo)
        InitRelationShipInfoTreeview()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from _RelationShip, so it also serves as the redraw after each
    ''' relation edit.
    ''' </summary>
    Private Sub InitRelationShipInfoTreeview()
        tvRelationship.Nodes.Clear()
        tvRelationship.Nodes.AddRange(_RelationShip.ToTreeNode())
        If IsPlayer Then
            ' For the player, the twelfth root node and its first child are marked red with an
            ' extra caption.
            tvRelationship.Nodes(11).Text += "(别自恋了)"
            tvRelationship.Nodes(11).ForeColor = Color.Red
            tvRelationship.Nodes(11).Nodes(0).ForeColor = Color.Red
        End If
        tvRelationship.ExpandAll()
        ' A rebuild outside loading comes from an edit, so the unit counts as changed.
        If Not _IsOnInit Then _Changed = True
    End Sub

    Private Sub LoadUnitAppearance(ByRef J As List(Of JObject))
        ' An appearance box named "a_b" reads property b of allUnit.<id>.q.a; any parts after the
        ' second are ignored.
        For Each ctrl As TextBox In GetAll(tpAppearance, GetType(TextBox))
            If ctrl.Name.Contains("_") Then
                Dim keyinfo = ctrl.Name.Split("_")
                ctrl.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.{keyinfo(0)}", $"{keyinfo(1)}")
            End If
        Next
        Dim BaseGenderInfo As Integer = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.w", "q")
        Dim BattleGenderInfo As Integer = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.e", "q")
        ' Both gender values are stored 1-based, so a stored 1 selects the first entry.
        cbBaseAppearanceGender.SelectedIndex = BaseGenderInfo - 1
        cbBattleAppearanceGender.SelectedIndex = BattleGenderInfo - 1
    End Sub

    Private Sub LoadItemInfo(ByRef J As List(Of JObject))
        If Me.IsPlayer Then
            lvStorageItems.Items.Clear()
            ' Only the player has storage, read from the town data; when the unit is not the
            ' player, storage rows and entries are left as they were.
            _StorageIteminfo = getStorageItems(J(GameSaveOperator.GetDataOrgFilenameIndex("DataBuildTown")))
            _StorageIteminfoClasses = _StorageIteminfo.ToObject(Of List(Of ItemInfo))
            For Each Iteminfo_Storage As ItemInfo In _StorageIteminfoClasses
                Dim Item_Storage As New ListViewItem(CStr(Iteminfo_Storage.w(1)))
                ' Kind 1 is an item with its catalogue name and amount w(2); kind 2 shows the
                ' fixed skill caption with amount 1; any other kind keeps its id as text and has
                ' no amount column.
                If Iteminfo_Storage.w(0) = 1 Then
                    Item_Storage.Text = _GBInfo.IDAllItemInfo(GameSaveOperator.GetItemCata(Iteminfo_Storage.w(1)))(Iteminfo_Storage.w(1))
                    Item_Storage.SubItems.Add($"{Iteminfo_Storage.w(2)}")
                ElseIf Iteminfo_Storage.w(0) = 2 Then
                    Item_Storage.Text = "功法"
                    Item_Storage.SubItems.Add("1")
                End If
                ' Rows are added in the same order as the entries, which ItemsOf and every
                ' index-based edit rely on.
                lvStorageItems.Items.Add(Item_Storage)
            Next
        End If
        _InventoryIteminfo = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.z.allProps")
        _InventoryIteminfoClasses = _InventoryIteminfo.ToObject(Of List(Of ItemInfo))
        Dim equipItems = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.j")
        ' The first equip slot holds the key of the inventory entry whose id sets the extra
        ' capacity; a blank key adds nothing.
        Dim RingNo As String = DirectCast(equipItems, JArray)(0).ToString()
        Dim RingInvEnlargeSize As Integer = 0
        _CurrencyCount = 0
        lvInventoryItems.Items.Clear()
        For Each Iteminfo_Inven As ItemInfo In _InventoryIteminfoClasses
            Dim Item_Inven As New ListViewItem(CStr(Iteminfo_Inven.w(1)))
            If Iteminfo_Inven.w(0) = 1 Then
                Item_Inven.Text = _GBInfo.IDAllItemInfo(GameSaveOperator.GetItemCata(Iteminfo_Inven.w(1)))(Iteminfo_Inven.w(1))
                Item_Inven.SubItems.Add($"{Iteminfo_Inven.w(2)}")
            ElseIf Iteminfo_Inven.w(0) = 2 Then
                Item_Inven.Text = "功法"
                Item_Inven.SubItems.Add("1")
            End If
            ' Currency rows are counted so that the caption can leave them out of the used slots.
            If _Currencies.Contains(Iteminfo_Inven.w(1)) Then _CurrencyCount += 1
            If RingNo.Trim <> Nothing Then
                If Iteminfo_Inven.q = RingNo Then RingInvEnlargeSize = GameSaveOperator.GetRingInvenSize(Iteminfo_Inven.w(1))
            End If
            lvInventoryItems.Items.Add(Item_Inven)
        Next
        ' Capacity is the base size plus the ring's bonus; for example, a base of 20 and a ring
        ' adding 10 shows x/30.
        _TotalInvSize = _BaseInvSize + RingInvEnlargeSize
        UpdateInvSizeNotice()
    End Sub

    ''' <summary>
    ''' Must be called after any change to the inventory rows or to _CurrencyCount, because the
    ''' caption does not update by itself.
    ''' </summary>
    Private Sub UpdateInvSizeNotice()
        gbInventory.Text = String.Format(_InvNotice, lvInventoryItems.Items.Count - _CurrencyCount, _TotalInvSize)
    End Sub

    Private Sub LoadUnitBaseData(ByRef J As List(Of JObject))
        Dim OrgUnitName As Object = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.q")
        ' The player's name comes from the cache data; any other unit's name is the two parts of
        ' q.q joined.
        Dim unitname As Object = IIf(IsPlayer, getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("CacheData")), "name"), (TryCast(OrgUnitName, JArray)(0).ToString() & TryCast(OrgUnitName, JArray)(1).ToString()))
        Dim OrgUnitGradeIndex = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "d")
        _Orginal_Grade_Index = OrgUnitGradeIndex
        ' The stored grade is 1-based, so a stored 3 selects index 2.
        cbLevels.SelectedIndex = _Orginal_Grade_Index - 1
        ' PlayerInfo keeps the original name, so the "Old" boxes keep the loaded name while the
        ' editable boxes take the new one.
        PlayerInfo = New ModifiedData(_UnitIdentity, OrgUnitName, unitname, False)
        tbFirstNameOld.Text = PlayerInfo.OriginalName(0)
        tbLastNameOld.Text = PlayerInfo.OriginalName(1)
        tbFirstName.Text = PlayerInfo.OriginalName(0)
        tbLastName.Text = PlayerInfo.OriginalName(1)
    End Sub

    Private Sub LoadUnitProperties(ByRef J As List(Of JObject))
        ' Only text boxes placed directly in gbBase are read; a box named "q_y" reads property y
        ' of allUnit.<id>.q.
        For Each ctrl In gbBase.Controls
            If TypeOf ctrl Is TextBox Then
                If CType(ctrl, TextBox).Name.Contains("_") Then
                    Dim keyinfo = CType(ctrl, TextBox).Name.Split("_")
                    CType(ctrl, TextBox).Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", $"{keyinfo(1)}")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The position boxes read t and y from the unit object itself, not from its q object.
    ''' </summary>
    Private Sub LoadUnitExtraData(ByRef J As List(Of JObject))
        q_o.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "o")
        q_p.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "p")
        tbCurrX.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}", "t")
        tbCurrY.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}", "y")
    End Sub

    Private Sub LoadLucks(ByRef J As List(Of JObject))
        Dim LucksInfo As Object = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.qb")
        lbLucks.Items.Clear()
        ' Each luck shows its catalogue name, or its bare id when the catalogue does not list it.
        For Each j_Luck As JToken In TryCast(LucksInfo, JArray)
            If _GBInfo.IDLuckList.ContainsKey(CInt(j_Luck("q"))) Then
                lbLucks.Items.Add(_GBInfo.IDLuckList(CInt(j_Luck("q"))))
            Else
                lbLucks.Items.Add(CInt(j_Luck("q")))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the player's add-lucks from the world log and the unit's extra add-lucks, and fills
    ''' the nine slots and the extended list.
    ''' </summary>
    Private Sub LoadAddLucks(ByRef J As List(Of JObject))
        Dim AddLucksInfo As Object = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataWorld")), "playerLog.upGrade")
        Dim AddLuckCount As Integer = CType(AddLucksInfo, JToken).Children.Count
        Dim ExistAddLuckIDList As New List(Of Integer)
        Dim ExistAddLuckList As New List(Of String)
        Dim ExistExAddLuckList As New List(Of String)
        PlayerInfo.ExistAddLucks.Clear()
        ' Keys are read as "2" up to count + 1, so three children are read as keys 2, 3 and 4;
        ' PlayerInfo.ExistAddLucks keeps the same keys.
        For i As Integer = 2 To CType(AddLucksInfo, JToken).Children.Count + 1
            Dim SingleAddLuck As JToken = CType(AddLucksInfo, JToken)($"{i}")
            ExistAddLuckList.Add($"{CInt(SingleAddLuck("luck"))} - {IIf(_GBInfo.IDAddLuckList.ContainsKey(CInt(SingleAddLuck("luck"))), _GBInfo.IDAddLuckList(CInt(SingleAddLuck("luck"))), CInt(SingleAddLuck("luck")))}")
            ExistAddLuckIDList.Add(CInt(SingleAddLuck("luck")))
            PlayerInfo.ExistAddLucks.Add(i, CInt(SingleAddLuck("luck")))
        Next
        Dim ExtendedAddLucks As Object = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.qn")
        For Each ex As JToken In TryCast(ExtendedAddLucks, JArray)
            Dim luck As Integer = CInt(ex("q"))
            Const ADDLUCK_ID_LENGTH As Integer = 6
            ' Only six-digit ids that start with 7 are taken as add-lucks: 700123 qualifies, 70012
            ' does not; ids already in the log are left out.
            If luck.ToString().Length = ADDLUCK_ID_LENGTH And luck.ToString().StartsWith("7") Then
                If Not ExistAddLuckIDList.Contains(luck) Then ExistExAddLuckList.Add($"{luck} - {IIf(_GBInfo.IDAddLuckList.ContainsKey(luck), _GBInfo.IDAddLuckList(luck), luck)}")
            End If
        Next
        ' The extended list is only filled, and the option only checked, when at least one extra
        ' add-luck exists; otherwise both keep their current state.
        If ExistExAddLuckList.Count > 0 Then
            cbEnableExtendedAddLucks.Checked = True
            lbExtendedAddLucks.Items.Clear()
            lbExtendedAddLucks.Items.AddRange(ExistExAddLuckList.ToArray)
        End If
        PlayerInfo.AddLuck = AddLuckCount
        PlayerInfo.ReplaceAddLucks.Clear()
        ' Fills the slots from ExistAddLuckList, whose entries are in key order starting at key 2.
        ActiveAddLuckModify(ExistAddLuckList)
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Wires the shared handlers, fills every list from the shared info, then sets _InitState,
    ''' which releases InitUnitData.
    ''' </summary>
    Private Sub UnitProperties_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Every text box and combo box gets these handlers, the amount boxes and relation boxes
        ' included.
        For Each tb As TextBox In GetAll(Me, GetType(TextBox))
            AddHandler tb.KeyPress, AddressOf RestrictDigital
            AddHandler tb.TextChanged, AddressOf SetChanged
        Next
        For Each cb As ComboBox In GetAll(Me, GetType(ComboBox))
            AddHandler cb.SelectedIndexChanged, AddressOf SetCBChanged
        Next
        cbLevels.Items.AddRange(_GBInfo.GradeNames.ToArray)
        q_f.Items.AddRange(_GBInfo.IDinTrailList.Values.ToArray)
        q_g.Items.AddRange(_GBInfo.IDoutTrailList.Values.ToArray)
        q_h.Items.AddRange(_GBInfo.IDoutTrailList.Values.ToArray)
        For Each cb In {q_qv_1, q_qv_2, q_qv_3}
            cb.Items.AddRange(_GBInfo.HobbyNames.ToArray)
        Next
        cbLucks.Items.AddRange(_GBInfo.GlobalLuckNameIndex.ToArray)
        Dim AddLuckNames = _GBInfo.IDAddLuckList.Select(Function(AddLuck) $"{AddLuck.Key} - {AddLuck.Value}").ToArray
        For Each cb In gbAddLuck.Controls.OfType(Of ComboBox).Concat({cbExtendedAddLuck})
            cb.Items.AddRange(AddLuckNames)
        Next
        ' Each of the six category tabs holds its list box as its first control; the lists and the
        ' search box are filled in dictionary order, which the index lookups rely on.
        For i As Integer = 0 To 5
            Dim lb As ListBox = tcItemCata.TabPages(i).Controls(0)
            lb.DrawMode = DrawMode.OwnerDrawFixed
            lb.Items.AddRange(_GBInfo.IDAllItemInfo(i).Values.ToArray)
            cbSearchItem.Items.AddRange(_GBInfo.IDAllItemInfo(i).Values.ToArray)
            AddHandler lb.DrawItem, AddressOf LB_DrawItem
            AddHandler lb.SelectedIndexChanged, AddressOf LB_SelectIndexChanged
        Next
        AddHandler btnDumpInventory.Click, AddressOf btnDump_Click
        AddHandler btnDumpStorage.Click, AddressOf btnDump_Click
        AddHandler btnAddToInventory.Click, AddressOf btnAddItem_Click
        AddHandler btnAddToStorage.Click, AddressOf btnAddItem_Click
        tvRelationship.ContextMenuStrip = cmsEditRelationShip
        ' The storage and the world settings belong to the player alone.
        btnDumpInventory.Visible = True
        btnDumpStorage.Visible = IsPlayer
        ' Storage and world controls are usable only for the player.
        For Each ctrl As Control In {gbExtendedAddLucks, gbStorage, btnAddToStorage, btnRemoveFromStorage, tbPlayerView, cbDifficulty, tbresurgeCount}
            ctrl.Enabled = IsPlayer
        Next
        ' Syncs the extended controls with the checkbox; MarkChanged does nothing yet because
        ' _InitState is still False.
        cbEnableExtendedAddLucks_CheckedChanged(cbEnableExtendedAddLucks, EventArgs.Empty)
        _InitState = True
    End Sub

    Private Sub LoadWorldData(ByRef J As List(Of JObject))
        ' An empty path reads the property from the root of the world data.
        tbPlayerView.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataWorld")), "", "playerView")
        ' The difficulty is stored 1-based, so a stored 2 selects index 2 - 1 = 1.
        cbDifficulty.SelectedIndex = CInt(getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataWorld")), "", "gameLevel")) - 1
        tbresurgeCount.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataWorld")), "", "resurgeCount")
    End Sub

    Private Sub LoadUnitTrails(ByRef J As List(Of JObject))
        ' A stored trait id selects its position in the dictionary keys; an id not in the
        ' dictionary gives -1, which clears the selection.
        q_f.SelectedIndex = _GBInfo.IDinTrailList.Keys.ToList.IndexOf(CInt(getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "f")))
        q_g.SelectedIndex = _GBInfo.IDoutTrailList.Keys.ToList.IndexOf(CInt(getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "g")))
        q_h.SelectedIndex = _GBInfo.IDoutTrailList.Keys.ToList.IndexOf(CInt(getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "h")))
    End Sub

    Private Sub LoadUnitGender(ByRef J As List(Of JObject))
        cbGender.SelectedIndex = CInt(getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "r")) - 1
    End Sub

    Private Sub LoadUnitHobby(ByRef J As List(Of JObject))
        Dim Hobby = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.qv")
        For i As Integer = 1 To 3
            ' Hobby ids map to positions by subtracting 201, so a stored 203 selects index 2.
            CType(gbSetting.Controls($"q_qv_{i}"), ComboBox).SelectedIndex = CInt(Hobby(i - 1)) - 201
        Next
    End Sub

    ''' <summary>
    ''' The slot of each realm reached (upGrade key slot + 2) is enabled and shows its add-luck; the
    ''' slots of the realms not reached stay disabled and empty.
    ''' </summary>
    Private Sub ActiveAddLuckModify(ByVal AddLucks As List(Of String))
        ' Slots 0 to 8: for example, three add-lucks enable slots 0 to 2 and clear and disable 3
        ' to 8; more than nine are not shown.
        For i As Integer = 0 To 8
            Dim cb = CType(gbAddLuck.Controls($"cbAddLuck_{i}"), ComboBox)
            cb.Enabled = i < AddLucks.Count
            cb.Text = If(cb.Enabled, AddLucks(i), "")
        Next
    End Sub

    ''' <summary>
    ''' Marks the unit edited only after Load has finished and outside any programmatic fill.
    ''' </summary>
    Private Sub MarkChanged()
        If _IsOnInit OrElse Not _InitState Then Return
        _Changed = True
        btnApplyAllModify.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' The target position boxes can be edited only while teleporting is checked.
    ''' </summary>
    Private Sub cbTeleport_CheckedChanged(sender As Object, e As EventArgs) Handles cbTeleport.CheckedChanged
        root_t.Enabled = cbTeleport.Checked
        root_y.Enabled = cbTeleport.Checked
    End Sub

    Private Sub cbEnableExtendedAddLucks_CheckedChanged(sender As Object, e As EventArgs) Handles cbEnableExtendedAddLucks.CheckedChanged
        For Each ctrl As Control In {lbExtendedAddLucks, cbExtendedAddLuck, btnAddExtendedAddLuck, btnRemoveSelExtendedAddLuck}
            ctrl.Enabled = cbEnableExtendedAddLucks.Checked
        Next
        MarkChanged()
    End Sub

    Private Sub btnAddLuck_Click(sender As Object, e As EventArgs) Handles btnAddLuck.Click, btnAddExtendedAddLuck.Click
        ' One handler serves both luck lists, so the sender picks which combo box and list box are
        ' used.
        Dim cb = If(sender Is btnAddLuck, cbLucks, cbExtendedAddLuck)
        Dim lb = If(sender Is btnAddLuck, lbLucks, lbExtendedAddLucks)
        If cb.Text.Trim = "" Then Return
        If lb.Items.Count >= LuckLimit Then
            MsgBox($"最多只能有{LuckLimit}个", MsgBoxStyle.Exclamation)
            Return
        End If
        ' The entry is stored as typed, trimmed.
        lb.Items.Add(cb.Text.Trim)
        MarkChanged()
    End Sub

    Private Sub btnReplaceLuck_Click(sender As Object, e As EventArgs) Handles btnReplaceLuck.Click
        If lbLucks.SelectedIndex < 0 OrElse cbLucks.Text.Trim = "" Then Return
        lbLucks.Items(lbLucks.SelectedIndex) = cbLucks.Text.Trim
        MarkChanged()
    End Sub

    Private Sub btnRemoveSel_Click(sender As Object, e As EventArgs) Handles btnRemoveSel.Click, btnRemoveSelExtendedAddLuck.Click
        Dim lb = If(sender Is btnRemoveSel, lbLucks, lbExtendedAddLucks)
        If lb.SelectedIndex < 0 Then Return
        lb.Items.RemoveAt(lb.SelectedIndex)
        MarkChanged()
    End Sub

    ''' <summary>
    ''' The event argument is typed as Object because three argument types share this handler; each
    ''' one is told to draw itself the standard way.
    ''' </summary>
    Private Sub LV_DrawDefault(sender As Object, e As Object) Handles lvInventoryItems.DrawColumnHeader, lvInventoryItems.DrawItem, lvInventoryItems.DrawSubItem, lvStorageItems.DrawColumnHeader, lvStorageItems.DrawItem, lvStorageItems.DrawSubItem
        e.DrawDefault = True
    End Sub

    ''' <summary>
    ''' Jumps to the first category whose names include exactly this text; selecting the row then
    ''' locates the item through LB_SelectIndexChanged.
    ''' </summary>
    Private Sub cbSearchItem_TextChanged(sender As Object, e As EventArgs) Handles cbSearchItem.TextChanged
        For i As Integer = 0 To 5
            Dim ItemIndex As Integer = _GBInfo.IDAllItemInfo(i).Values.ToList.IndexOf(cbSearchItem.Text)
            If ItemIndex >= 0 Then
                tcItemCata.SelectedIndex = i
                CType(tcItemCata.TabPages(i).Controls(0), ListBox).SelectedIndex = ItemIndex
                Return
            End If
        Next
    End Sub

    ''' <summary>Adds the entry to storage (0) or inventory (1), as btnAddItem_Click counts them.</summary>
    Private Sub AddItem(ByVal OptListInfo As Integer, ByVal w As List(Of Integer), ByVal q As String)
        ' Only the entry list changes here; the caller must add the matching list view row in the
        ' same order to keep rows and entries aligned.
        Dim Items = If(OptListInfo = 0, _StorageIteminfoClasses, _InventoryIteminfoClasses)
        Items.Add(New ItemInfo With {.q = q, .w = w})
        If OptListInfo = 1 AndAlso _Currencies.Contains(w(1)) Then _CurrencyCount += 1
        MarkChanged()
    End Sub

    ''' <summary>The entries that a list view shows, row for row.</summary>
    Private Function ItemsOf(ByVal lv As ListView) As List(Of ItemInfo)
        Return If(lv Is lvStorageItems, _StorageIteminfoClasses, _InventoryIteminfoClasses)
    End Function

    Private Sub btnRemoveItem_Click(sender As Object, e As EventArgs) Handles btnRemoveFromInventory.Click, btnRemoveFromStorage.Click
        Dim lv = If(sender Is btnRemoveFromStorage, lvStorageItems, lvInventoryItems)
        Dim Items = ItemsOf(lv)
        ' Removes the highest indexes first so that the lower ones stay valid: selecting rows 1
        ' and 3 removes 3, then 1.
        For Each ItemIndex As Integer In lv.SelectedIndices.Cast(Of Integer).OrderByDescending(Function(i) i).ToList
            ' A currency row leaves the inventory, so the used-slot count stays correct.
            If lv Is lvInventoryItems AndAlso _Currencies.Contains(Items(ItemIndex).w(1)) Then _CurrencyCount -= 1
            Items.RemoveAt(ItemIndex)
            lv.Items.RemoveAt(ItemIndex)
        Next
        UpdateInvSizeNotice()
        MarkChanged()
    End Sub

    ''' <summary>A double-click on an item's amount opens the amount box over it.</summary>
    Private Sub lvItems_MouseDoubleClick(sender As ListView, e As MouseEventArgs) Handles lvInventoryItems.MouseDoubleClick, lvStorageItems.MouseDoubleClick
        _Lv_HitInfo = sender.HitTest(e.Location)
        ' Only a hit on the amount column, sub-item 1, opens the editor.
        If _Lv_HitInfo.Item Is Nothing OrElse _Lv_HitInfo.SubItem IsNot _Lv_HitInfo.Item.SubItems(1) Then Return
        Dim Items = ItemsOf(sender)
        ' Remembers the row so that tbEditAmount_ModifyEnd writes to the same row.
        _Lv_ModiIndex = _Lv_HitInfo.Item.Index
        ' A skill book's numbers after w(0) are its record, not an amount.
        If Items(_Lv_ModiIndex).w(0) <> 1 Then Return
        Dim tb = If(sender Is lvStorageItems, tbEditStorageAmount, tbEditInventoryAmount)
        Dim Cell = _Lv_HitInfo.SubItem.Bounds
        ' The cell bounds are relative to the list view, so its position is added to place the box
        ' over the cell.
        tb.SetBounds(sender.Left + Cell.X, sender.Top + Cell.Y, Cell.Width, Cell.Height)
        tb.Text = _Lv_HitInfo.SubItem.Text
        tb.Visible = True
        tb.BringToFront()
        tb.Focus()
    End Sub

    Private Sub tbEditAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles tbEditInventoryAmount.KeyDown, tbEditStorageAmount.KeyDown
        ' Enter commits the edit; the Leave that follows returns early because the box is already
        ' hidden.
        If e.KeyCode = Keys.Enter Then tbEditAmount_ModifyEnd(sender, e)
    End Sub

    ''' <summary>Writes a positive amount typed in an amount box into its row and entry, and closes the box.</summary>
    Private Sub tbEditAmount_ModifyEnd(ByVal sender As TextBox, ByVal e As EventArgs) Handles tbEditInventoryAmount.Leave, tbEditStorageAmount.Leave
        ' Hides the box first so that a second end-of-edit call does nothing; non-integer or
        ' non-positive text discards the edit.
        If sender Is tbAddItemAmount OrElse Not sender.Visible Then Return
        sender.Visible = False
        Dim Amount As Integer
        If Not Integer.TryParse(sender.Text, Amount) OrElse Amount <= 0 Then Return
        Dim lv = If(sender Is tbEditStorageAmount, lvStorageItems, lvInventoryItems)
        Dim Items = ItemsOf(lv)
        ' The entry and its row are both updated, keeping them in step.
        Items(_Lv_ModiIndex).w(2) = Amount
        lv.Items(_Lv_ModiIndex).SubItems(1).Text = CStr(Items(_Lv_ModiIndex).w(2))
        MarkChanged()
    End Sub

    ''' <summary>
    ''' A right click selects the node too, so the context menu acts on the node clicked.
    ''' </summary>
    Private Sub tvRelationship_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvRelationship.NodeMouseClick
        tvRelationship.SelectedNode = e.Node
    End Sub

    ''' <summary>
    ''' A relation kind chosen is where the menu adds; a unit chosen is what the menu removes, the
    ''' value box changes and the replace button replaces.
    ''' </summary>
    Private Sub tvRelationship_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvRelationship.AfterSelect
        ' A root node is itself the kind; a child selects its parent as the kind and itself as the
        ' unit being edited.
        _Effect_Relationship_RootNode = If(e.Node.Parent, e.Node)
        _Editing_Relationship_Node = If(e.Node.Parent Is Nothing, Nothing, e.Node)
        ' Showing the unit is no edit: the boxes are filled as on loading, and the button keeps its colour.
        Dim ApplyColor = btnApplyAllModify.ForeColor
        ' The previous _IsOnInit is restored rather than set to False, so a selection raised while
        ' the tree is loading keeps the loading state.
        Dim WasOnInit = _IsOnInit
        _IsOnInit = True
        tbRelationUUID.Text = _Editing_Relationship_Node?.Name
        tbRelationName.Text = _Editing_Relationship_Node?.Text
        ' The value box shows the stored value only when a unit is chosen; choosing a kind clears
        ' all three boxes.
        tbRelationValue.Text = If(_Editing_Relationship_Node Is Nothing, "", CStr(_RelationShip.GetValue(_Effect_Relationship_RootNode.Name, _Editing_Relationship_Node.Name)))
        _IsOnInit = WasOnInit
        btnApplyAllModify.ForeColor = ApplyColor
    End Sub

    Private Sub tbRelationValue_TextChanged(sender As Object, e As EventArgs) Handles tbRelationValue.TextChanged
        ' Numeric text is written into the relation data at once; while filling, with no unit
        ' chosen, or with non-numeric text, nothing is written.
        If _IsOnInit OrElse _Editing_Relationship_Node Is Nothing OrElse Not IsNumeric(tbRelationValue.Text) Then Return
        _RelationShip.SetValue(_Effect_Relationship_RootNode.Name, _Editing_Relationship_Node.Name, CInt(tbRelationValue.Text))
    End Sub

    Private Sub tsmiAddRelation_Click(sender As Object, e As EventArgs) Handles tsmiAddRelation.Click
        If _Effect_Relationship_RootNode Is Nothing Then Return
        ' A blank or cancelled input adds nothing.
        Dim UnitID As String = InputBox("目标单位UUID:", tsmiAddRelation.Text).Trim
        If UnitID = "" Then Return
        _RelationShip.AddRelation(_Effect_Relationship_RootNode.Name, UnitID)
        RedrawRelationShip(_Effect_Relationship_RootNode.Name, UnitID)
    End Sub

    Private Sub tsmiRemoveRelation_Click(sender As Object, e As EventArgs) Handles tsmiRemoveRelation.Click
        If _Editing_Relationship_Node Is Nothing Then Return
        _RelationShip.RemoveRelation(_Effect_Relationship_RootNode.Name, _Editing_Relationship_Node.Name)
        RedrawRelationShip(_Effect_Relationship_RootNode.Name, Nothing)
    End Sub

    Private Sub btnReplaceUnit_Click(sender As Object, e As EventArgs) Handles btnReplaceUnit.Click
        If _Editing_Relationship_Node Is Nothing Then Return
        Dim UnitID As String = InputBox("替换为单位UUID:", btnReplaceUnit.Text, _Editing_Relationship_Node.Name).Trim
        ' The same id as before, or a blank one, changes nothing.
        If UnitID = "" OrElse UnitID = _Editing_Relationship_Node.Name Then Return
        _RelationShip.ReplaceUnit(_Effect_Relationship_RootNode.Name, _Editing_Relationship_Node.Name, UnitID)
        RedrawRelationShip(_Effect_Relationship_RootNode.Name, UnitID)
    End Sub

    ''' <summary>Redraws the tree and chooses the unit (or, without one, the kind) that was edited.</summary>
    Private Sub RedrawRelationShip(ByVal Kind As String, ByVal UnitID As String)
        ' The rebuild replaces every node, so the kind and the unit are found again by their key
        ' names.
        InitRelationShipInfoTreeview()
        Dim KindNode = tvRelationship.Nodes(Kind)
        ' Selects the edited unit when its node exists, otherwise the kind node; this raises
        ' AfterSelect, which refills the boxes.
        tvRelationship.SelectedNode = If(If(UnitID Is Nothing, Nothing, KindNode.Nodes(UnitID)), KindNode)
        MarkChanged()
    End Sub

End Class
