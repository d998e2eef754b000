Partial Class UnitProperties
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UnitProperties))
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpProperties = New System.Windows.Forms.TabPage()
        Me.gbExtra = New System.Windows.Forms.GroupBox()
        Me.cbLevels = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.tbresurgeCount = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.cbDifficulty = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.cbGender = New System.Windows.Forms.ComboBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.tbPlayerView = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.gbTeleport = New System.Windows.Forms.GroupBox()
        Me.cbTeleport = New System.Windows.Forms.CheckBox()
        Me.tbCurrY = New System.Windows.Forms.TextBox()
        Me.tbCurrX = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.root_y = New System.Windows.Forms.TextBox()
        Me.root_t = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.q_p = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.q_o = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.gbExtendedAddLucks = New System.Windows.Forms.GroupBox()
        Me.btnRemoveSelExtendedAddLuck = New System.Windows.Forms.Button()
        Me.btnAddExtendedAddLuck = New System.Windows.Forms.Button()
        Me.cbExtendedAddLuck = New System.Windows.Forms.ComboBox()
        Me.lbExtendedAddLucks = New System.Windows.Forms.ListBox()
        Me.cbEnableExtendedAddLucks = New System.Windows.Forms.CheckBox()
        Me.gbSetting = New System.Windows.Forms.GroupBox()
        Me.q_qv_3 = New System.Windows.Forms.ComboBox()
        Me.q_qv_2 = New System.Windows.Forms.ComboBox()
        Me.q_qv_1 = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.q_h = New System.Windows.Forms.ComboBox()
        Me.q_g = New System.Windows.Forms.ComboBox()
        Me.q_f = New System.Windows.Forms.ComboBox()
        Me.lblDisposition = New System.Windows.Forms.Label()
        Me.tbLastNameOld = New System.Windows.Forms.TextBox()
        Me.tbFirstNameOld = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbLastName = New System.Windows.Forms.TextBox()
        Me.tbFirstName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbBase = New System.Windows.Forms.GroupBox()
        Me.q_a = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.q_i = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tbTotalAge = New System.Windows.Forms.TextBox()
        Me.tbAge = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.q_ww = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.q_wq = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.q_qz = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.q_ql = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.q_qk = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.q_qj = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.q_qp = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.q_qo = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.q_qi = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.q_qu = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.q_qy = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.q_qt = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.q_qh = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.q_qg = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.q_qf = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.q_qa = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.q_qs = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.q_qd = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.q_qq = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.q_8 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.q_qw = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.q_9 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.q_7 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.q_qr = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.q_qe = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.q_3 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.q_2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.q_1 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.q_k = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.q_4 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.q_m = New System.Windows.Forms.TextBox()
        Me.q_n = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.q_b = New System.Windows.Forms.TextBox()
        Me.q_v = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.q_c = New System.Windows.Forms.TextBox()
        Me.q_x = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.q_6 = New System.Windows.Forms.TextBox()
        Me.q_5 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.q_z = New System.Windows.Forms.TextBox()
        Me.q_l = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.q_qc = New System.Windows.Forms.TextBox()
        Me.q_qx = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.q_u = New System.Windows.Forms.TextBox()
        Me.q_y = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gbAddLuck = New System.Windows.Forms.GroupBox()
        Me.cbAddLuck_8 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbAddLuck_7 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbAddLuck_6 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbAddLuck_5 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbAddLuck_4 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbAddLuck_3 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbAddLuck_2 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbAddLuck_1 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbAddLuck_0 = New System.Windows.Forms.ComboBox()
        Me.lblLV1 = New System.Windows.Forms.Label()
        Me.gbLucks = New System.Windows.Forms.GroupBox()
        Me.btnReplaceLuck = New System.Windows.Forms.Button()
        Me.btnAddLuck = New System.Windows.Forms.Button()
        Me.cbLucks = New System.Windows.Forms.ComboBox()
        Me.btnRemoveSel = New System.Windows.Forms.Button()
        Me.lbLucks = New System.Windows.Forms.ListBox()
        Me.tpItems = New System.Windows.Forms.TabPage()
        Me.btnRemoveFromInventory = New System.Windows.Forms.Button()
        Me.btnRemoveFromStorage = New System.Windows.Forms.Button()
        Me.tbAddItemAmount = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.gbSkillBook = New System.Windows.Forms.GroupBox()
        Me.btnDumpInventory = New System.Windows.Forms.Button()
        Me.btnDumpStorage = New System.Windows.Forms.Button()
        Me.btnAddToInventory = New System.Windows.Forms.Button()
        Me.btnAddToStorage = New System.Windows.Forms.Button()
        Me.tcItemCata = New System.Windows.Forms.TabControl()
        Me.tpPill = New System.Windows.Forms.TabPage()
        Me.lbItemCata_0 = New System.Windows.Forms.ListBox()
        Me.tpBook = New System.Windows.Forms.TabPage()
        Me.lbItemCata_1 = New System.Windows.Forms.ListBox()
        Me.tpEquipment = New System.Windows.Forms.TabPage()
        Me.lbItemCata_2 = New System.Windows.Forms.ListBox()
        Me.tpMaterial = New System.Windows.Forms.TabPage()
        Me.lbItemCata_3 = New System.Windows.Forms.ListBox()
        Me.tpTrail = New System.Windows.Forms.TabPage()
        Me.lbItemCata_4 = New System.Windows.Forms.ListBox()
        Me.tpOther = New System.Windows.Forms.TabPage()
        Me.lbItemCata_5 = New System.Windows.Forms.ListBox()
        Me.gbInventory = New System.Windows.Forms.GroupBox()
        Me.tbEditInventoryAmount = New System.Windows.Forms.TextBox()
        Me.lvInventoryItems = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.gbStorage = New System.Windows.Forms.GroupBox()
        Me.tbEditStorageAmount = New System.Windows.Forms.TextBox()
        Me.lvStorageItems = New System.Windows.Forms.ListView()
        Me.chItemName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chItemCount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tpRelation = New System.Windows.Forms.TabPage()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.gbRelationTo = New System.Windows.Forms.GroupBox()
        Me.gbRelation = New System.Windows.Forms.GroupBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.tbRelationValue = New System.Windows.Forms.TextBox()
        Me.gbUnitInfo = New System.Windows.Forms.GroupBox()
        Me.btnReplaceUnit = New System.Windows.Forms.Button()
        Me.tbRelationName = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.tbRelationUUID = New System.Windows.Forms.TextBox()
        Me.tvRelationship = New System.Windows.Forms.TreeView()
        Me.tpSkills = New System.Windows.Forms.TabPage()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.tpAppearance = New System.Windows.Forms.TabPage()
        Me.gbBattleAppearance = New System.Windows.Forms.GroupBox()
        Me.cbBattleAppearanceGender = New System.Windows.Forms.ComboBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.w_t = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.w_e = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.w_w = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.w_r = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.gbUnitAppearance = New System.Windows.Forms.GroupBox()
        Me.cbBaseAppearanceGender = New System.Windows.Forms.ComboBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.e_d = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.e_p = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.e_a = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.e_t = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.e_i = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.e_o = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.e_y = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.e_u = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.e_e = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.e_r = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.e_w = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cmsEditRelationShip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddRelation = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRemoveRelation = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnApplyAllModify = New System.Windows.Forms.Button()
        Me.cbSearchItem = New ElriVelComboBox()
        Me.tcMain.SuspendLayout()
        Me.tpProperties.SuspendLayout()
        Me.gbExtra.SuspendLayout()
        Me.gbTeleport.SuspendLayout()
        Me.gbExtendedAddLucks.SuspendLayout()
        Me.gbSetting.SuspendLayout()
        Me.gbBase.SuspendLayout()
        Me.gbAddLuck.SuspendLayout()
        Me.gbLucks.SuspendLayout()
        Me.tpItems.SuspendLayout()
        Me.gbSkillBook.SuspendLayout()
        Me.tcItemCata.SuspendLayout()
        Me.tpPill.SuspendLayout()
        Me.tpBook.SuspendLayout()
        Me.tpEquipment.SuspendLayout()
        Me.tpMaterial.SuspendLayout()
        Me.tpTrail.SuspendLayout()
        Me.tpOther.SuspendLayout()
        Me.gbInventory.SuspendLayout()
        Me.gbStorage.SuspendLayout()
        Me.tpRelation.SuspendLayout()
        Me.gbRelationTo.SuspendLayout()
        Me.gbRelation.SuspendLayout()
        Me.gbUnitInfo.SuspendLayout()
        Me.tpSkills.SuspendLayout()
        Me.tpAppearance.SuspendLayout()
        Me.gbBattleAppearance.SuspendLayout()
        Me.gbUnitAppearance.SuspendLayout()
        Me.cmsEditRelationShip.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Anchor = CType(((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.tcMain.Controls.Add(Me.tpProperties)
        Me.tcMain.Controls.Add(Me.tpItems)
        Me.tcMain.Controls.Add(Me.tpRelation)
        Me.tcMain.Controls.Add(Me.tpSkills)
        Me.tcMain.Controls.Add(Me.tpAppearance)
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Margin = New System.Windows.Forms.Padding(1)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.Padding = New System.Drawing.Point(1, 1)
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(873, 486)
        Me.tcMain.TabIndex = 13
        '
        'tpProperties
        '
        Me.tpProperties.Controls.Add(Me.gbExtra)
        Me.tpProperties.Controls.Add(Me.gbExtendedAddLucks)
        Me.tpProperties.Controls.Add(Me.gbSetting)
        Me.tpProperties.Controls.Add(Me.gbBase)
        Me.tpProperties.Controls.Add(Me.gbAddLuck)
        Me.tpProperties.Controls.Add(Me.gbLucks)
        Me.tpProperties.Location = New System.Drawing.Point(4, 20)
        Me.tpProperties.Name = "tpProperties"
        Me.tpProperties.Padding = New System.Windows.Forms.Padding(3)
        Me.tpProperties.Size = New System.Drawing.Size(865, 462)
        Me.tpProperties.TabIndex = 0
        Me.tpProperties.Text = "属性"
        Me.tpProperties.UseVisualStyleBackColor = True
        '
        'gbExtra
        '
        Me.gbExtra.Controls.Add(Me.cbLevels)
        Me.gbExtra.Controls.Add(Me.Label71)
        Me.gbExtra.Controls.Add(Me.tbresurgeCount)
        Me.gbExtra.Controls.Add(Me.Label70)
        Me.gbExtra.Controls.Add(Me.cbDifficulty)
        Me.gbExtra.Controls.Add(Me.Label69)
        Me.gbExtra.Controls.Add(Me.cbGender)
        Me.gbExtra.Controls.Add(Me.Label67)
        Me.gbExtra.Controls.Add(Me.tbPlayerView)
        Me.gbExtra.Controls.Add(Me.Label68)
        Me.gbExtra.Controls.Add(Me.gbTeleport)
        Me.gbExtra.Controls.Add(Me.q_p)
        Me.gbExtra.Controls.Add(Me.Label60)
        Me.gbExtra.Controls.Add(Me.q_o)
        Me.gbExtra.Controls.Add(Me.Label61)
        Me.gbExtra.Location = New System.Drawing.Point(520, 335)
        Me.gbExtra.Name = "gbExtra"
        Me.gbExtra.Size = New System.Drawing.Size(337, 116)
        Me.gbExtra.TabIndex = 23
        Me.gbExtra.TabStop = False
        '
        'cbLevels
        '
        Me.cbLevels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLevels.FormattingEnabled = True
        Me.cbLevels.Location = New System.Drawing.Point(45, 62)
        Me.cbLevels.Name = "cbLevels"
        Me.cbLevels.Size = New System.Drawing.Size(121, 20)
        Me.cbLevels.TabIndex = 47
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(4, 67)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(35, 12)
        Me.Label71.TabIndex = 46
        Me.Label71.Text = "境界:"
        '
        'tbresurgeCount
        '
        Me.tbresurgeCount.Location = New System.Drawing.Point(282, 14)
        Me.tbresurgeCount.Name = "tbresurgeCount"
        Me.tbresurgeCount.Size = New System.Drawing.Size(49, 21)
        Me.tbresurgeCount.TabIndex = 45
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.ForeColor = System.Drawing.Color.Red
        Me.Label70.Location = New System.Drawing.Point(224, 18)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(59, 12)
        Me.Label70.TabIndex = 44
        Me.Label70.Text = "复活次数:"
        '
        'cbDifficulty
        '
        Me.cbDifficulty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDifficulty.FormattingEnabled = True
        Me.cbDifficulty.Items.AddRange(New Object() {"普通", "困难", "极难", "地狱", "洪荒"})
        Me.cbDifficulty.Location = New System.Drawing.Point(173, 13)
        Me.cbDifficulty.Name = "cbDifficulty"
        Me.cbDifficulty.Size = New System.Drawing.Size(49, 20)
        Me.cbDifficulty.TabIndex = 43
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.Color.Red
        Me.Label69.Location = New System.Drawing.Point(137, 17)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(35, 12)
        Me.Label69.TabIndex = 42
        Me.Label69.Text = "难度:"
        '
        'cbGender
        '
        Me.cbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGender.FormattingEnabled = True
        Me.cbGender.Items.AddRange(New Object() {"男", "女"})
        Me.cbGender.Location = New System.Drawing.Point(121, 37)
        Me.cbGender.Name = "cbGender"
        Me.cbGender.Size = New System.Drawing.Size(49, 20)
        Me.cbGender.TabIndex = 41
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(83, 41)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(35, 12)
        Me.Label67.TabIndex = 40
        Me.Label67.Text = "性别:"
        '
        'tbPlayerView
        '
        Me.tbPlayerView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPlayerView.Location = New System.Drawing.Point(45, 37)
        Me.tbPlayerView.Name = "tbPlayerView"
        Me.tbPlayerView.Size = New System.Drawing.Size(29, 21)
        Me.tbPlayerView.TabIndex = 38
        Me.tbPlayerView.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(4, 42)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(35, 12)
        Me.Label68.TabIndex = 37
        Me.Label68.Text = "视野:"
        '
        'gbTeleport
        '
        Me.gbTeleport.Controls.Add(Me.cbTeleport)
        Me.gbTeleport.Controls.Add(Me.tbCurrY)
        Me.gbTeleport.Controls.Add(Me.tbCurrX)
        Me.gbTeleport.Controls.Add(Me.Label62)
        Me.gbTeleport.Controls.Add(Me.root_y)
        Me.gbTeleport.Controls.Add(Me.root_t)
        Me.gbTeleport.Controls.Add(Me.Label56)
        Me.gbTeleport.Location = New System.Drawing.Point(179, 39)
        Me.gbTeleport.Name = "gbTeleport"
        Me.gbTeleport.Size = New System.Drawing.Size(152, 72)
        Me.gbTeleport.TabIndex = 36
        Me.gbTeleport.TabStop = False
        Me.gbTeleport.Text = "   传送"
        '
        'cbTeleport
        '
        Me.cbTeleport.AutoSize = True
        Me.cbTeleport.Location = New System.Drawing.Point(10, 0)
        Me.cbTeleport.Name = "cbTeleport"
        Me.cbTeleport.Size = New System.Drawing.Size(15, 14)
        Me.cbTeleport.TabIndex = 26
        Me.cbTeleport.UseVisualStyleBackColor = True
        '
        'tbCurrY
        '
        Me.tbCurrY.Location = New System.Drawing.Point(104, 17)
        Me.tbCurrY.Name = "tbCurrY"
        Me.tbCurrY.ReadOnly = True
        Me.tbCurrY.Size = New System.Drawing.Size(41, 21)
        Me.tbCurrY.TabIndex = 25
        Me.tbCurrY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCurrX
        '
        Me.tbCurrX.Location = New System.Drawing.Point(57, 17)
        Me.tbCurrX.Name = "tbCurrX"
        Me.tbCurrX.ReadOnly = True
        Me.tbCurrX.Size = New System.Drawing.Size(41, 21)
        Me.tbCurrX.TabIndex = 24
        Me.tbCurrX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(3, 21)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(53, 12)
        Me.Label62.TabIndex = 23
        Me.Label62.Text = "当前坐标"
        '
        'root_y
        '
        Me.root_y.Enabled = False
        Me.root_y.Location = New System.Drawing.Point(105, 46)
        Me.root_y.Name = "root_y"
        Me.root_y.Size = New System.Drawing.Size(41, 21)
        Me.root_y.TabIndex = 22
        Me.root_y.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'root_t
        '
        Me.root_t.Enabled = False
        Me.root_t.Location = New System.Drawing.Point(57, 46)
        Me.root_t.Name = "root_t"
        Me.root_t.Size = New System.Drawing.Size(41, 21)
        Me.root_t.TabIndex = 21
        Me.root_t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(2, 50)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(53, 12)
        Me.Label56.TabIndex = 20
        Me.Label56.Text = "传送坐标"
        '
        'q_p
        '
        Me.q_p.Location = New System.Drawing.Point(88, 12)
        Me.q_p.Name = "q_p"
        Me.q_p.Size = New System.Drawing.Size(43, 21)
        Me.q_p.TabIndex = 35
        Me.q_p.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(69, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(17, 12)
        Me.Label60.TabIndex = 34
        Me.Label60.Text = "魔"
        '
        'q_o
        '
        Me.q_o.Location = New System.Drawing.Point(22, 12)
        Me.q_o.Name = "q_o"
        Me.q_o.Size = New System.Drawing.Size(47, 21)
        Me.q_o.TabIndex = 33
        Me.q_o.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(5, 16)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(17, 12)
        Me.Label61.TabIndex = 32
        Me.Label61.Text = "正"
        '
        'gbExtendedAddLucks
        '
        Me.gbExtendedAddLucks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbExtendedAddLucks.Controls.Add(Me.btnRemoveSelExtendedAddLuck)
        Me.gbExtendedAddLucks.Controls.Add(Me.btnAddExtendedAddLuck)
        Me.gbExtendedAddLucks.Controls.Add(Me.cbExtendedAddLuck)
        Me.gbExtendedAddLucks.Controls.Add(Me.lbExtendedAddLucks)
        Me.gbExtendedAddLucks.Controls.Add(Me.cbEnableExtendedAddLucks)
        Me.gbExtendedAddLucks.Enabled = False
        Me.gbExtendedAddLucks.ForeColor = System.Drawing.Color.Red
        Me.gbExtendedAddLucks.Location = New System.Drawing.Point(520, 169)
        Me.gbExtendedAddLucks.Name = "gbExtendedAddLucks"
        Me.gbExtendedAddLucks.Size = New System.Drawing.Size(339, 165)
        Me.gbExtendedAddLucks.TabIndex = 17
        Me.gbExtendedAddLucks.TabStop = False
        Me.gbExtendedAddLucks.Text = "   额外逆天改命.上限10.【可用,可重复,后果自负】"
        '
        'btnRemoveSelExtendedAddLuck
        '
        Me.btnRemoveSelExtendedAddLuck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveSelExtendedAddLuck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemoveSelExtendedAddLuck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRemoveSelExtendedAddLuck.Location = New System.Drawing.Point(187, 21)
        Me.btnRemoveSelExtendedAddLuck.Name = "btnRemoveSelExtendedAddLuck"
        Me.btnRemoveSelExtendedAddLuck.Size = New System.Drawing.Size(144, 23)
        Me.btnRemoveSelExtendedAddLuck.TabIndex = 12
        Me.btnRemoveSelExtendedAddLuck.Text = "移除选中"
        Me.btnRemoveSelExtendedAddLuck.UseVisualStyleBackColor = True
        '
        'btnAddExtendedAddLuck
        '
        Me.btnAddExtendedAddLuck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddExtendedAddLuck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddExtendedAddLuck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddExtendedAddLuck.Location = New System.Drawing.Point(186, 133)
        Me.btnAddExtendedAddLuck.Name = "btnAddExtendedAddLuck"
        Me.btnAddExtendedAddLuck.Size = New System.Drawing.Size(144, 23)
        Me.btnAddExtendedAddLuck.TabIndex = 11
        Me.btnAddExtendedAddLuck.Text = "添加"
        Me.btnAddExtendedAddLuck.UseVisualStyleBackColor = True
        '
        'cbExtendedAddLuck
        '
        Me.cbExtendedAddLuck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbExtendedAddLuck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbExtendedAddLuck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbExtendedAddLuck.FormattingEnabled = True
        Me.cbExtendedAddLuck.Location = New System.Drawing.Point(187, 104)
        Me.cbExtendedAddLuck.Name = "cbExtendedAddLuck"
        Me.cbExtendedAddLuck.Size = New System.Drawing.Size(144, 20)
        Me.cbExtendedAddLuck.TabIndex = 13
        '
        'lbExtendedAddLucks
        '
        Me.lbExtendedAddLucks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbExtendedAddLucks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbExtendedAddLucks.FormattingEnabled = True
        Me.lbExtendedAddLucks.ItemHeight = 12
        Me.lbExtendedAddLucks.Location = New System.Drawing.Point(11, 20)
        Me.lbExtendedAddLucks.Name = "lbExtendedAddLucks"
        Me.lbExtendedAddLucks.Size = New System.Drawing.Size(166, 136)
        Me.lbExtendedAddLucks.TabIndex = 1
        '
        'cbEnableExtendedAddLucks
        '
        Me.cbEnableExtendedAddLucks.AutoSize = True
        Me.cbEnableExtendedAddLucks.Location = New System.Drawing.Point(10, 0)
        Me.cbEnableExtendedAddLucks.Name = "cbEnableExtendedAddLucks"
        Me.cbEnableExtendedAddLucks.Size = New System.Drawing.Size(15, 14)
        Me.cbEnableExtendedAddLucks.TabIndex = 0
        Me.cbEnableExtendedAddLucks.UseVisualStyleBackColor = True
        '
        'gbSetting
        '
        Me.gbSetting.Controls.Add(Me.q_qv_3)
        Me.gbSetting.Controls.Add(Me.q_qv_2)
        Me.gbSetting.Controls.Add(Me.q_qv_1)
        Me.gbSetting.Controls.Add(Me.Label57)
        Me.gbSetting.Controls.Add(Me.q_h)
        Me.gbSetting.Controls.Add(Me.q_g)
        Me.gbSetting.Controls.Add(Me.q_f)
        Me.gbSetting.Controls.Add(Me.lblDisposition)
        Me.gbSetting.Controls.Add(Me.tbLastNameOld)
        Me.gbSetting.Controls.Add(Me.tbFirstNameOld)
        Me.gbSetting.Controls.Add(Me.Label2)
        Me.gbSetting.Controls.Add(Me.tbLastName)
        Me.gbSetting.Controls.Add(Me.tbFirstName)
        Me.gbSetting.Controls.Add(Me.Label1)
        Me.gbSetting.Location = New System.Drawing.Point(6, 3)
        Me.gbSetting.Name = "gbSetting"
        Me.gbSetting.Size = New System.Drawing.Size(201, 164)
        Me.gbSetting.TabIndex = 16
        Me.gbSetting.TabStop = False
        '
        'q_qv_3
        '
        Me.q_qv_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.q_qv_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.q_qv_3.FormattingEnabled = True
        Me.q_qv_3.Location = New System.Drawing.Point(134, 133)
        Me.q_qv_3.Name = "q_qv_3"
        Me.q_qv_3.Size = New System.Drawing.Size(65, 20)
        Me.q_qv_3.TabIndex = 23
        '
        'q_qv_2
        '
        Me.q_qv_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.q_qv_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.q_qv_2.FormattingEnabled = True
        Me.q_qv_2.Location = New System.Drawing.Point(68, 133)
        Me.q_qv_2.Name = "q_qv_2"
        Me.q_qv_2.Size = New System.Drawing.Size(65, 20)
        Me.q_qv_2.TabIndex = 22
        '
        'q_qv_1
        '
        Me.q_qv_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.q_qv_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.q_qv_1.FormattingEnabled = True
        Me.q_qv_1.Location = New System.Drawing.Point(2, 133)
        Me.q_qv_1.Name = "q_qv_1"
        Me.q_qv_1.Size = New System.Drawing.Size(65, 20)
        Me.q_qv_1.TabIndex = 21
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(6, 109)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(41, 12)
        Me.Label57.TabIndex = 20
        Me.Label57.Text = "爱  好"
        '
        'q_h
        '
        Me.q_h.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.q_h.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.q_h.FormattingEnabled = True
        Me.q_h.Location = New System.Drawing.Point(134, 81)
        Me.q_h.Name = "q_h"
        Me.q_h.Size = New System.Drawing.Size(65, 20)
        Me.q_h.TabIndex = 19
        '
        'q_g
        '
        Me.q_g.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.q_g.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.q_g.FormattingEnabled = True
        Me.q_g.Location = New System.Drawing.Point(68, 81)
        Me.q_g.Name = "q_g"
        Me.q_g.Size = New System.Drawing.Size(65, 20)
        Me.q_g.TabIndex = 18
        '
        'q_f
        '
        Me.q_f.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.q_f.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.q_f.FormattingEnabled = True
        Me.q_f.Location = New System.Drawing.Point(2, 81)
        Me.q_f.Name = "q_f"
        Me.q_f.Size = New System.Drawing.Size(65, 20)
        Me.q_f.TabIndex = 17
        '
        'lblDisposition
        '
        Me.lblDisposition.AutoSize = True
        Me.lblDisposition.Location = New System.Drawing.Point(6, 66)
        Me.lblDisposition.Name = "lblDisposition"
        Me.lblDisposition.Size = New System.Drawing.Size(41, 12)
        Me.lblDisposition.TabIndex = 16
        Me.lblDisposition.Text = "性  格"
        '
        'tbLastNameOld
        '
        Me.tbLastNameOld.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbLastNameOld.Location = New System.Drawing.Point(122, 36)
        Me.tbLastNameOld.Name = "tbLastNameOld"
        Me.tbLastNameOld.ReadOnly = True
        Me.tbLastNameOld.Size = New System.Drawing.Size(67, 21)
        Me.tbLastNameOld.TabIndex = 15
        Me.tbLastNameOld.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbFirstNameOld
        '
        Me.tbFirstNameOld.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFirstNameOld.Location = New System.Drawing.Point(52, 36)
        Me.tbFirstNameOld.Name = "tbFirstNameOld"
        Me.tbFirstNameOld.ReadOnly = True
        Me.tbFirstNameOld.Size = New System.Drawing.Size(67, 21)
        Me.tbFirstNameOld.TabIndex = 14
        Me.tbFirstNameOld.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "修改前"
        '
        'tbLastName
        '
        Me.tbLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbLastName.Location = New System.Drawing.Point(122, 12)
        Me.tbLastName.MaxLength = 4
        Me.tbLastName.Name = "tbLastName"
        Me.tbLastName.Size = New System.Drawing.Size(67, 21)
        Me.tbLastName.TabIndex = 12
        Me.tbLastName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbFirstName
        '
        Me.tbFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFirstName.Location = New System.Drawing.Point(52, 12)
        Me.tbFirstName.MaxLength = 4
        Me.tbFirstName.Name = "tbFirstName"
        Me.tbFirstName.Size = New System.Drawing.Size(67, 21)
        Me.tbFirstName.TabIndex = 11
        Me.tbFirstName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "角色名"
        '
        'gbBase
        '
        Me.gbBase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbBase.Controls.Add(Me.q_a)
        Me.gbBase.Controls.Add(Me.Label58)
        Me.gbBase.Controls.Add(Me.q_i)
        Me.gbBase.Controls.Add(Me.Label59)
        Me.gbBase.Controls.Add(Me.tbTotalAge)
        Me.gbBase.Controls.Add(Me.tbAge)
        Me.gbBase.Controls.Add(Me.Label55)
        Me.gbBase.Controls.Add(Me.q_ww)
        Me.gbBase.Controls.Add(Me.Label49)
        Me.gbBase.Controls.Add(Me.q_wq)
        Me.gbBase.Controls.Add(Me.Label50)
        Me.gbBase.Controls.Add(Me.q_qz)
        Me.gbBase.Controls.Add(Me.Label51)
        Me.gbBase.Controls.Add(Me.q_ql)
        Me.gbBase.Controls.Add(Me.Label52)
        Me.gbBase.Controls.Add(Me.q_qk)
        Me.gbBase.Controls.Add(Me.Label53)
        Me.gbBase.Controls.Add(Me.q_qj)
        Me.gbBase.Controls.Add(Me.Label54)
        Me.gbBase.Controls.Add(Me.q_qp)
        Me.gbBase.Controls.Add(Me.Label43)
        Me.gbBase.Controls.Add(Me.q_qo)
        Me.gbBase.Controls.Add(Me.Label44)
        Me.gbBase.Controls.Add(Me.q_qi)
        Me.gbBase.Controls.Add(Me.Label45)
        Me.gbBase.Controls.Add(Me.q_qu)
        Me.gbBase.Controls.Add(Me.Label46)
        Me.gbBase.Controls.Add(Me.q_qy)
        Me.gbBase.Controls.Add(Me.Label47)
        Me.gbBase.Controls.Add(Me.q_qt)
        Me.gbBase.Controls.Add(Me.Label48)
        Me.gbBase.Controls.Add(Me.q_qh)
        Me.gbBase.Controls.Add(Me.Label41)
        Me.gbBase.Controls.Add(Me.q_qg)
        Me.gbBase.Controls.Add(Me.Label42)
        Me.gbBase.Controls.Add(Me.q_qf)
        Me.gbBase.Controls.Add(Me.Label39)
        Me.gbBase.Controls.Add(Me.q_qa)
        Me.gbBase.Controls.Add(Me.Label40)
        Me.gbBase.Controls.Add(Me.q_qs)
        Me.gbBase.Controls.Add(Me.Label38)
        Me.gbBase.Controls.Add(Me.q_qd)
        Me.gbBase.Controls.Add(Me.Label37)
        Me.gbBase.Controls.Add(Me.q_qq)
        Me.gbBase.Controls.Add(Me.Label35)
        Me.gbBase.Controls.Add(Me.q_8)
        Me.gbBase.Controls.Add(Me.Label36)
        Me.gbBase.Controls.Add(Me.q_qw)
        Me.gbBase.Controls.Add(Me.Label33)
        Me.gbBase.Controls.Add(Me.q_9)
        Me.gbBase.Controls.Add(Me.Label34)
        Me.gbBase.Controls.Add(Me.q_7)
        Me.gbBase.Controls.Add(Me.Label31)
        Me.gbBase.Controls.Add(Me.q_qr)
        Me.gbBase.Controls.Add(Me.Label32)
        Me.gbBase.Controls.Add(Me.q_qe)
        Me.gbBase.Controls.Add(Me.Label29)
        Me.gbBase.Controls.Add(Me.q_3)
        Me.gbBase.Controls.Add(Me.Label30)
        Me.gbBase.Controls.Add(Me.q_2)
        Me.gbBase.Controls.Add(Me.Label28)
        Me.gbBase.Controls.Add(Me.q_1)
        Me.gbBase.Controls.Add(Me.Label27)
        Me.gbBase.Controls.Add(Me.q_k)
        Me.gbBase.Controls.Add(Me.Label26)
        Me.gbBase.Controls.Add(Me.q_4)
        Me.gbBase.Controls.Add(Me.Label25)
        Me.gbBase.Controls.Add(Me.q_m)
        Me.gbBase.Controls.Add(Me.q_n)
        Me.gbBase.Controls.Add(Me.Label23)
        Me.gbBase.Controls.Add(Me.Label24)
        Me.gbBase.Controls.Add(Me.q_b)
        Me.gbBase.Controls.Add(Me.q_v)
        Me.gbBase.Controls.Add(Me.Label21)
        Me.gbBase.Controls.Add(Me.Label22)
        Me.gbBase.Controls.Add(Me.q_c)
        Me.gbBase.Controls.Add(Me.q_x)
        Me.gbBase.Controls.Add(Me.Label19)
        Me.gbBase.Controls.Add(Me.Label20)
        Me.gbBase.Controls.Add(Me.q_6)
        Me.gbBase.Controls.Add(Me.q_5)
        Me.gbBase.Controls.Add(Me.Label17)
        Me.gbBase.Controls.Add(Me.Label18)
        Me.gbBase.Controls.Add(Me.q_z)
        Me.gbBase.Controls.Add(Me.q_l)
        Me.gbBase.Controls.Add(Me.Label15)
        Me.gbBase.Controls.Add(Me.Label16)
        Me.gbBase.Controls.Add(Me.q_qc)
        Me.gbBase.Controls.Add(Me.q_qx)
        Me.gbBase.Controls.Add(Me.Label13)
        Me.gbBase.Controls.Add(Me.Label14)
        Me.gbBase.Controls.Add(Me.q_u)
        Me.gbBase.Controls.Add(Me.q_y)
        Me.gbBase.Controls.Add(Me.Label3)
        Me.gbBase.Controls.Add(Me.Label4)
        Me.gbBase.Location = New System.Drawing.Point(6, 168)
        Me.gbBase.Name = "gbBase"
        Me.gbBase.Size = New System.Drawing.Size(510, 289)
        Me.gbBase.TabIndex = 15
        Me.gbBase.TabStop = False
        '
        'q_a
        '
        Me.q_a.Location = New System.Drawing.Point(125, 257)
        Me.q_a.Name = "q_a"
        Me.q_a.Size = New System.Drawing.Size(52, 21)
        Me.q_a.TabIndex = 94
        Me.q_a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(94, 261)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(29, 12)
        Me.Label58.TabIndex = 93
        Me.Label58.Text = "声望"
        '
        'q_i
        '
        Me.q_i.Location = New System.Drawing.Point(125, 230)
        Me.q_i.Name = "q_i"
        Me.q_i.Size = New System.Drawing.Size(52, 21)
        Me.q_i.TabIndex = 92
        Me.q_i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(94, 234)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(29, 12)
        Me.Label59.TabIndex = 91
        Me.Label59.Text = "魅力"
        '
        'tbTotalAge
        '
        Me.tbTotalAge.ForeColor = System.Drawing.Color.Red
        Me.tbTotalAge.Location = New System.Drawing.Point(99, 39)
        Me.tbTotalAge.Name = "tbTotalAge"
        Me.tbTotalAge.ReadOnly = True
        Me.tbTotalAge.Size = New System.Drawing.Size(52, 21)
        Me.tbTotalAge.TabIndex = 89
        Me.tbTotalAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbAge
        '
        Me.tbAge.ForeColor = System.Drawing.Color.Red
        Me.tbAge.Location = New System.Drawing.Point(37, 39)
        Me.tbAge.Name = "tbAge"
        Me.tbAge.ReadOnly = True
        Me.tbAge.Size = New System.Drawing.Size(52, 21)
        Me.tbAge.TabIndex = 88
        Me.tbAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(89, 43)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(11, 12)
        Me.Label55.TabIndex = 90
        Me.Label55.Text = "/"
        '
        'q_ww
        '
        Me.q_ww.Location = New System.Drawing.Point(450, 257)
        Me.q_ww.Name = "q_ww"
        Me.q_ww.Size = New System.Drawing.Size(52, 21)
        Me.q_ww.TabIndex = 87
        Me.q_ww.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(415, 260)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(29, 12)
        Me.Label49.TabIndex = 86
        Me.Label49.Text = "矿材"
        '
        'q_wq
        '
        Me.q_wq.Location = New System.Drawing.Point(450, 230)
        Me.q_wq.Name = "q_wq"
        Me.q_wq.Size = New System.Drawing.Size(52, 21)
        Me.q_wq.TabIndex = 85
        Me.q_wq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(415, 233)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(29, 12)
        Me.Label50.TabIndex = 84
        Me.Label50.Text = "药材"
        '
        'q_qz
        '
        Me.q_qz.Location = New System.Drawing.Point(450, 203)
        Me.q_qz.Name = "q_qz"
        Me.q_qz.Size = New System.Drawing.Size(52, 21)
        Me.q_qz.TabIndex = 83
        Me.q_qz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(415, 206)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(29, 12)
        Me.Label51.TabIndex = 82
        Me.Label51.Text = "画符"
        '
        'q_ql
        '
        Me.q_ql.Location = New System.Drawing.Point(335, 257)
        Me.q_ql.Name = "q_ql"
        Me.q_ql.Size = New System.Drawing.Size(52, 21)
        Me.q_ql.TabIndex = 81
        Me.q_ql.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(300, 260)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(29, 12)
        Me.Label52.TabIndex = 80
        Me.Label52.Text = "风水"
        '
        'q_qk
        '
        Me.q_qk.Location = New System.Drawing.Point(335, 230)
        Me.q_qk.Name = "q_qk"
        Me.q_qk.Size = New System.Drawing.Size(52, 21)
        Me.q_qk.TabIndex = 79
        Me.q_qk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(300, 233)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(29, 12)
        Me.Label53.TabIndex = 78
        Me.Label53.Text = "炼器"
        '
        'q_qj
        '
        Me.q_qj.Location = New System.Drawing.Point(335, 203)
        Me.q_qj.Name = "q_qj"
        Me.q_qj.Size = New System.Drawing.Size(52, 21)
        Me.q_qj.TabIndex = 77
        Me.q_qj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(300, 206)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(29, 12)
        Me.Label54.TabIndex = 76
        Me.Label54.Text = "炼丹"
        '
        'q_qp
        '
        Me.q_qp.Location = New System.Drawing.Point(450, 149)
        Me.q_qp.Name = "q_qp"
        Me.q_qp.Size = New System.Drawing.Size(52, 21)
        Me.q_qp.TabIndex = 75
        Me.q_qp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(403, 151)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(41, 12)
        Me.Label43.TabIndex = 74
        Me.Label43.Text = "木灵根"
        '
        'q_qo
        '
        Me.q_qo.Location = New System.Drawing.Point(450, 122)
        Me.q_qo.Name = "q_qo"
        Me.q_qo.Size = New System.Drawing.Size(52, 21)
        Me.q_qo.TabIndex = 73
        Me.q_qo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(403, 124)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(41, 12)
        Me.Label44.TabIndex = 72
        Me.Label44.Text = "土灵根"
        '
        'q_qi
        '
        Me.q_qi.Location = New System.Drawing.Point(450, 95)
        Me.q_qi.Name = "q_qi"
        Me.q_qi.Size = New System.Drawing.Size(52, 21)
        Me.q_qi.TabIndex = 71
        Me.q_qi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(403, 97)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 12)
        Me.Label45.TabIndex = 70
        Me.Label45.Text = "风灵根"
        '
        'q_qu
        '
        Me.q_qu.Location = New System.Drawing.Point(450, 68)
        Me.q_qu.Name = "q_qu"
        Me.q_qu.Size = New System.Drawing.Size(52, 21)
        Me.q_qu.TabIndex = 69
        Me.q_qu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(403, 70)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(41, 12)
        Me.Label46.TabIndex = 68
        Me.Label46.Text = "雷灵根"
        '
        'q_qy
        '
        Me.q_qy.Location = New System.Drawing.Point(450, 40)
        Me.q_qy.Name = "q_qy"
        Me.q_qy.Size = New System.Drawing.Size(52, 21)
        Me.q_qy.TabIndex = 67
        Me.q_qy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(403, 42)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(41, 12)
        Me.Label47.TabIndex = 66
        Me.Label47.Text = "水灵根"
        '
        'q_qt
        '
        Me.q_qt.Location = New System.Drawing.Point(450, 13)
        Me.q_qt.Name = "q_qt"
        Me.q_qt.Size = New System.Drawing.Size(52, 21)
        Me.q_qt.TabIndex = 65
        Me.q_qt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(403, 16)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(41, 12)
        Me.Label48.TabIndex = 64
        Me.Label48.Text = "火灵根"
        '
        'q_qh
        '
        Me.q_qh.Location = New System.Drawing.Point(335, 149)
        Me.q_qh.Name = "q_qh"
        Me.q_qh.Size = New System.Drawing.Size(52, 21)
        Me.q_qh.TabIndex = 63
        Me.q_qh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(300, 152)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(29, 12)
        Me.Label41.TabIndex = 62
        Me.Label41.Text = "指法"
        '
        'q_qg
        '
        Me.q_qg.Location = New System.Drawing.Point(335, 122)
        Me.q_qg.Name = "q_qg"
        Me.q_qg.Size = New System.Drawing.Size(52, 21)
        Me.q_qg.TabIndex = 61
        Me.q_qg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(300, 125)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(29, 12)
        Me.Label42.TabIndex = 60
        Me.Label42.Text = "掌法"
        '
        'q_qf
        '
        Me.q_qf.Location = New System.Drawing.Point(335, 95)
        Me.q_qf.Name = "q_qf"
        Me.q_qf.Size = New System.Drawing.Size(52, 21)
        Me.q_qf.TabIndex = 59
        Me.q_qf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(300, 98)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(29, 12)
        Me.Label39.TabIndex = 58
        Me.Label39.Text = "拳法"
        '
        'q_qa
        '
        Me.q_qa.Location = New System.Drawing.Point(335, 68)
        Me.q_qa.Name = "q_qa"
        Me.q_qa.Size = New System.Drawing.Size(52, 21)
        Me.q_qa.TabIndex = 57
        Me.q_qa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(300, 71)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 12)
        Me.Label40.TabIndex = 56
        Me.Label40.Text = "剑法"
        '
        'q_qs
        '
        Me.q_qs.Location = New System.Drawing.Point(335, 40)
        Me.q_qs.Name = "q_qs"
        Me.q_qs.Size = New System.Drawing.Size(52, 21)
        Me.q_qs.TabIndex = 55
        Me.q_qs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(300, 43)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(29, 12)
        Me.Label38.TabIndex = 54
        Me.Label38.Text = "枪法"
        '
        'q_qd
        '
        Me.q_qd.Location = New System.Drawing.Point(335, 13)
        Me.q_qd.Name = "q_qd"
        Me.q_qd.Size = New System.Drawing.Size(52, 21)
        Me.q_qd.TabIndex = 53
        Me.q_qd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(300, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(29, 12)
        Me.Label37.TabIndex = 52
        Me.Label37.Text = "刀法"
        '
        'q_qq
        '
        Me.q_qq.Location = New System.Drawing.Point(238, 257)
        Me.q_qq.Name = "q_qq"
        Me.q_qq.Size = New System.Drawing.Size(52, 21)
        Me.q_qq.TabIndex = 51
        Me.q_qq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(183, 261)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 12)
        Me.Label35.TabIndex = 50
        Me.Label35.Text = "抗暴倍数"
        '
        'q_8
        '
        Me.q_8.Location = New System.Drawing.Point(238, 230)
        Me.q_8.Name = "q_8"
        Me.q_8.Size = New System.Drawing.Size(52, 21)
        Me.q_8.TabIndex = 49
        Me.q_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(183, 234)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 12)
        Me.Label36.TabIndex = 48
        Me.Label36.Text = "暴击倍数"
        '
        'q_qw
        '
        Me.q_qw.Location = New System.Drawing.Point(238, 203)
        Me.q_qw.Name = "q_qw"
        Me.q_qw.Size = New System.Drawing.Size(52, 21)
        Me.q_qw.TabIndex = 47
        Me.q_qw.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(183, 207)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 12)
        Me.Label33.TabIndex = 46
        Me.Label33.Text = "移速"
        '
        'q_9
        '
        Me.q_9.Location = New System.Drawing.Point(238, 176)
        Me.q_9.Name = "q_9"
        Me.q_9.Size = New System.Drawing.Size(52, 21)
        Me.q_9.TabIndex = 45
        Me.q_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(183, 180)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(29, 12)
        Me.Label34.TabIndex = 44
        Me.Label34.Text = "护心"
        '
        'q_7
        '
        Me.q_7.Location = New System.Drawing.Point(238, 148)
        Me.q_7.Name = "q_7"
        Me.q_7.Size = New System.Drawing.Size(52, 21)
        Me.q_7.TabIndex = 43
        Me.q_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(183, 152)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 12)
        Me.Label31.TabIndex = 42
        Me.Label31.Text = "会心"
        '
        'q_qr
        '
        Me.q_qr.Location = New System.Drawing.Point(238, 121)
        Me.q_qr.Name = "q_qr"
        Me.q_qr.Size = New System.Drawing.Size(52, 21)
        Me.q_qr.TabIndex = 41
        Me.q_qr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(183, 125)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(53, 12)
        Me.Label32.TabIndex = 40
        Me.Label32.Text = "灵根抗性"
        '
        'q_qe
        '
        Me.q_qe.Location = New System.Drawing.Point(238, 94)
        Me.q_qe.Name = "q_qe"
        Me.q_qe.Size = New System.Drawing.Size(52, 21)
        Me.q_qe.TabIndex = 39
        Me.q_qe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(183, 98)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 38
        Me.Label29.Text = "功法抗性"
        '
        'q_3
        '
        Me.q_3.Location = New System.Drawing.Point(238, 67)
        Me.q_3.Name = "q_3"
        Me.q_3.Size = New System.Drawing.Size(52, 21)
        Me.q_3.TabIndex = 37
        Me.q_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(183, 71)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 12)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "脚力"
        '
        'q_2
        '
        Me.q_2.Location = New System.Drawing.Point(238, 40)
        Me.q_2.Name = "q_2"
        Me.q_2.Size = New System.Drawing.Size(52, 21)
        Me.q_2.TabIndex = 35
        Me.q_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(183, 44)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 12)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "防御"
        '
        'q_1
        '
        Me.q_1.Location = New System.Drawing.Point(238, 13)
        Me.q_1.Name = "q_1"
        Me.q_1.Size = New System.Drawing.Size(52, 21)
        Me.q_1.TabIndex = 33
        Me.q_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(183, 17)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 12)
        Me.Label27.TabIndex = 32
        Me.Label27.Text = "攻击"
        '
        'q_k
        '
        Me.q_k.Location = New System.Drawing.Point(37, 257)
        Me.q_k.Name = "q_k"
        Me.q_k.Size = New System.Drawing.Size(52, 21)
        Me.q_k.TabIndex = 31
        Me.q_k.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 261)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 12)
        Me.Label26.TabIndex = 30
        Me.Label26.Text = "悟性"
        '
        'q_4
        '
        Me.q_4.Location = New System.Drawing.Point(37, 230)
        Me.q_4.Name = "q_4"
        Me.q_4.Size = New System.Drawing.Size(52, 21)
        Me.q_4.TabIndex = 29
        Me.q_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 234)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 12)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "幸运"
        '
        'q_m
        '
        Me.q_m.Location = New System.Drawing.Point(99, 203)
        Me.q_m.Name = "q_m"
        Me.q_m.Size = New System.Drawing.Size(52, 21)
        Me.q_m.TabIndex = 26
        Me.q_m.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'q_n
        '
        Me.q_n.Location = New System.Drawing.Point(37, 203)
        Me.q_n.Name = "q_n"
        Me.q_n.Size = New System.Drawing.Size(52, 21)
        Me.q_n.TabIndex = 25
        Me.q_n.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 207)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 12)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "念力"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(89, 207)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(11, 12)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "/"
        '
        'q_b
        '
        Me.q_b.Location = New System.Drawing.Point(99, 176)
        Me.q_b.Name = "q_b"
        Me.q_b.Size = New System.Drawing.Size(52, 21)
        Me.q_b.TabIndex = 22
        Me.q_b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'q_v
        '
        Me.q_v.Location = New System.Drawing.Point(37, 176)
        Me.q_v.Name = "q_v"
        Me.q_v.Size = New System.Drawing.Size(52, 21)
        Me.q_v.TabIndex = 21
        Me.q_v.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 180)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 12)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "灵力"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(89, 180)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(11, 12)
        Me.Label22.TabIndex = 23
        Me.Label22.Text = "/"
        '
        'q_c
        '
        Me.q_c.Location = New System.Drawing.Point(99, 149)
        Me.q_c.Name = "q_c"
        Me.q_c.Size = New System.Drawing.Size(52, 21)
        Me.q_c.TabIndex = 18
        Me.q_c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'q_x
        '
        Me.q_x.Location = New System.Drawing.Point(37, 149)
        Me.q_x.Name = "q_x"
        Me.q_x.Size = New System.Drawing.Size(52, 21)
        Me.q_x.TabIndex = 17
        Me.q_x.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 153)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 12)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "体力"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(89, 153)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(11, 12)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "/"
        '
        'q_6
        '
        Me.q_6.Location = New System.Drawing.Point(99, 122)
        Me.q_6.Name = "q_6"
        Me.q_6.Size = New System.Drawing.Size(52, 21)
        Me.q_6.TabIndex = 14
        Me.q_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'q_5
        '
        Me.q_5.Location = New System.Drawing.Point(37, 122)
        Me.q_5.Name = "q_5"
        Me.q_5.Size = New System.Drawing.Size(52, 21)
        Me.q_5.TabIndex = 13
        Me.q_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 126)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 12)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "精力"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(89, 126)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(11, 12)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "/"
        '
        'q_z
        '
        Me.q_z.Location = New System.Drawing.Point(99, 95)
        Me.q_z.Name = "q_z"
        Me.q_z.Size = New System.Drawing.Size(52, 21)
        Me.q_z.TabIndex = 10
        Me.q_z.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'q_l
        '
        Me.q_l.Location = New System.Drawing.Point(37, 95)
        Me.q_l.Name = "q_l"
        Me.q_l.Size = New System.Drawing.Size(52, 21)
        Me.q_l.TabIndex = 9
        Me.q_l.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 99)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 12)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "健康"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(89, 99)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(11, 12)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "/"
        '
        'q_qc
        '
        Me.q_qc.Location = New System.Drawing.Point(99, 68)
        Me.q_qc.Name = "q_qc"
        Me.q_qc.Size = New System.Drawing.Size(52, 21)
        Me.q_qc.TabIndex = 6
        Me.q_qc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'q_qx
        '
        Me.q_qx.Location = New System.Drawing.Point(37, 68)
        Me.q_qx.Name = "q_qx"
        Me.q_qx.Size = New System.Drawing.Size(52, 21)
        Me.q_qx.TabIndex = 5
        Me.q_qx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 12)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "心情"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(89, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 12)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "/"
        '
        'q_u
        '
        Me.q_u.Location = New System.Drawing.Point(99, 13)
        Me.q_u.Name = "q_u"
        Me.q_u.Size = New System.Drawing.Size(52, 21)
        Me.q_u.TabIndex = 2
        Me.q_u.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'q_y
        '
        Me.q_y.Location = New System.Drawing.Point(37, 13)
        Me.q_y.Name = "q_y"
        Me.q_y.Size = New System.Drawing.Size(52, 21)
        Me.q_y.TabIndex = 1
        Me.q_y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "寿命"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(89, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "/"
        '
        'gbAddLuck
        '
        Me.gbAddLuck.Controls.Add(Me.cbAddLuck_8)
        Me.gbAddLuck.Controls.Add(Me.Label9)
        Me.gbAddLuck.Controls.Add(Me.cbAddLuck_7)
        Me.gbAddLuck.Controls.Add(Me.Label10)
        Me.gbAddLuck.Controls.Add(Me.cbAddLuck_6)
        Me.gbAddLuck.Controls.Add(Me.Label11)
        Me.gbAddLuck.Controls.Add(Me.cbAddLuck_5)
        Me.gbAddLuck.Controls.Add(Me.Label12)
        Me.gbAddLuck.Controls.Add(Me.cbAddLuck_4)
        Me.gbAddLuck.Controls.Add(Me.Label6)
        Me.gbAddLuck.Controls.Add(Me.cbAddLuck_3)
        Me.gbAddLuck.Controls.Add(Me.Label5)
        Me.gbAddLuck.Controls.Add(Me.cbAddLuck_2)
        Me.gbAddLuck.Controls.Add(Me.Label7)
        Me.gbAddLuck.Controls.Add(Me.cbAddLuck_1)
        Me.gbAddLuck.Controls.Add(Me.Label8)
        Me.gbAddLuck.Controls.Add(Me.cbAddLuck_0)
        Me.gbAddLuck.Controls.Add(Me.lblLV1)
        Me.gbAddLuck.Location = New System.Drawing.Point(466, 3)
        Me.gbAddLuck.Name = "gbAddLuck"
        Me.gbAddLuck.Size = New System.Drawing.Size(392, 164)
        Me.gbAddLuck.TabIndex = 14
        Me.gbAddLuck.TabStop = False
        Me.gbAddLuck.Text = "逆天改命"
        '
        'cbAddLuck_8
        '
        Me.cbAddLuck_8.Enabled = False
        Me.cbAddLuck_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddLuck_8.FormattingEnabled = True
        Me.cbAddLuck_8.Location = New System.Drawing.Point(233, 101)
        Me.cbAddLuck_8.Name = "cbAddLuck_8"
        Me.cbAddLuck_8.Size = New System.Drawing.Size(150, 20)
        Me.cbAddLuck_8.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(199, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "登仙"
        '
        'cbAddLuck_7
        '
        Me.cbAddLuck_7.Enabled = False
        Me.cbAddLuck_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddLuck_7.FormattingEnabled = True
        Me.cbAddLuck_7.Location = New System.Drawing.Point(233, 75)
        Me.cbAddLuck_7.Name = "cbAddLuck_7"
        Me.cbAddLuck_7.Size = New System.Drawing.Size(150, 20)
        Me.cbAddLuck_7.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(199, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "羽化"
        '
        'cbAddLuck_6
        '
        Me.cbAddLuck_6.Enabled = False
        Me.cbAddLuck_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddLuck_6.FormattingEnabled = True
        Me.cbAddLuck_6.Location = New System.Drawing.Point(233, 49)
        Me.cbAddLuck_6.Name = "cbAddLuck_6"
        Me.cbAddLuck_6.Size = New System.Drawing.Size(150, 20)
        Me.cbAddLuck_6.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(199, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "悟道"
        '
        'cbAddLuck_5
        '
        Me.cbAddLuck_5.Enabled = False
        Me.cbAddLuck_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddLuck_5.FormattingEnabled = True
        Me.cbAddLuck_5.Location = New System.Drawing.Point(233, 23)
        Me.cbAddLuck_5.Name = "cbAddLuck_5"
        Me.cbAddLuck_5.Size = New System.Drawing.Size(150, 20)
        Me.cbAddLuck_5.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(199, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 12)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "化神"
        '
        'cbAddLuck_4
        '
        Me.cbAddLuck_4.Enabled = False
        Me.cbAddLuck_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddLuck_4.FormattingEnabled = True
        Me.cbAddLuck_4.Location = New System.Drawing.Point(41, 127)
        Me.cbAddLuck_4.Name = "cbAddLuck_4"
        Me.cbAddLuck_4.Size = New System.Drawing.Size(150, 20)
        Me.cbAddLuck_4.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "元婴"
        '
        'cbAddLuck_3
        '
        Me.cbAddLuck_3.Enabled = False
        Me.cbAddLuck_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddLuck_3.FormattingEnabled = True
        Me.cbAddLuck_3.Location = New System.Drawing.Point(41, 101)
        Me.cbAddLuck_3.Name = "cbAddLuck_3"
        Me.cbAddLuck_3.Size = New System.Drawing.Size(150, 20)
        Me.cbAddLuck_3.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "具灵"
        '
        'cbAddLuck_2
        '
        Me.cbAddLuck_2.Enabled = False
        Me.cbAddLuck_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddLuck_2.FormattingEnabled = True
        Me.cbAddLuck_2.Location = New System.Drawing.Point(41, 75)
        Me.cbAddLuck_2.Name = "cbAddLuck_2"
        Me.cbAddLuck_2.Size = New System.Drawing.Size(150, 20)
        Me.cbAddLuck_2.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "金丹"
        '
        'cbAddLuck_1
        '
        Me.cbAddLuck_1.Enabled = False
        Me.cbAddLuck_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddLuck_1.FormattingEnabled = True
        Me.cbAddLuck_1.Location = New System.Drawing.Point(41, 49)
        Me.cbAddLuck_1.Name = "cbAddLuck_1"
        Me.cbAddLuck_1.Size = New System.Drawing.Size(150, 20)
        Me.cbAddLuck_1.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "结晶"
        '
        'cbAddLuck_0
        '
        Me.cbAddLuck_0.Enabled = False
        Me.cbAddLuck_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddLuck_0.FormattingEnabled = True
        Me.cbAddLuck_0.Location = New System.Drawing.Point(41, 23)
        Me.cbAddLuck_0.Name = "cbAddLuck_0"
        Me.cbAddLuck_0.Size = New System.Drawing.Size(150, 20)
        Me.cbAddLuck_0.TabIndex = 1
        '
        'lblLV1
        '
        Me.lblLV1.AutoSize = True
        Me.lblLV1.Location = New System.Drawing.Point(7, 26)
        Me.lblLV1.Name = "lblLV1"
        Me.lblLV1.Size = New System.Drawing.Size(29, 12)
        Me.lblLV1.TabIndex = 0
        Me.lblLV1.Text = "筑基"
        '
        'gbLucks
        '
        Me.gbLucks.Controls.Add(Me.btnReplaceLuck)
        Me.gbLucks.Controls.Add(Me.btnAddLuck)
        Me.gbLucks.Controls.Add(Me.cbLucks)
        Me.gbLucks.Controls.Add(Me.btnRemoveSel)
        Me.gbLucks.Controls.Add(Me.lbLucks)
        Me.gbLucks.Location = New System.Drawing.Point(212, 3)
        Me.gbLucks.Name = "gbLucks"
        Me.gbLucks.Size = New System.Drawing.Size(249, 164)
        Me.gbLucks.TabIndex = 13
        Me.gbLucks.TabStop = False
        Me.gbLucks.Text = "先天气运"
        '
        'btnReplaceLuck
        '
        Me.btnReplaceLuck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReplaceLuck.Location = New System.Drawing.Point(119, 104)
        Me.btnReplaceLuck.Name = "btnReplaceLuck"
        Me.btnReplaceLuck.Size = New System.Drawing.Size(122, 23)
        Me.btnReplaceLuck.TabIndex = 11
        Me.btnReplaceLuck.Text = "替换选中"
        Me.btnReplaceLuck.UseVisualStyleBackColor = True
        '
        'btnAddLuck
        '
        Me.btnAddLuck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddLuck.Location = New System.Drawing.Point(119, 133)
        Me.btnAddLuck.Name = "btnAddLuck"
        Me.btnAddLuck.Size = New System.Drawing.Size(122, 23)
        Me.btnAddLuck.TabIndex = 10
        Me.btnAddLuck.Text = "添加"
        Me.btnAddLuck.UseVisualStyleBackColor = True
        '
        'cbLucks
        '
        Me.cbLucks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbLucks.FormattingEnabled = True
        Me.cbLucks.Location = New System.Drawing.Point(119, 78)
        Me.cbLucks.Name = "cbLucks"
        Me.cbLucks.Size = New System.Drawing.Size(122, 20)
        Me.cbLucks.TabIndex = 9
        '
        'btnRemoveSel
        '
        Me.btnRemoveSel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemoveSel.Location = New System.Drawing.Point(119, 20)
        Me.btnRemoveSel.Name = "btnRemoveSel"
        Me.btnRemoveSel.Size = New System.Drawing.Size(122, 23)
        Me.btnRemoveSel.TabIndex = 8
        Me.btnRemoveSel.Text = "移除选中"
        Me.btnRemoveSel.UseVisualStyleBackColor = True
        '
        'lbLucks
        '
        Me.lbLucks.FormattingEnabled = True
        Me.lbLucks.ItemHeight = 12
        Me.lbLucks.Location = New System.Drawing.Point(6, 20)
        Me.lbLucks.Name = "lbLucks"
        Me.lbLucks.Size = New System.Drawing.Size(107, 136)
        Me.lbLucks.TabIndex = 1
        '
        'tpItems
        '
        Me.tpItems.Controls.Add(Me.btnRemoveFromInventory)
        Me.tpItems.Controls.Add(Me.btnRemoveFromStorage)
        Me.tpItems.Controls.Add(Me.tbAddItemAmount)
        Me.tpItems.Controls.Add(Me.Label64)
        Me.tpItems.Controls.Add(Me.gbSkillBook)
        Me.tpItems.Controls.Add(Me.btnAddToInventory)
        Me.tpItems.Controls.Add(Me.cbSearchItem)
        Me.tpItems.Controls.Add(Me.btnAddToStorage)
        Me.tpItems.Controls.Add(Me.tcItemCata)
        Me.tpItems.Controls.Add(Me.gbInventory)
        Me.tpItems.Controls.Add(Me.gbStorage)
        Me.tpItems.Location = New System.Drawing.Point(4, 20)
        Me.tpItems.Name = "tpItems"
        Me.tpItems.Size = New System.Drawing.Size(865, 462)
        Me.tpItems.TabIndex = 2
        Me.tpItems.Text = "物品"
        Me.tpItems.UseVisualStyleBackColor = True
        '
        'btnRemoveFromInventory
        '
        Me.btnRemoveFromInventory.Location = New System.Drawing.Point(527, 370)
        Me.btnRemoveFromInventory.Name = "btnRemoveFromInventory"
        Me.btnRemoveFromInventory.Size = New System.Drawing.Size(89, 29)
        Me.btnRemoveFromInventory.TabIndex = 9
        Me.btnRemoveFromInventory.Text = "背包移除选定"
        Me.btnRemoveFromInventory.UseVisualStyleBackColor = True
        '
        'btnRemoveFromStorage
        '
        Me.btnRemoveFromStorage.Location = New System.Drawing.Point(257, 370)
        Me.btnRemoveFromStorage.Name = "btnRemoveFromStorage"
        Me.btnRemoveFromStorage.Size = New System.Drawing.Size(92, 29)
        Me.btnRemoveFromStorage.TabIndex = 8
        Me.btnRemoveFromStorage.Text = "建木移除选定"
        Me.btnRemoveFromStorage.UseVisualStyleBackColor = True
        '
        'tbAddItemAmount
        '
        Me.tbAddItemAmount.Location = New System.Drawing.Point(426, 374)
        Me.tbAddItemAmount.Name = "tbAddItemAmount"
        Me.tbAddItemAmount.Size = New System.Drawing.Size(70, 21)
        Me.tbAddItemAmount.TabIndex = 7
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(367, 374)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(53, 24)
        Me.Label64.TabIndex = 2
        Me.Label64.Text = "物品数量" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(添加用)"
        '
        'gbSkillBook
        '
        Me.gbSkillBook.Controls.Add(Me.btnDumpInventory)
        Me.gbSkillBook.Controls.Add(Me.btnDumpStorage)
        Me.gbSkillBook.Location = New System.Drawing.Point(257, 405)
        Me.gbSkillBook.Name = "gbSkillBook"
        Me.gbSkillBook.Size = New System.Drawing.Size(359, 54)
        Me.gbSkillBook.TabIndex = 6
        Me.gbSkillBook.TabStop = False
        Me.gbSkillBook.Text = "其他"
        '
        'btnDumpInventory
        '
        Me.btnDumpInventory.Location = New System.Drawing.Point(227, 20)
        Me.btnDumpInventory.Name = "btnDumpInventory"
        Me.btnDumpInventory.Size = New System.Drawing.Size(126, 32)
        Me.btnDumpInventory.TabIndex = 1
        Me.btnDumpInventory.Text = "Dump Inventory"
        Me.btnDumpInventory.UseVisualStyleBackColor = True
        Me.btnDumpInventory.Visible = False
        '
        'btnDumpStorage
        '
        Me.btnDumpStorage.Location = New System.Drawing.Point(4, 20)
        Me.btnDumpStorage.Name = "btnDumpStorage"
        Me.btnDumpStorage.Size = New System.Drawing.Size(126, 32)
        Me.btnDumpStorage.TabIndex = 0
        Me.btnDumpStorage.Text = "Dump Storage"
        Me.btnDumpStorage.UseVisualStyleBackColor = True
        Me.btnDumpStorage.Visible = False
        '
        'btnAddToInventory
        '
        Me.btnAddToInventory.Location = New System.Drawing.Point(527, 330)
        Me.btnAddToInventory.Name = "btnAddToInventory"
        Me.btnAddToInventory.Size = New System.Drawing.Size(89, 29)
        Me.btnAddToInventory.TabIndex = 5
        Me.btnAddToInventory.Text = "加入背包 >>"
        Me.btnAddToInventory.UseVisualStyleBackColor = True
        '
        'btnAddToStorage
        '
        Me.btnAddToStorage.Location = New System.Drawing.Point(257, 330)
        Me.btnAddToStorage.Name = "btnAddToStorage"
        Me.btnAddToStorage.Size = New System.Drawing.Size(92, 29)
        Me.btnAddToStorage.TabIndex = 3
        Me.btnAddToStorage.Text = "<< 加入建木"
        Me.btnAddToStorage.UseVisualStyleBackColor = True
        '
        'tcItemCata
        '
        Me.tcItemCata.Controls.Add(Me.tpPill)
        Me.tcItemCata.Controls.Add(Me.tpBook)
        Me.tcItemCata.Controls.Add(Me.tpEquipment)
        Me.tcItemCata.Controls.Add(Me.tpMaterial)
        Me.tcItemCata.Controls.Add(Me.tpTrail)
        Me.tcItemCata.Controls.Add(Me.tpOther)
        Me.tcItemCata.Location = New System.Drawing.Point(257, 5)
        Me.tcItemCata.Multiline = True
        Me.tcItemCata.Name = "tcItemCata"
        Me.tcItemCata.SelectedIndex = 0
        Me.tcItemCata.Size = New System.Drawing.Size(359, 318)
        Me.tcItemCata.TabIndex = 2
        '
        'tpPill
        '
        Me.tpPill.Controls.Add(Me.lbItemCata_0)
        Me.tpPill.Location = New System.Drawing.Point(4, 22)
        Me.tpPill.Name = "tpPill"
        Me.tpPill.Size = New System.Drawing.Size(351, 292)
        Me.tpPill.TabIndex = 0
        Me.tpPill.Text = "丹药"
        Me.tpPill.UseVisualStyleBackColor = True
        '
        'lbItemCata_0
        '
        Me.lbItemCata_0.FormattingEnabled = True
        Me.lbItemCata_0.ItemHeight = 12
        Me.lbItemCata_0.Location = New System.Drawing.Point(0, 0)
        Me.lbItemCata_0.Name = "lbItemCata_0"
        Me.lbItemCata_0.Size = New System.Drawing.Size(351, 292)
        Me.lbItemCata_0.TabIndex = 0
        '
        'tpBook
        '
        Me.tpBook.Controls.Add(Me.lbItemCata_1)
        Me.tpBook.Location = New System.Drawing.Point(4, 22)
        Me.tpBook.Name = "tpBook"
        Me.tpBook.Size = New System.Drawing.Size(351, 292)
        Me.tpBook.TabIndex = 1
        Me.tpBook.Text = "书籍"
        Me.tpBook.UseVisualStyleBackColor = True
        '
        'lbItemCata_1
        '
        Me.lbItemCata_1.FormattingEnabled = True
        Me.lbItemCata_1.ItemHeight = 12
        Me.lbItemCata_1.Location = New System.Drawing.Point(0, 0)
        Me.lbItemCata_1.Name = "lbItemCata_1"
        Me.lbItemCata_1.Size = New System.Drawing.Size(351, 292)
        Me.lbItemCata_1.TabIndex = 1
        '
        'tpEquipment
        '
        Me.tpEquipment.Controls.Add(Me.lbItemCata_2)
        Me.tpEquipment.Location = New System.Drawing.Point(4, 22)
        Me.tpEquipment.Name = "tpEquipment"
        Me.tpEquipment.Size = New System.Drawing.Size(351, 292)
        Me.tpEquipment.TabIndex = 2
        Me.tpEquipment.Text = "装备"
        Me.tpEquipment.UseVisualStyleBackColor = True
        '
        'lbItemCata_2
        '
        Me.lbItemCata_2.FormattingEnabled = True
        Me.lbItemCata_2.ItemHeight = 12
        Me.lbItemCata_2.Location = New System.Drawing.Point(0, 0)
        Me.lbItemCata_2.Name = "lbItemCata_2"
        Me.lbItemCata_2.Size = New System.Drawing.Size(351, 292)
        Me.lbItemCata_2.TabIndex = 1
        '
        'tpMaterial
        '
        Me.tpMaterial.Controls.Add(Me.lbItemCata_3)
        Me.tpMaterial.Location = New System.Drawing.Point(4, 22)
        Me.tpMaterial.Name = "tpMaterial"
        Me.tpMaterial.Size = New System.Drawing.Size(351, 292)
        Me.tpMaterial.TabIndex = 3
        Me.tpMaterial.Text = "材料"
        Me.tpMaterial.UseVisualStyleBackColor = True
        '
        'lbItemCata_3
        '
        Me.lbItemCata_3.FormattingEnabled = True
        Me.lbItemCata_3.ItemHeight = 12
        Me.lbItemCata_3.Location = New System.Drawing.Point(0, 0)
        Me.lbItemCata_3.Name = "lbItemCata_3"
        Me.lbItemCata_3.Size = New System.Drawing.Size(351, 292)
        Me.lbItemCata_3.TabIndex = 1
        '
        'tpTrail
        '
        Me.tpTrail.Controls.Add(Me.lbItemCata_4)
        Me.tpTrail.Location = New System.Drawing.Point(4, 22)
        Me.tpTrail.Name = "tpTrail"
        Me.tpTrail.Size = New System.Drawing.Size(351, 292)
        Me.tpTrail.TabIndex = 4
        Me.tpTrail.Text = "兴趣"
        Me.tpTrail.UseVisualStyleBackColor = True
        '
        'lbItemCata_4
        '
        Me.lbItemCata_4.FormattingEnabled = True
        Me.lbItemCata_4.ItemHeight = 12
        Me.lbItemCata_4.Location = New System.Drawing.Point(0, 0)
        Me.lbItemCata_4.Name = "lbItemCata_4"
        Me.lbItemCata_4.Size = New System.Drawing.Size(351, 292)
        Me.lbItemCata_4.TabIndex = 1
        '
        'tpOther
        '
        Me.tpOther.Controls.Add(Me.lbItemCata_5)
        Me.tpOther.Location = New System.Drawing.Point(4, 22)
        Me.tpOther.Name = "tpOther"
        Me.tpOther.Size = New System.Drawing.Size(351, 292)
        Me.tpOther.TabIndex = 5
        Me.tpOther.Text = "其他"
        Me.tpOther.UseVisualStyleBackColor = True
        '
        'lbItemCata_5
        '
        Me.lbItemCata_5.FormattingEnabled = True
        Me.lbItemCata_5.ItemHeight = 12
        Me.lbItemCata_5.Location = New System.Drawing.Point(0, 0)
        Me.lbItemCata_5.Name = "lbItemCata_5"
        Me.lbItemCata_5.Size = New System.Drawing.Size(351, 292)
        Me.lbItemCata_5.TabIndex = 1
        '
        'gbInventory
        '
        Me.gbInventory.Controls.Add(Me.tbEditInventoryAmount)
        Me.gbInventory.Controls.Add(Me.lvInventoryItems)
        Me.gbInventory.Location = New System.Drawing.Point(622, 5)
        Me.gbInventory.Name = "gbInventory"
        Me.gbInventory.Size = New System.Drawing.Size(240, 456)
        Me.gbInventory.TabIndex = 1
        Me.gbInventory.TabStop = False
        Me.gbInventory.Text = "背包: 双击数量即可修改"
        '
        'tbEditInventoryAmount
        '
        Me.tbEditInventoryAmount.Location = New System.Drawing.Point(115, 47)
        Me.tbEditInventoryAmount.Name = "tbEditInventoryAmount"
        Me.tbEditInventoryAmount.Size = New System.Drawing.Size(100, 21)
        Me.tbEditInventoryAmount.TabIndex = 2
        Me.tbEditInventoryAmount.Visible = False
        '
        'lvInventoryItems
        '
        Me.lvInventoryItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvInventoryItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvInventoryItems.FullRowSelect = True
        Me.lvInventoryItems.HideSelection = False
        Me.lvInventoryItems.Location = New System.Drawing.Point(7, 17)
        Me.lvInventoryItems.Name = "lvInventoryItems"
        Me.lvInventoryItems.OwnerDraw = True
        Me.lvInventoryItems.Size = New System.Drawing.Size(228, 431)
        Me.lvInventoryItems.TabIndex = 1
        Me.lvInventoryItems.UseCompatibleStateImageBehavior = False
        Me.lvInventoryItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "物品"
        Me.ColumnHeader1.Width = 131
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "数量"
        Me.ColumnHeader2.Width = 73
        '
        'gbStorage
        '
        Me.gbStorage.Controls.Add(Me.tbEditStorageAmount)
        Me.gbStorage.Controls.Add(Me.lvStorageItems)
        Me.gbStorage.Location = New System.Drawing.Point(3, 3)
        Me.gbStorage.Name = "gbStorage"
        Me.gbStorage.Size = New System.Drawing.Size(248, 457)
        Me.gbStorage.TabIndex = 0
        Me.gbStorage.TabStop = False
        Me.gbStorage.Text = "建木: 双击数量即可修改"
        '
        'tbEditStorageAmount
        '
        Me.tbEditStorageAmount.Location = New System.Drawing.Point(121, 49)
        Me.tbEditStorageAmount.Name = "tbEditStorageAmount"
        Me.tbEditStorageAmount.Size = New System.Drawing.Size(100, 21)
        Me.tbEditStorageAmount.TabIndex = 1
        Me.tbEditStorageAmount.Visible = False
        '
        'lvStorageItems
        '
        Me.lvStorageItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvStorageItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chItemName, Me.chItemCount})
        Me.lvStorageItems.FullRowSelect = True
        Me.lvStorageItems.HideSelection = False
        Me.lvStorageItems.Location = New System.Drawing.Point(7, 17)
        Me.lvStorageItems.Name = "lvStorageItems"
        Me.lvStorageItems.OwnerDraw = True
        Me.lvStorageItems.Size = New System.Drawing.Size(236, 431)
        Me.lvStorageItems.TabIndex = 0
        Me.lvStorageItems.UseCompatibleStateImageBehavior = False
        Me.lvStorageItems.View = System.Windows.Forms.View.Details
        '
        'chItemName
        '
        Me.chItemName.Text = "物品"
        Me.chItemName.Width = 140
        '
        'chItemCount
        '
        Me.chItemCount.Text = "数量"
        Me.chItemCount.Width = 73
        '
        'tpRelation
        '
        Me.tpRelation.Controls.Add(Me.Label90)
        Me.tpRelation.Controls.Add(Me.gbRelationTo)
        Me.tpRelation.Controls.Add(Me.tvRelationship)
        Me.tpRelation.Location = New System.Drawing.Point(4, 20)
        Me.tpRelation.Name = "tpRelation"
        Me.tpRelation.Size = New System.Drawing.Size(865, 462)
        Me.tpRelation.TabIndex = 3
        Me.tpRelation.Text = "关系"
        Me.tpRelation.UseVisualStyleBackColor = True
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.ForeColor = System.Drawing.Color.Red
        Me.Label90.Location = New System.Drawing.Point(303, 180)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(515, 240)
        Me.Label90.TabIndex = 2
        Me.Label90.Text = resources.GetString("Label90.Text")
        '
        'gbRelationTo
        '
        Me.gbRelationTo.Controls.Add(Me.gbRelation)
        Me.gbRelationTo.Controls.Add(Me.gbUnitInfo)
        Me.gbRelationTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbRelationTo.Location = New System.Drawing.Point(298, 3)
        Me.gbRelationTo.Name = "gbRelationTo"
        Me.gbRelationTo.Size = New System.Drawing.Size(208, 160)
        Me.gbRelationTo.TabIndex = 1
        Me.gbRelationTo.TabStop = False
        '
        'gbRelation
        '
        Me.gbRelation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRelation.Controls.Add(Me.Label89)
        Me.gbRelation.Controls.Add(Me.tbRelationValue)
        Me.gbRelation.Location = New System.Drawing.Point(7, 98)
        Me.gbRelation.Name = "gbRelation"
        Me.gbRelation.Size = New System.Drawing.Size(195, 54)
        Me.gbRelation.TabIndex = 2
        Me.gbRelation.TabStop = False
        Me.gbRelation.Text = "好感度"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(6, 23)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(71, 12)
        Me.Label89.TabIndex = 1
        Me.Label89.Text = "好感度数值:"
        '
        'tbRelationValue
        '
        Me.tbRelationValue.Location = New System.Drawing.Point(101, 20)
        Me.tbRelationValue.Name = "tbRelationValue"
        Me.tbRelationValue.Size = New System.Drawing.Size(81, 21)
        Me.tbRelationValue.TabIndex = 0
        '
        'gbUnitInfo
        '
        Me.gbUnitInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbUnitInfo.Controls.Add(Me.btnReplaceUnit)
        Me.gbUnitInfo.Controls.Add(Me.tbRelationName)
        Me.gbUnitInfo.Controls.Add(Me.Label88)
        Me.gbUnitInfo.Controls.Add(Me.Label87)
        Me.gbUnitInfo.Controls.Add(Me.tbRelationUUID)
        Me.gbUnitInfo.Location = New System.Drawing.Point(7, 11)
        Me.gbUnitInfo.Name = "gbUnitInfo"
        Me.gbUnitInfo.Size = New System.Drawing.Size(195, 81)
        Me.gbUnitInfo.TabIndex = 1
        Me.gbUnitInfo.TabStop = False
        Me.gbUnitInfo.Text = "目标对应信息"
        '
        'btnReplaceUnit
        '
        Me.btnReplaceUnit.Location = New System.Drawing.Point(128, 19)
        Me.btnReplaceUnit.Name = "btnReplaceUnit"
        Me.btnReplaceUnit.Size = New System.Drawing.Size(54, 49)
        Me.btnReplaceUnit.TabIndex = 5
        Me.btnReplaceUnit.Text = "替换"
        Me.btnReplaceUnit.UseVisualStyleBackColor = True
        '
        'tbRelationName
        '
        Me.tbRelationName.Location = New System.Drawing.Point(41, 47)
        Me.tbRelationName.Name = "tbRelationName"
        Me.tbRelationName.ReadOnly = True
        Me.tbRelationName.Size = New System.Drawing.Size(81, 21)
        Me.tbRelationName.TabIndex = 4
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(6, 50)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(29, 12)
        Me.Label88.TabIndex = 3
        Me.Label88.Text = "姓名"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(6, 23)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(29, 12)
        Me.Label87.TabIndex = 2
        Me.Label87.Text = "UUID"
        '
        'tbRelationUUID
        '
        Me.tbRelationUUID.Location = New System.Drawing.Point(41, 19)
        Me.tbRelationUUID.Name = "tbRelationUUID"
        Me.tbRelationUUID.ReadOnly = True
        Me.tbRelationUUID.Size = New System.Drawing.Size(81, 21)
        Me.tbRelationUUID.TabIndex = 1
        '
        'tvRelationship
        '
        Me.tvRelationship.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvRelationship.HideSelection = False
        Me.tvRelationship.Location = New System.Drawing.Point(3, 3)
        Me.tvRelationship.Name = "tvRelationship"
        Me.tvRelationship.PathSeparator = "."
        Me.tvRelationship.Size = New System.Drawing.Size(289, 456)
        Me.tvRelationship.TabIndex = 0
        '
        'tpSkills
        '
        Me.tpSkills.Controls.Add(Me.Label63)
        Me.tpSkills.Location = New System.Drawing.Point(4, 20)
        Me.tpSkills.Name = "tpSkills"
        Me.tpSkills.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSkills.Size = New System.Drawing.Size(865, 462)
        Me.tpSkills.TabIndex = 1
        Me.tpSkills.Text = "技能"
        Me.tpSkills.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("微软雅黑", 42.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label63.Location = New System.Drawing.Point(303, 144)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(256, 150)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "WIP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "敬请期待"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpAppearance
        '
        Me.tpAppearance.Controls.Add(Me.gbBattleAppearance)
        Me.tpAppearance.Controls.Add(Me.gbUnitAppearance)
        Me.tpAppearance.Location = New System.Drawing.Point(4, 20)
        Me.tpAppearance.Name = "tpAppearance"
        Me.tpAppearance.Size = New System.Drawing.Size(865, 462)
        Me.tpAppearance.TabIndex = 4
        Me.tpAppearance.Text = "形象"
        Me.tpAppearance.UseVisualStyleBackColor = True
        '
        'gbBattleAppearance
        '
        Me.gbBattleAppearance.Controls.Add(Me.cbBattleAppearanceGender)
        Me.gbBattleAppearance.Controls.Add(Me.Label86)
        Me.gbBattleAppearance.Controls.Add(Me.w_t)
        Me.gbBattleAppearance.Controls.Add(Me.Label84)
        Me.gbBattleAppearance.Controls.Add(Me.w_e)
        Me.gbBattleAppearance.Controls.Add(Me.Label83)
        Me.gbBattleAppearance.Controls.Add(Me.w_w)
        Me.gbBattleAppearance.Controls.Add(Me.Label82)
        Me.gbBattleAppearance.Controls.Add(Me.w_r)
        Me.gbBattleAppearance.Controls.Add(Me.Label81)
        Me.gbBattleAppearance.Location = New System.Drawing.Point(530, 3)
        Me.gbBattleAppearance.Name = "gbBattleAppearance"
        Me.gbBattleAppearance.Size = New System.Drawing.Size(332, 458)
        Me.gbBattleAppearance.TabIndex = 1
        Me.gbBattleAppearance.TabStop = False
        Me.gbBattleAppearance.Text = "战斗形象"
        '
        'cbBattleAppearanceGender
        '
        Me.cbBattleAppearanceGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBattleAppearanceGender.FormattingEnabled = True
        Me.cbBattleAppearanceGender.Items.AddRange(New Object() {"男", "女"})
        Me.cbBattleAppearanceGender.Location = New System.Drawing.Point(14, 39)
        Me.cbBattleAppearanceGender.Name = "cbBattleAppearanceGender"
        Me.cbBattleAppearanceGender.Size = New System.Drawing.Size(58, 20)
        Me.cbBattleAppearanceGender.TabIndex = 24
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(12, 24)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(77, 12)
        Me.Label86.TabIndex = 23
        Me.Label86.Text = "战斗形象性别"
        '
        'w_t
        '
        Me.w_t.Location = New System.Drawing.Point(14, 212)
        Me.w_t.Name = "w_t"
        Me.w_t.Size = New System.Drawing.Size(58, 21)
        Me.w_t.TabIndex = 17
        Me.w_t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(29, 197)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(29, 12)
        Me.Label84.TabIndex = 16
        Me.Label84.Text = "后发"
        '
        'w_e
        '
        Me.w_e.Location = New System.Drawing.Point(14, 167)
        Me.w_e.Name = "w_e"
        Me.w_e.Size = New System.Drawing.Size(58, 21)
        Me.w_e.TabIndex = 15
        Me.w_e.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(29, 152)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(29, 12)
        Me.Label83.TabIndex = 14
        Me.Label83.Text = "后背"
        '
        'w_w
        '
        Me.w_w.Location = New System.Drawing.Point(14, 123)
        Me.w_w.Name = "w_w"
        Me.w_w.Size = New System.Drawing.Size(58, 21)
        Me.w_w.TabIndex = 13
        Me.w_w.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(29, 108)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(29, 12)
        Me.Label82.TabIndex = 12
        Me.Label82.Text = "衣服"
        '
        'w_r
        '
        Me.w_r.Location = New System.Drawing.Point(14, 79)
        Me.w_r.Name = "w_r"
        Me.w_r.Size = New System.Drawing.Size(58, 21)
        Me.w_r.TabIndex = 11
        Me.w_r.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(29, 64)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(29, 12)
        Me.Label81.TabIndex = 10
        Me.Label81.Text = "帽子"
        '
        'gbUnitAppearance
        '
        Me.gbUnitAppearance.Controls.Add(Me.cbBaseAppearanceGender)
        Me.gbUnitAppearance.Controls.Add(Me.Label85)
        Me.gbUnitAppearance.Controls.Add(Me.e_d)
        Me.gbUnitAppearance.Controls.Add(Me.Label80)
        Me.gbUnitAppearance.Controls.Add(Me.e_p)
        Me.gbUnitAppearance.Controls.Add(Me.Label79)
        Me.gbUnitAppearance.Controls.Add(Me.e_a)
        Me.gbUnitAppearance.Controls.Add(Me.Label78)
        Me.gbUnitAppearance.Controls.Add(Me.e_t)
        Me.gbUnitAppearance.Controls.Add(Me.Label77)
        Me.gbUnitAppearance.Controls.Add(Me.e_i)
        Me.gbUnitAppearance.Controls.Add(Me.Label76)
        Me.gbUnitAppearance.Controls.Add(Me.e_o)
        Me.gbUnitAppearance.Controls.Add(Me.Label75)
        Me.gbUnitAppearance.Controls.Add(Me.e_y)
        Me.gbUnitAppearance.Controls.Add(Me.Label74)
        Me.gbUnitAppearance.Controls.Add(Me.e_u)
        Me.gbUnitAppearance.Controls.Add(Me.Label73)
        Me.gbUnitAppearance.Controls.Add(Me.e_e)
        Me.gbUnitAppearance.Controls.Add(Me.Label72)
        Me.gbUnitAppearance.Controls.Add(Me.e_r)
        Me.gbUnitAppearance.Controls.Add(Me.Label66)
        Me.gbUnitAppearance.Controls.Add(Me.e_w)
        Me.gbUnitAppearance.Controls.Add(Me.Label65)
        Me.gbUnitAppearance.Location = New System.Drawing.Point(3, 3)
        Me.gbUnitAppearance.Name = "gbUnitAppearance"
        Me.gbUnitAppearance.Size = New System.Drawing.Size(521, 456)
        Me.gbUnitAppearance.TabIndex = 0
        Me.gbUnitAppearance.TabStop = False
        Me.gbUnitAppearance.Text = "外形"
        '
        'cbBaseAppearanceGender
        '
        Me.cbBaseAppearanceGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBaseAppearanceGender.FormattingEnabled = True
        Me.cbBaseAppearanceGender.Items.AddRange(New Object() {"男", "女"})
        Me.cbBaseAppearanceGender.Location = New System.Drawing.Point(8, 40)
        Me.cbBaseAppearanceGender.Name = "cbBaseAppearanceGender"
        Me.cbBaseAppearanceGender.Size = New System.Drawing.Size(59, 20)
        Me.cbBaseAppearanceGender.TabIndex = 23
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(6, 24)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(53, 12)
        Me.Label85.TabIndex = 22
        Me.Label85.Text = "外形性别"
        '
        'e_d
        '
        Me.e_d.Location = New System.Drawing.Point(315, 364)
        Me.e_d.Name = "e_d"
        Me.e_d.Size = New System.Drawing.Size(58, 21)
        Me.e_d.TabIndex = 21
        Me.e_d.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(330, 349)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(29, 12)
        Me.Label80.TabIndex = 20
        Me.Label80.Text = "脸饰"
        '
        'e_p
        '
        Me.e_p.Location = New System.Drawing.Point(139, 364)
        Me.e_p.Name = "e_p"
        Me.e_p.Size = New System.Drawing.Size(58, 21)
        Me.e_p.TabIndex = 19
        Me.e_p.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(154, 349)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(29, 12)
        Me.Label79.TabIndex = 18
        Me.Label79.Text = "衣服"
        '
        'e_a
        '
        Me.e_a.Location = New System.Drawing.Point(382, 289)
        Me.e_a.Name = "e_a"
        Me.e_a.Size = New System.Drawing.Size(58, 21)
        Me.e_a.TabIndex = 17
        Me.e_a.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(397, 274)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(29, 12)
        Me.Label78.TabIndex = 16
        Me.Label78.Text = "后背"
        '
        'e_t
        '
        Me.e_t.Location = New System.Drawing.Point(71, 289)
        Me.e_t.Name = "e_t"
        Me.e_t.Size = New System.Drawing.Size(58, 21)
        Me.e_t.TabIndex = 15
        Me.e_t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(86, 274)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(29, 12)
        Me.Label77.TabIndex = 14
        Me.Label77.Text = "脸型"
        '
        'e_i
        '
        Me.e_i.Location = New System.Drawing.Point(438, 199)
        Me.e_i.Name = "e_i"
        Me.e_i.Size = New System.Drawing.Size(58, 21)
        Me.e_i.TabIndex = 13
        Me.e_i.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(453, 184)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(29, 12)
        Me.Label76.TabIndex = 12
        Me.Label76.Text = "鼻子"
        '
        'e_o
        '
        Me.e_o.Location = New System.Drawing.Point(36, 199)
        Me.e_o.Name = "e_o"
        Me.e_o.Size = New System.Drawing.Size(58, 21)
        Me.e_o.TabIndex = 11
        Me.e_o.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(51, 184)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(29, 12)
        Me.Label75.TabIndex = 10
        Me.Label75.Text = "嘴巴"
        '
        'e_y
        '
        Me.e_y.Location = New System.Drawing.Point(382, 134)
        Me.e_y.Name = "e_y"
        Me.e_y.Size = New System.Drawing.Size(58, 21)
        Me.e_y.TabIndex = 9
        Me.e_y.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(397, 119)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(29, 12)
        Me.Label74.TabIndex = 8
        Me.Label74.Text = "眉毛"
        '
        'e_u
        '
        Me.e_u.Location = New System.Drawing.Point(71, 134)
        Me.e_u.Name = "e_u"
        Me.e_u.Size = New System.Drawing.Size(58, 21)
        Me.e_u.TabIndex = 7
        Me.e_u.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(86, 119)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(29, 12)
        Me.Label73.TabIndex = 6
        Me.Label73.Text = "眼睛"
        '
        'e_e
        '
        Me.e_e.Location = New System.Drawing.Point(315, 79)
        Me.e_e.Name = "e_e"
        Me.e_e.Size = New System.Drawing.Size(58, 21)
        Me.e_e.TabIndex = 5
        Me.e_e.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(330, 64)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(29, 12)
        Me.Label72.TabIndex = 4
        Me.Label72.Text = "后发"
        '
        'e_r
        '
        Me.e_r.Location = New System.Drawing.Point(139, 79)
        Me.e_r.Name = "e_r"
        Me.e_r.Size = New System.Drawing.Size(58, 21)
        Me.e_r.TabIndex = 3
        Me.e_r.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(154, 64)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(29, 12)
        Me.Label66.TabIndex = 2
        Me.Label66.Text = "前发"
        '
        'e_w
        '
        Me.e_w.Location = New System.Drawing.Point(228, 39)
        Me.e_w.Name = "e_w"
        Me.e_w.Size = New System.Drawing.Size(58, 21)
        Me.e_w.TabIndex = 1
        Me.e_w.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(243, 24)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(29, 12)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "帽子"
        '
        'cmsEditRelationShip
        '
        Me.cmsEditRelationShip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddRelation, Me.tsmiSep1, Me.tsmiRemoveRelation})
        Me.cmsEditRelationShip.Name = "cmsEditRelationShip"
        Me.cmsEditRelationShip.Size = New System.Drawing.Size(101, 54)
        '
        'tsmiAddRelation
        '
        Me.tsmiAddRelation.Name = "tsmiAddRelation"
        Me.tsmiAddRelation.Size = New System.Drawing.Size(100, 22)
        Me.tsmiAddRelation.Text = "添加"
        '
        'tsmiSep1
        '
        Me.tsmiSep1.Name = "tsmiSep1"
        Me.tsmiSep1.Size = New System.Drawing.Size(97, 6)
        '
        'tsmiRemoveRelation
        '
        Me.tsmiRemoveRelation.Name = "tsmiRemoveRelation"
        Me.tsmiRemoveRelation.Size = New System.Drawing.Size(100, 22)
        Me.tsmiRemoveRelation.Text = "移除"
        '
        'btnApplyAllModify
        '
        Me.btnApplyAllModify.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApplyAllModify.Location = New System.Drawing.Point(741, 487)
        Me.btnApplyAllModify.Name = "btnApplyAllModify"
        Me.btnApplyAllModify.Size = New System.Drawing.Size(130, 28)
        Me.btnApplyAllModify.TabIndex = 14
        Me.btnApplyAllModify.Text = "应用所有修改"
        Me.btnApplyAllModify.UseVisualStyleBackColor = True
        '
        'cbSearchItem
        '
        Me.cbSearchItem.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbSearchItem.FormattingEnabled = True
        Me.cbSearchItem.ItemHeight = 23
        Me.cbSearchItem.Location = New System.Drawing.Point(355, 330)
        Me.cbSearchItem.Name = "cbSearchItem"
        Me.cbSearchItem.Size = New System.Drawing.Size(166, 29)
        Me.cbSearchItem.TabIndex = 4
        '
        'UnitProperties
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btnApplyAllModify)
        Me.Controls.Add(Me.tcMain)
        Me.Name = "UnitProperties"
        Me.Size = New System.Drawing.Size(871, 514)
        Me.tcMain.ResumeLayout(False)
        Me.tpProperties.ResumeLayout(False)
        Me.gbExtra.ResumeLayout(False)
        Me.gbExtra.PerformLayout()
        Me.gbTeleport.ResumeLayout(False)
        Me.gbTeleport.PerformLayout()
        Me.gbExtendedAddLucks.ResumeLayout(False)
        Me.gbExtendedAddLucks.PerformLayout()
        Me.gbSetting.ResumeLayout(False)
        Me.gbSetting.PerformLayout()
        Me.gbBase.ResumeLayout(False)
        Me.gbBase.PerformLayout()
        Me.gbAddLuck.ResumeLayout(False)
        Me.gbAddLuck.PerformLayout()
        Me.gbLucks.ResumeLayout(False)
        Me.tpItems.ResumeLayout(False)
        Me.tpItems.PerformLayout()
        Me.gbSkillBook.ResumeLayout(False)
        Me.tcItemCata.ResumeLayout(False)
        Me.tpPill.ResumeLayout(False)
        Me.tpBook.ResumeLayout(False)
        Me.tpEquipment.ResumeLayout(False)
        Me.tpMaterial.ResumeLayout(False)
        Me.tpTrail.ResumeLayout(False)
        Me.tpOther.ResumeLayout(False)
        Me.gbInventory.ResumeLayout(False)
        Me.gbInventory.PerformLayout()
        Me.gbStorage.ResumeLayout(False)
        Me.gbStorage.PerformLayout()
        Me.tpRelation.ResumeLayout(False)
        Me.tpRelation.PerformLayout()
        Me.gbRelationTo.ResumeLayout(False)
        Me.gbRelation.ResumeLayout(False)
        Me.gbRelation.PerformLayout()
        Me.gbUnitInfo.ResumeLayout(False)
        Me.gbUnitInfo.PerformLayout()
        Me.tpSkills.ResumeLayout(False)
        Me.tpSkills.PerformLayout()
        Me.tpAppearance.ResumeLayout(False)
        Me.gbBattleAppearance.ResumeLayout(False)
        Me.gbBattleAppearance.PerformLayout()
        Me.gbUnitAppearance.ResumeLayout(False)
        Me.gbUnitAppearance.PerformLayout()
        Me.cmsEditRelationShip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
