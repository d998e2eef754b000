<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SkillInfo
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.gbSkillInfo = New System.Windows.Forms.GroupBox()
        Me.cbFullExp = New System.Windows.Forms.CheckBox()
        Me.btnAcceptModify = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbExpProper11 = New System.Windows.Forms.TextBox()
        Me.cbProper_11 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbExpProper10 = New System.Windows.Forms.TextBox()
        Me.cbProper_10 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tbExpProper9 = New System.Windows.Forms.TextBox()
        Me.cbProper_9 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tbExpProper8 = New System.Windows.Forms.TextBox()
        Me.cbProper_8 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tbExpProper7 = New System.Windows.Forms.TextBox()
        Me.cbProper_7 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbExpProper6 = New System.Windows.Forms.TextBox()
        Me.cbProper_6 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbExpProper5 = New System.Windows.Forms.TextBox()
        Me.cbProper_5 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbExpProper4 = New System.Windows.Forms.TextBox()
        Me.cbProper_4 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbExpProper3 = New System.Windows.Forms.TextBox()
        Me.cbProper_3 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbExpProper2 = New System.Windows.Forms.TextBox()
        Me.cbProper_2 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbExpProper1 = New System.Windows.Forms.TextBox()
        Me.cbProper_1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbSkillLevel = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbSkillName = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbSkillType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbPefectProper = New System.Windows.Forms.CheckBox()
        Me.gbSkillInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbSkillInfo
        '
        Me.gbSkillInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSkillInfo.Controls.Add(Me.cbPefectProper)
        Me.gbSkillInfo.Controls.Add(Me.cbFullExp)
        Me.gbSkillInfo.Controls.Add(Me.btnAcceptModify)
        Me.gbSkillInfo.Controls.Add(Me.Label18)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper11)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_11)
        Me.gbSkillInfo.Controls.Add(Me.Label19)
        Me.gbSkillInfo.Controls.Add(Me.Label20)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper10)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_10)
        Me.gbSkillInfo.Controls.Add(Me.Label21)
        Me.gbSkillInfo.Controls.Add(Me.Label22)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper9)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_9)
        Me.gbSkillInfo.Controls.Add(Me.Label23)
        Me.gbSkillInfo.Controls.Add(Me.Label24)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper8)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_8)
        Me.gbSkillInfo.Controls.Add(Me.Label25)
        Me.gbSkillInfo.Controls.Add(Me.Label26)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper7)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_7)
        Me.gbSkillInfo.Controls.Add(Me.Label27)
        Me.gbSkillInfo.Controls.Add(Me.Label14)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper6)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_6)
        Me.gbSkillInfo.Controls.Add(Me.Label15)
        Me.gbSkillInfo.Controls.Add(Me.Label12)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper5)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_5)
        Me.gbSkillInfo.Controls.Add(Me.Label13)
        Me.gbSkillInfo.Controls.Add(Me.Label10)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper4)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_4)
        Me.gbSkillInfo.Controls.Add(Me.Label11)
        Me.gbSkillInfo.Controls.Add(Me.Label8)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper3)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_3)
        Me.gbSkillInfo.Controls.Add(Me.Label9)
        Me.gbSkillInfo.Controls.Add(Me.Label6)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper2)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_2)
        Me.gbSkillInfo.Controls.Add(Me.Label7)
        Me.gbSkillInfo.Controls.Add(Me.Label5)
        Me.gbSkillInfo.Controls.Add(Me.tbExpProper1)
        Me.gbSkillInfo.Controls.Add(Me.cbProper_1)
        Me.gbSkillInfo.Controls.Add(Me.Label4)
        Me.gbSkillInfo.Controls.Add(Me.cbSkillLevel)
        Me.gbSkillInfo.Controls.Add(Me.Label3)
        Me.gbSkillInfo.Controls.Add(Me.cbSkillName)
        Me.gbSkillInfo.Controls.Add(Me.Label2)
        Me.gbSkillInfo.Controls.Add(Me.cbSkillType)
        Me.gbSkillInfo.Controls.Add(Me.Label1)
        Me.gbSkillInfo.Location = New System.Drawing.Point(3, 3)
        Me.gbSkillInfo.Name = "gbSkillInfo"
        Me.gbSkillInfo.Size = New System.Drawing.Size(540, 202)
        Me.gbSkillInfo.TabIndex = 0
        Me.gbSkillInfo.TabStop = False
        Me.gbSkillInfo.Text = "功法信息"
        '
        'cbFullExp
        '
        Me.cbFullExp.AutoSize = True
        Me.cbFullExp.ForeColor = System.Drawing.Color.OrangeRed
        Me.cbFullExp.Location = New System.Drawing.Point(291, 176)
        Me.cbFullExp.Name = "cbFullExp"
        Me.cbFullExp.Size = New System.Drawing.Size(84, 16)
        Me.cbFullExp.TabIndex = 51
        Me.cbFullExp.Text = "激活全词条"
        Me.cbFullExp.UseVisualStyleBackColor = True
        '
        'btnAcceptModify
        '
        Me.btnAcceptModify.Location = New System.Drawing.Point(460, 173)
        Me.btnAcceptModify.Name = "btnAcceptModify"
        Me.btnAcceptModify.Size = New System.Drawing.Size(75, 23)
        Me.btnAcceptModify.TabIndex = 50
        Me.btnAcceptModify.Text = "应用"
        Me.btnAcceptModify.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(192, 175)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 12)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = "参悟"
        '
        'tbExpProper11
        '
        Me.tbExpProper11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper11.Location = New System.Drawing.Point(224, 171)
        Me.tbExpProper11.Name = "tbExpProper11"
        Me.tbExpProper11.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper11.TabIndex = 48
        Me.tbExpProper11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_11
        '
        Me.cbProper_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_11.FormattingEnabled = True
        Me.cbProper_11.Location = New System.Drawing.Point(55, 172)
        Me.cbProper_11.Name = "cbProper_11"
        Me.cbProper_11.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_11.TabIndex = 47
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 175)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 12)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "词条11:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(473, 149)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 12)
        Me.Label20.TabIndex = 45
        Me.Label20.Text = "参悟"
        '
        'tbExpProper10
        '
        Me.tbExpProper10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper10.Location = New System.Drawing.Point(505, 145)
        Me.tbExpProper10.Name = "tbExpProper10"
        Me.tbExpProper10.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper10.TabIndex = 44
        Me.tbExpProper10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_10
        '
        Me.cbProper_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_10.FormattingEnabled = True
        Me.cbProper_10.Location = New System.Drawing.Point(336, 146)
        Me.cbProper_10.Name = "cbProper_10"
        Me.cbProper_10.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_10.TabIndex = 43
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(289, 149)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 12)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "词条10:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(192, 149)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 12)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "参悟"
        '
        'tbExpProper9
        '
        Me.tbExpProper9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper9.Location = New System.Drawing.Point(224, 145)
        Me.tbExpProper9.Name = "tbExpProper9"
        Me.tbExpProper9.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper9.TabIndex = 40
        Me.tbExpProper9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_9
        '
        Me.cbProper_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_9.FormattingEnabled = True
        Me.cbProper_9.Location = New System.Drawing.Point(55, 146)
        Me.cbProper_9.Name = "cbProper_9"
        Me.cbProper_9.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_9.TabIndex = 39
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 149)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(41, 12)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "词条9:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(473, 123)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(29, 12)
        Me.Label24.TabIndex = 37
        Me.Label24.Text = "参悟"
        '
        'tbExpProper8
        '
        Me.tbExpProper8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper8.Location = New System.Drawing.Point(505, 119)
        Me.tbExpProper8.Name = "tbExpProper8"
        Me.tbExpProper8.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper8.TabIndex = 36
        Me.tbExpProper8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_8
        '
        Me.cbProper_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_8.FormattingEnabled = True
        Me.cbProper_8.Location = New System.Drawing.Point(336, 120)
        Me.cbProper_8.Name = "cbProper_8"
        Me.cbProper_8.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_8.TabIndex = 35
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(289, 123)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 12)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "词条8:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(192, 123)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 12)
        Me.Label26.TabIndex = 33
        Me.Label26.Text = "参悟"
        '
        'tbExpProper7
        '
        Me.tbExpProper7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper7.Location = New System.Drawing.Point(224, 119)
        Me.tbExpProper7.Name = "tbExpProper7"
        Me.tbExpProper7.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper7.TabIndex = 32
        Me.tbExpProper7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_7
        '
        Me.cbProper_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_7.FormattingEnabled = True
        Me.cbProper_7.Location = New System.Drawing.Point(55, 120)
        Me.cbProper_7.Name = "cbProper_7"
        Me.cbProper_7.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_7.TabIndex = 31
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 123)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 12)
        Me.Label27.TabIndex = 30
        Me.Label27.Text = "词条7:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(473, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 12)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "参悟"
        '
        'tbExpProper6
        '
        Me.tbExpProper6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper6.Location = New System.Drawing.Point(505, 94)
        Me.tbExpProper6.Name = "tbExpProper6"
        Me.tbExpProper6.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper6.TabIndex = 28
        Me.tbExpProper6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_6
        '
        Me.cbProper_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_6.FormattingEnabled = True
        Me.cbProper_6.Location = New System.Drawing.Point(336, 95)
        Me.cbProper_6.Name = "cbProper_6"
        Me.cbProper_6.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_6.TabIndex = 27
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(289, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "词条6:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(192, 98)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 12)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "参悟"
        '
        'tbExpProper5
        '
        Me.tbExpProper5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper5.Location = New System.Drawing.Point(224, 94)
        Me.tbExpProper5.Name = "tbExpProper5"
        Me.tbExpProper5.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper5.TabIndex = 24
        Me.tbExpProper5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_5
        '
        Me.cbProper_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_5.FormattingEnabled = True
        Me.cbProper_5.Location = New System.Drawing.Point(55, 95)
        Me.cbProper_5.Name = "cbProper_5"
        Me.cbProper_5.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_5.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 98)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "词条5:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(473, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "参悟"
        '
        'tbExpProper4
        '
        Me.tbExpProper4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper4.Location = New System.Drawing.Point(505, 68)
        Me.tbExpProper4.Name = "tbExpProper4"
        Me.tbExpProper4.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper4.TabIndex = 20
        Me.tbExpProper4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_4
        '
        Me.cbProper_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_4.FormattingEnabled = True
        Me.cbProper_4.Location = New System.Drawing.Point(336, 69)
        Me.cbProper_4.Name = "cbProper_4"
        Me.cbProper_4.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_4.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(289, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 12)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "词条4:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(192, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "参悟"
        '
        'tbExpProper3
        '
        Me.tbExpProper3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper3.Location = New System.Drawing.Point(224, 68)
        Me.tbExpProper3.Name = "tbExpProper3"
        Me.tbExpProper3.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper3.TabIndex = 16
        Me.tbExpProper3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_3
        '
        Me.cbProper_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_3.FormattingEnabled = True
        Me.cbProper_3.Location = New System.Drawing.Point(55, 69)
        Me.cbProper_3.Name = "cbProper_3"
        Me.cbProper_3.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_3.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "词条3:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(473, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "参悟"
        '
        'tbExpProper2
        '
        Me.tbExpProper2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper2.Location = New System.Drawing.Point(505, 42)
        Me.tbExpProper2.Name = "tbExpProper2"
        Me.tbExpProper2.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper2.TabIndex = 12
        Me.tbExpProper2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_2
        '
        Me.cbProper_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_2.FormattingEnabled = True
        Me.cbProper_2.Location = New System.Drawing.Point(336, 43)
        Me.cbProper_2.Name = "cbProper_2"
        Me.cbProper_2.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_2.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(289, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "词条2:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(192, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "参悟"
        '
        'tbExpProper1
        '
        Me.tbExpProper1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tbExpProper1.Location = New System.Drawing.Point(224, 42)
        Me.tbExpProper1.Name = "tbExpProper1"
        Me.tbExpProper1.Size = New System.Drawing.Size(30, 21)
        Me.tbExpProper1.TabIndex = 8
        Me.tbExpProper1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbProper_1
        '
        Me.cbProper_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProper_1.FormattingEnabled = True
        Me.cbProper_1.Location = New System.Drawing.Point(55, 43)
        Me.cbProper_1.Name = "cbProper_1"
        Me.cbProper_1.Size = New System.Drawing.Size(132, 20)
        Me.cbProper_1.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "词条1:"
        '
        'cbSkillLevel
        '
        Me.cbSkillLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSkillLevel.FormattingEnabled = True
        Me.cbSkillLevel.Location = New System.Drawing.Point(458, 17)
        Me.cbSkillLevel.Name = "cbSkillLevel"
        Me.cbSkillLevel.Size = New System.Drawing.Size(77, 20)
        Me.cbSkillLevel.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(417, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "境界:"
        '
        'cbSkillName
        '
        Me.cbSkillName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSkillName.FormattingEnabled = True
        Me.cbSkillName.Location = New System.Drawing.Point(278, 17)
        Me.cbSkillName.Name = "cbSkillName"
        Me.cbSkillName.Size = New System.Drawing.Size(133, 20)
        Me.cbSkillName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(181, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "功法名称(类型):"
        '
        'cbSkillType
        '
        Me.cbSkillType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSkillType.FormattingEnabled = True
        Me.cbSkillType.Location = New System.Drawing.Point(73, 17)
        Me.cbSkillType.Name = "cbSkillType"
        Me.cbSkillType.Size = New System.Drawing.Size(102, 20)
        Me.cbSkillType.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "功法类型:"
        '
        'cbPefectProper
        '
        Me.cbPefectProper.AutoSize = True
        Me.cbPefectProper.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cbPefectProper.Location = New System.Drawing.Point(376, 176)
        Me.cbPefectProper.Name = "cbPefectProper"
        Me.cbPefectProper.Size = New System.Drawing.Size(72, 16)
        Me.cbPefectProper.TabIndex = 52
        Me.cbPefectProper.Text = "完美参悟"
        Me.cbPefectProper.UseVisualStyleBackColor = True
        '
        'SkillInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbSkillInfo)
        Me.Name = "SkillInfo"
        Me.Size = New System.Drawing.Size(546, 208)
        Me.gbSkillInfo.ResumeLayout(False)
        Me.gbSkillInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbSkillInfo As GroupBox
    Friend WithEvents cbSkillLevel As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cbSkillName As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cbSkillType As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents tbExpProper5 As TextBox
    Friend WithEvents cbProper_5 As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents tbExpProper4 As TextBox
    Friend WithEvents cbProper_4 As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents tbExpProper3 As TextBox
    Friend WithEvents cbProper_3 As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents tbExpProper2 As TextBox
    Friend WithEvents cbProper_2 As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents tbExpProper1 As TextBox
    Friend WithEvents cbProper_1 As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents tbExpProper11 As TextBox
    Friend WithEvents cbProper_11 As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents tbExpProper10 As TextBox
    Friend WithEvents cbProper_10 As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents tbExpProper9 As TextBox
    Friend WithEvents cbProper_9 As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents tbExpProper8 As TextBox
    Friend WithEvents cbProper_8 As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents tbExpProper7 As TextBox
    Friend WithEvents cbProper_7 As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents tbExpProper6 As TextBox
    Friend WithEvents cbProper_6 As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents btnAcceptModify As Button
    Friend WithEvents cbFullExp As CheckBox
    Friend WithEvents cbPefectProper As CheckBox
End Class
