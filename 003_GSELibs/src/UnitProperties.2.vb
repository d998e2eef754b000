Imports System.ComponentModel
Imports GSE.Libs.Common
Imports GSE.Libs.Common.UnitDatas.UnitExtraData
Imports Newtonsoft.Json.Linq

Partial Public Class UnitProperties : Inherits UserControl
    Public Property NameChangeInfo As New Dictionary(Of String, String)
    Private _StorageIteminfo As JArray = New JArray
    Private _InventoryIteminfo As JArray = New JArray
    Private _InitState As Boolean = False
    Private ReadOnly _Numeric_Restrict_Ignore() As String = {"tbFirstName", "tbLastName"}
    Private ReadOnly _Age_Real() As String = {"tbAge", "tbTotalAge"}
    Private ReadOnly _Restrict_200() As String = {"q_4", "q_k", "root_t", "root_y"}
    Private ReadOnly _Calc_Age() As String = {"q_y", "q_u"}
    Private LuckLimit As Integer = 10
    Private _IsOnInit As Boolean = False
    Private _Is_InStorage As Boolean = False
    Private _Is_InInventory As Boolean = False
    Private ReadOnly _InvNotice As String = "背包({0}/{1}): 双击数量即可修改"
    Private ReadOnly _Currencies As New List(Of Integer) From {10001, 10011, 10041}
    Private _CurrencyCount As Integer = 0
    Private _TotalInvSize As Integer = 0
    Private _Orginal_Grade_Index As Integer = 0
    Private _Grade_Changed As Boolean = False

    Public ReadOnly Property UnitIdentity As String
        Get
            Return _UnitIdentity
        End Get
    End Property

    Public ReadOnly Property TabName As String
        Get
            Return _TabName
        End Get
    End Property

    Public ReadOnly Property IsPlayer As Boolean
        Get
            Return _IsPlayer
        End Get
    End Property

    Public ReadOnly Property Changed As Boolean
        Get
            Return _Changed
        End Get
    End Property

    Public Sub New(ByVal UnitID As String, ByVal UnitName As String, ByRef MainInfo As SysInfo, Optional ByVal Player As Boolean = False)
        InitializeComponent()
        _UnitIdentity = UnitID
        _GBInfo = MainInfo
        _IsPlayer = Player
        _TabName = UnitName
    End Sub

    Private Sub RestrictDigital(ByVal sender As TextBox, ByVal e As KeyPressEventArgs)
        If _Numeric_Restrict_Ignore.Contains(sender.Name) Then Return
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            If _IsOnInit = False Then
                _Changed = True
                btnApplyAllModify.ForeColor = Color.Red
            Else
                btnApplyAllModify.ForeColor = Color.Black
                Return
            End If
            If sender.Name.Contains("Amount") Then tbEditAmount_ModifyEnd(sender, New EventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub LB_DrawItem(ByVal sender As ListBox, ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        Dim rect As New RectangleF(e.Bounds.X + 1, e.Bounds.Y + 1, e.Bounds.Width - 5, e.Bounds.Height - 3)
        Dim rect2 As New Rectangle(e.Bounds.X + 1, e.Bounds.Y + 1, e.Bounds.Width - 3, e.Bounds.Height - 3)
        Dim flag As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected

        Select Case e.Index
            Case Is < 0, Is >= sender.Items.Count
                Exit Select
            Case Else
                Dim brush As New SolidBrush(IIf(flag, Color.Violet, Color.AliceBlue))
                e.Graphics.FillRectangle(brush, e.Bounds)
                Dim s As String = sender.Items(e.Index).ToString()
                Dim font As New Font("宋体", 9, CType(IIf(flag = True, FontStyle.Bold, FontStyle.Regular), FontStyle))
                Dim stringFormat As New StringFormat() With {.Alignment = StringAlignment.Center}
                stringFormat.LineAlignment = StringAlignment.Center
                e.Graphics.DrawRectangle(New Pen(New SolidBrush(IIf(flag, Color.White, Color.FromArgb(-3348993))), 1), rect2)
                e.Graphics.DrawString(s, font, IIf(flag, New SolidBrush(Color.White), New SolidBrush(Color.DarkViolet)), rect, stringFormat)
        End Select

        e.DrawFocusRectangle()
    End Sub

    Private Sub LB_SelectIndexChanged(ByVal sender As ListBox, ByVal e As EventArgs)
        If sender.SelectedIndex < 0 Then Return
        Dim ItemCata As Integer = CInt(sender.Name.Replace("lbItemCata_", ""))
        Dim ItemID As Integer = _GBInfo.IDAllItemInfo(ItemCata).Keys.ToArray()(sender.SelectedIndex)
        SearchAndLocateItem(ItemID)
    End Sub

    Private Sub SearchAndLocateItem(ByVal itemID As Integer)
        If Me.IsPlayer Then
            If _StorageIteminfoClasses.Count > 0 Then
                _Is_InStorage = False
                For Each ItemInfo_Storage As ItemInfo In _StorageIteminfoClasses
                    If ItemInfo_Storage.w(1) = itemID Then
                        Dim ItemIndex As Integer = _StorageIteminfoClasses.IndexOf(ItemInfo_Storage)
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

    Private Sub SetChanged(ByVal sender As TextBox, ByVal e As EventArgs)
        If _IsOnInit = False Then
            _Changed = True
            btnApplyAllModify.ForeColor = Color.Red
        Else
            btnApplyAllModify.ForeColor = Color.Black
            Return
        End If
        If sender.Name.Contains("Amount") Then Return
        If sender.Text.Trim = Nothing Then Return
        If _Age_Real.Contains(sender.Name) Then Return
        If _Numeric_Restrict_Ignore.Contains(sender.Name) Then Return

        If IsNumeric(sender.Text) AndAlso CDbl(sender.Text) < 0 Then
            If sender.Name.Contains("Relation") = False Then
                sender.Text = 0
            End If
        End If

        If _Restrict_200.Contains(sender.Name) Then
            If IsNumeric(sender.Text) And CInt(sender.Text) > 200 Then sender.Text = 200
        End If

        If _Calc_Age.Contains(sender.Name) Then CalcRealAge()
    End Sub

    Private Sub CalcRealAge()
        If IsNumeric(q_y.Text.Trim) Then
            If CInt(q_y.Text) >= 0 Then
                tbAge.Text = String.Format("{0}", CInt(q_y.Text) \ 12)
            End If
        End If
        If IsNumeric(q_u.Text.Trim) Then
            If CInt(q_u.Text) >= 0 Then
                tbTotalAge.Text = String.Format("{0}", CInt(q_u.Text) \ 12)
            End If
        End If
    End Sub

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

    Public Function GetAll(ByVal control As Control, ByVal type As Type) As IEnumerable(Of Control)
        Dim controls = control.Controls.Cast(Of Control)()
        Return controls.SelectMany(Function(ctrl) GetAll(ctrl, type)).Concat(controls).Where(Function(c) c.GetType() = type)
    End Function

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

    Private Sub ReNewAll()
        _IsOnInit = True
        On Error Resume Next
        Call LoadUnitBaseData(JInfo)
        Call LoadUnitProperties(JInfo)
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
        Call LoadItemInfo(JInfo)
        Call LoadRelationShipInfo(JInfo)
        _IsOnInit = False
    End Sub

    Private Sub LoadRelationShipInfo(ByRef J As List(Of JObject))
        Dim tmp = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.x")
        _RelationShip = DirectCast(tmp, JObject).ToObject(Of RelationShip)
        _RelationShip.SetGlobalInfo(_GBInfo)
        InitRelationShipInfoTreeview()
    End Sub

    Private Sub InitRelationShipInfoTreeview()
        tvRelationship.Nodes.Clear()
        tvRelationship.Nodes.AddRange(_RelationShip.ToTreeNode())
        If IsPlayer Then
            tvRelationship.Nodes(11).Text += "(别自恋了)"
            tvRelationship.Nodes(11).ForeColor = Color.Red
            tvRelationship.Nodes(11).Nodes(0).ForeColor = Color.Red
        End If
        tvRelationship.ExpandAll()
        If Not _IsOnInit Then _Changed = True
    End Sub

    Private Sub LoadUnitAppearance(ByRef J As List(Of JObject))
        For Each ctrl As TextBox In GetAll(tcMain.TabPages(4), GetType(TextBox))
            If ctrl.Name.Contains("_") Then
                Dim keyinfo = ctrl.Name.Split("_")
                ctrl.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.{keyinfo(0)}", $"{keyinfo(1)}")
            End If
        Next
        Dim BaseGenderInfo As Integer = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.w", "q")
        Dim BattleGenderInfo As Integer = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.e", "q")
        cbBaseAppearanceGender.SelectedIndex = BaseGenderInfo - 1
        cbBattleAppearanceGender.SelectedIndex = BattleGenderInfo - 1
    End Sub

    Private Sub LoadItemInfo(ByRef J As List(Of JObject))
        If Me.IsPlayer Then
            lvStorageItems.Items.Clear()
            _StorageIteminfo = getStorageItems(J(GameSaveOperator.GetDataOrgFilenameIndex("DataBuildTown")))
            _StorageIteminfoClasses = _StorageIteminfo.ToObject(Of List(Of ItemInfo))
            For Each Iteminfo_Storage As ItemInfo In _StorageIteminfoClasses
                Dim Item_Storage As New ListViewItem($"{Iteminfo_Storage.w(1).ToString()}")
                If Iteminfo_Storage.w(0) = 1 Then
                    Item_Storage.Text = _GBInfo.IDAllItemInfo(GameSaveOperator.GetItemCata(Iteminfo_Storage.w(1)))(Iteminfo_Storage.w(1))
                    Item_Storage.SubItems.Add($"{Iteminfo_Storage.w(2)}")
                ElseIf Iteminfo_Storage.w(0) = 2 Then
                    Item_Storage.Text = "功法"
                    Item_Storage.SubItems.Add("1")
                End If
                lvStorageItems.Items.Add(Item_Storage)
            Next
        End If
        _InventoryIteminfo = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.z.allProps")
        _InventoryIteminfoClasses = _InventoryIteminfo.ToObject(Of List(Of ItemInfo))
        Dim equipItems = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.j")
        Dim RingNo As String = DirectCast(equipItems, JArray)(0).ToString()
        Dim RingInvEnlargeSize As Integer = 0
        _CurrencyCount = 0
        lvInventoryItems.Items.Clear()
        For Each Iteminfo_Inven As ItemInfo In _InventoryIteminfoClasses
            Dim Item_Inven As New ListViewItem($"{Iteminfo_Inven.w(1).ToString()}")
            If Iteminfo_Inven.w(0) = 1 Then
                Item_Inven.Text = _GBInfo.IDAllItemInfo(GameSaveOperator.GetItemCata(Iteminfo_Inven.w(1)))(Iteminfo_Inven.w(1))
                Item_Inven.SubItems.Add($"{Iteminfo_Inven.w(2)}")
            ElseIf Iteminfo_Inven.w(0) = 2 Then
                Item_Inven.Text = "功法"
                Item_Inven.SubItems.Add("1")
            End If
            If _Currencies.Contains(Iteminfo_Inven.w(1)) Then _CurrencyCount += 1
            If RingNo.Trim <> Nothing Then
                If Iteminfo_Inven.q = RingNo Then RingInvEnlargeSize = GameSaveOperator.GetRingInvenSize(Iteminfo_Inven.w(1))
            End If
            _TotalInvSize = _BaseInvSize + RingInvEnlargeSize
            lvInventoryItems.Items.Add(Item_Inven)
        Next
        UpdateInvSizeNotice()
    End Sub

    Private Sub UpdateInvSizeNotice()
        gbInventory.Text = String.Format(_InvNotice, lvInventoryItems.Items.Count - _CurrencyCount, _TotalInvSize)
    End Sub

    Private Sub LoadUnitBaseData(ByRef J As List(Of JObject))
        Dim OrgUnitName As Object = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.q")
        Dim unitname As Object = IIf(IsPlayer, getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("CacheData")), "name"), (TryCast(OrgUnitName, JArray)(0).ToString() & TryCast(OrgUnitName, JArray)(1).ToString()))
        Dim OrgUnitGradeIndex = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "d")
        _Orginal_Grade_Index = OrgUnitGradeIndex
        cbLevels.SelectedIndex = _Orginal_Grade_Index - 1
        PlayerInfo = New ModifiedData(_UnitIdentity, OrgUnitName, unitname, False)
        tbFirstNameOld.Text = PlayerInfo.OriginalName(0)
        tbLastNameOld.Text = PlayerInfo.OriginalName(1)
        tbFirstName.Text = PlayerInfo.OriginalName(0)
        tbLastName.Text = PlayerInfo.OriginalName(1)
    End Sub

    Private Sub LoadUnitProperties(ByRef J As List(Of JObject))
        For Each ctrl In gbBase.Controls
            If TypeOf ctrl Is TextBox Then
                If CType(ctrl, TextBox).Name.Contains("_") Then
                    Dim keyinfo = CType(ctrl, TextBox).Name.Split("_")
                    CType(ctrl, TextBox).Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", $"{keyinfo(1)}")
                End If
            End If
        Next
    End Sub

    Private Sub LoadUnitExtraData(ByRef J As List(Of JObject))
        q_o.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "o")
        q_p.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q", "p")
        tbCurrX.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}", "t")
        tbCurrY.Text = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}", "y")
    End Sub

    Private Sub LoadLucks(ByRef J As List(Of JObject))
        Dim LucksInfo As Object = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.qb")
        lbLucks.Items.Clear()
        For Each j_Luck As JToken In TryCast(LucksInfo, JArray)
            If _GBInfo.IDLuckList.ContainsKey(CInt(j_Luck("q"))) Then
                lbLucks.Items.Add(_GBInfo.IDLuckList(CInt(j_Luck("q"))))
            Else
                lbLucks.Items.Add(CInt(j_Luck("q")))
            End If
        Next
    End Sub

    Private Sub LoadAddLucks(ByRef J As List(Of JObject))
        Dim AddLucksInfo As Object = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataWorld")), $"playerLog.upGrade")
        Dim AddLuckCount As Integer = CType(AddLucksInfo, JToken).Children.Count
        Dim ExistAddLuckIDList As New List(Of Integer)
        Dim ExistAddLuckList As New List(Of String)
        Dim ExistExAddLuckList As New List(Of String)
        PlayerInfo.ExistAddLucks.Clear()
        For i As Integer = 2 To CType(AddLucksInfo, JToken).Children.Count + 1
            Dim SingleAddLuck As JToken = CType(AddLucksInfo, JToken)($"{i}")
            ExistAddLuckList.Add($"{CInt(SingleAddLuck("luck"))} - {IIf(_GBInfo.IDAddLuckList.ContainsKey(CInt(SingleAddLuck("luck"))), _GBInfo.IDAddLuckList(CInt(SingleAddLuck("luck"))), CInt(SingleAddLuck("luck")))}")
            ExistAddLuckIDList.Add(CInt(SingleAddLuck("luck")))
            PlayerInfo.ExistAddLucks.Add(CInt($"{i}"), CInt(SingleAddLuck("luck")))
        Next
        Dim ExtendedAddLucks As Object = getProperty(J(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), $"allUnit.{_UnitIdentity}.q.qn")
        For Each ex As JToken In TryCast(ExtendedAddLucks, JArray)
            Dim luck As Integer = CInt(ex("q"))
            Const ADDLUCK_ID_LENGTH As Integer = 6
            If luck.ToString().Length = ADDLUCK_ID_LENGTH And luck.ToString().StartsWith("7") Then
                If Not ExistAddLuckIDList.Contains(luck) Then ExistExAddLuckList.Add($"{luck} - {IIf(_GBInfo.IDAddLuckList.ContainsKey(luck), _GBInfo.IDAddLuckList(luck), luck)}")
            End If
        Next
        If ExistExAddLuckList.Count > 0 Then
            cbEnableExtendedAddLucks.Checked = True
            lbExtendedAddLucks.Items.Clear()
            lbExtendedAddLucks.Items.AddRange(ExistExAddLuckList.ToArray)
        End If
        PlayerInfo.AddLuck = AddLuckCount
        PlayerInfo.ReplaceAddLucks.Clear()
        ActiveAddLuckModify(ExistAddLuckList)
        GC.Collect()
    End Sub

End Class
