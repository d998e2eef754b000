Imports System.Windows.Forms
''' <summary>
''' Panel state runs in one direction: SetSkill loads a record into the controls, and EnsureModify
''' rebuilds ModifiedSkillData from them. The record layout is three header numbers, skill type
''' (1-based), skill ID, realm level (1-based), the affix IDs, a -1 separator, then one insight
''' value per affix in the same order.
''' </summary>
Public Class SkillInfo
    Private Property SkillData As List(Of Integer) = New List(Of Integer)
    Private Property SkillUUID As String
    Private Property GInfo As GSE.Libs.SysInfo
    ''' <summary>
    ''' True only while the Load handler runs. It stops the type and name handlers from rebuilding
    ''' lists and stops the change handlers from calling EnsureModify before the panel is ready.
    ''' </summary>
    Private _IsInit As Boolean = False
    ''' <summary>
    ''' Set while the skill-name or affix lists are being rebuilt. The change handlers ignore
    ''' selection changes made during that time, and the display code waits on this flag before it
    ''' selects items.
    ''' </summary>
    Private _ProperLoading As Boolean = False
    Private _IsLoading As Boolean = False
    Private _IfCreateBook As Boolean = False

    ''' <summary>
    ''' Stays empty until EnsureModify first runs. After that it is cleared and refilled in place,
    ''' so GetEditSkillInfo always hands out this same list instance.
    ''' </summary>
    Private Property ModifiedSkillData As List(Of Integer) = New List(Of Integer)
    Public ReadOnly Property IfChanged As Boolean
    Public ReadOnly Property IfSaved As Boolean
    Public ReadOnly Property IfFullExp As Boolean
    Public Property AccModiButtonVisible As Boolean
        Set(value As Boolean)
            Me.btnAcceptModify.Visible = value
        End Set
        Get
            Return Me.btnAcceptModify.Visible
        End Get
    End Property


    ''' <summary>
    ''' Me.New() must come first so that the designer controls exist before SetSkill fills them.
    ''' </summary>
    Public Sub New(_Ginfo As SysInfo, Optional ifCreateBook As Boolean = False, Optional SkillDetail As List(Of Integer) = Nothing, Optional UUID As String = Nothing)
        Me.New()
        SetSkill(_Ginfo, ifCreateBook, SkillDetail, UUID)
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub

    '编辑功法面板
    Public Sub SetSkill(_GInfo As SysInfo, Optional CreateBook As Boolean = False, Optional SkillDetail As List(Of Integer) = Nothing, Optional UUID As String = Nothing)
        '修正修改状态信息参数
        Me._IfChanged = False
        Me._IfSaved = False
        Me._IfFullExp = False

        Me._IfCreateBook = CreateBook
        Me.btnAcceptModify.Visible = CreateBook

        ' ClearContents ends by setting _IsLoading back to False, so the flag is raised again
        ' below to cover the data-loading steps.
        ClearContents()

        Me._IsLoading = True

        Me.SkillData = SkillDetail
        Me.SkillUUID = UUID
        Me.GInfo = _GInfo

        If SkillDetail IsNot Nothing AndAlso SkillDetail.Count > 0 Then
            InitSkillDataDisplay()
        Else
            Me.SkillData = New List(Of Integer)
            ' With no record to edit, or an empty one, only the three header numbers exist. EnsureModify reads
            ' those positions when it is not creating a book, so they must be present.
            Me.SkillData.AddRange({2, 0, 0})    '初始化为一个伪功法，用于生成新功法
        End If
        Me.gbSkillInfo.Enabled = True
        Me._IsLoading = False
    End Sub

    ''' <summary>
    ''' Raised only by the apply button, always with True. Ordinary edits update ModifiedSkillData
    ''' without raising it.
    ''' </summary>
    Public Event OnSkillModified(Btn As Boolean)

    'Update ver 1.0.2
    Public Function IsLoading() As Boolean
        Return Me._IsLoading
    End Function

    '清空控件的内容（列表控件和文本控件的值）
    Private Sub ClearProperAndExp()
        ' Looks only at direct children of the group box and compares exact types, so subclassed
        ' or nested controls are left alone.
        For Each ctrl As Control In gbSkillInfo.Controls
            If ctrl.GetType = GetType(ComboBox) Then
                TryCast(ctrl, ComboBox).Items.Clear()
            End If

            If ctrl.GetType = GetType(Windows.Forms.TextBox) Then
                ctrl.Text = Nothing
            End If
        Next
    End Sub

    '初始化列表，加载内容
    Private Sub InitList()

        Me.cbSkillType.Items.Clear()
        Me.cbSkillType.Items.AddRange(DataOperator.GetSkillTypeNames)

        Me.cbSkillLevel.Items.Clear()
        Me.cbSkillLevel.Items.AddRange(DataOperator.GetSkillGradeList)
    End Sub

    '重置功法面板
    Public Sub ClearContents()
        Me._IsLoading = True
        ClearProperAndExp()
        InitList()
        Me.cbFullExp.Checked = False
        ' The title is reset here. InitSkillDataDisplay replaces it with the UUID form when a UUID
        ' is given.
        Me.gbSkillInfo.Text = "技能信息"
        Me.gbSkillInfo.Enabled = False
        Me._IsLoading = False
    End Sub


    Private Sub InitSkillDataDisplay()
        If Me.SkillData Is Nothing Then Exit Sub
        If Me.SkillData.Count <= 0 Then Exit Sub
        Me.gbSkillInfo.Enabled = False
        If Me.SkillUUID <> Nothing Then
            Me.btnAcceptModify.Visible = True
            Me.gbSkillInfo.Text = String.Format("技能【{0}】信息", Me.SkillUUID)
        Else
            Me.btnAcceptModify.Visible = False
            Me.gbSkillInfo.Text = "技能信息"
        End If
        ' Type and level are stored 1-based and mapped to combo indexes by subtracting one. The
        ' skill ID is a lookup key and is translated through the category list instead.
        Dim skilltype As Integer = Me.SkillData(3)
        Dim skillname As Integer = Me.SkillData(4)
        Dim skilllevel As Integer = Me.SkillData(5)

        ' Selecting the type fills the name list, and selecting the name fills all affix lists.
        ' CheckProperExists and GetPropertyListIdx below depend on those selections already being
        ' made.
        InitSkillAndProperList(skilltype, skillname)
        Me.cbSkillLevel.SelectedIndex = skilllevel - 1

        '等待词条列表加载完毕
        Do Until Me._ProperLoading = False
            Application.DoEvents()
        Loop

        '初始化词条
        Dim skillrecordcount As Integer = (Me.SkillData.Count - 7) / 2
        For x As Integer = 6 To Me.SkillData.Count - 1
            If x >= 6 And x < 6 + skillrecordcount Then
                Dim absid As Integer = Me.SkillData(x)
                If Not CheckProperExists(Me.SkillData(x)) Then absid = 0    '如果不存在该id，那么强制转换为索引0的词条，即【无】

                ' Position x maps to cbProper_(x-5), so index 6 fills cbProper_1.
                Dim cbProper = CType(gbSkillInfo.Controls(String.Format("cbProper_{0}", x - 5)), ComboBox)
                cbProper.SelectedIndex = GetPropertyListIdx(absid)
            End If

            If x >= 7 + skillrecordcount And x < (7 + skillrecordcount * 2) Then
                ' Insight positions start after the separator. With 2 affixes, x = 9 gives 9-6-2 =
                ' 1, which is tbExpProper1.
                Dim tbExpProper = CType(gbSkillInfo.Controls(String.Format("tbExpProper{0}", x - 6 - skillrecordcount)), TextBox)
                tbExpProper.Text = Me.SkillData(x)
            End If
        Next

    End Sub

    Private Sub SkillInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me._IsInit = True
        Me._IsLoading = False
        ' The lists are filled by SetSkill; filling them again here would drop the record it showed.


        '以下为更新ver 1.0.2
        '注册所有的功法属性编辑控件，如果修改就刷新
        For Each cb As ComboBox In Me.GetAll(Me.gbSkillInfo, GetType(ComboBox))
            ' Any combo change outside the three loading phases rebuilds the record right away, so
            ' ModifiedSkillData tracks the panel live.
            AddHandler cb.SelectedIndexChanged, Sub()
                                                    If Not Me._IsInit AndAlso Not Me._IsLoading AndAlso Not Me._ProperLoading Then EnsureModify()
                                                End Sub
        Next

        '注册文本框修改时间，格式化颜色
        For Each tb As TextBox In Me.GetAll(Me.gbSkillInfo, GetType(System.Windows.Forms.TextBox))
            AddHandler tb.TextChanged, Sub()
                                           ' The text is recolored by insight tier whenever the
                                           ' text is numeric, even during loading. The record
                                           ' is rebuilt only outside the loading phases.
                                           If tb.Text <> String.Empty Then
                                               If IsNumeric(tb.Text) Then
                                                   tb.ForeColor = GetExpColor(tb.Text)
                                               End If
                                           End If
                                           If Not Me._IsInit AndAlso Not Me._IsLoading AndAlso Not Me._ProperLoading Then
                                               If tb.Text <> String.Empty Then
                                                   If IsNumeric(tb.Text) Then
                                                       EnsureModify()
                                                   End If
                                               End If
                                           End If

                                       End Sub
        Next

        Me._IsInit = False
    End Sub

    Public Function GetAll(control As Control, type As Type) As IEnumerable(Of Control)
        Dim controls = control.Controls.Cast(Of Control)()

        ' Recursively gathers descendants and direct children, then keeps only controls whose
        ' runtime type is exactly the given type. Subclasses of that type are not returned.
        Return controls.SelectMany(Function(ctrl) GetAll(ctrl, type)).Concat(controls).Where(Function(c) c.GetType() = type)
    End Function

    Private Sub cbSkillType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSkillType.SelectedIndexChanged
        If Me._IsInit Then Exit Sub
        If Me.cbSkillType.SelectedIndex < 0 Then Exit Sub
        Me._ProperLoading = True
        Me.cbSkillName.Items.Clear()
        ' The combo index is 0-based and categories are 1-based, hence the +1. The name list
        ' follows the order of the category's ID list, so a name index doubles as a position in
        ' that list.
        Me.cbSkillName.Items.AddRange(GetSkillNames(Me.cbSkillType.SelectedIndex + 1))
        Me._ProperLoading = False
    End Sub

    Private Function CheckProperExists(properid As Integer) As Boolean
        ' Checks the affix ID against the affix table of the skill that is currently selected, so
        ' both combos must already be set.
        Return GInfo.IDSkillProperInfo(GetSkillID(Me.cbSkillType.SelectedIndex + 1, Me.cbSkillName.SelectedIndex)).ContainsKey(properid)
    End Function

    Private Function GetSkillNames(cata As Integer) As String()
        Dim sklist As IList(Of String) = New List(Of String)
        For Each SkillID In GInfo.IDSkillCataInfo(cata)
            sklist.Add(GInfo.IDSkillNameInfo(SkillID))
        Next
        Return sklist.ToArray
    End Function

    Private Function GetPropertyIdxID(idx As Integer) As Integer
        ' Inverse of GetPropertyListIdx. List item 0 is 【无】, so combo index 3 maps to the third
        ' key, at array position 2.
        Return GInfo.IDSkillProperInfo(GetSkillID(Me.cbSkillType.SelectedIndex + 1, Me.cbSkillName.SelectedIndex)).Keys.ToArray()(idx - 1)
    End Function

    Private Function GetPropertyListIdx(id As Integer) As Integer
        ' Shifted by one to skip 【无】. An ID that is not found gives -1+1 = 0, which selects 【无】.
        Return Array.IndexOf(GInfo.IDSkillProperInfo(GetSkillID(Me.cbSkillType.SelectedIndex + 1, Me.cbSkillName.SelectedIndex)).Keys.ToArray, id) + 1
    End Function

    Private Function GetSkillProperNames(id As Integer) As String()
        ' Values are listed in the dictionary's own order. The two index helpers above rely on
        ' Keys being in that same order.
        Return GInfo.IDSkillProperInfo(id).Values.ToArray
    End Function

    Private Function GetSkillID(cata As Integer, idx As Integer) As Integer
        Return GInfo.IDSkillCataInfo(cata)(idx)
    End Function

    Private Function GetSkillIndex(cata As Integer, skillID As Integer) As Integer
        ' Returns -1 when the ID is not in the category, which leaves the name combo with no
        ' selection.
        Return GInfo.IDSkillCataInfo(cata).IndexOf(skillID)
    End Function

    Private Sub InitSkillAndProperList(skilltype As Integer, skillname As Integer)
        Me.cbSkillType.SelectedIndex = skilltype - 1
        ' Waits until the name list rebuild started by the type selection has cleared
        ' _ProperLoading before the name is selected.
        Do While Me._ProperLoading
            Application.DoEvents()
        Loop
        Me.cbSkillName.SelectedIndex = GetSkillIndex(skilltype, skillname)
    End Sub

    Private Function DropDownWidth(myCombo As System.Windows.Forms.ComboBox) As Integer
        Dim maxWidth As Integer = 0
        Dim temp As Integer = 0
        Dim label1 As New System.Windows.Forms.Label()
        ' Measures each item with a temporary label's preferred width and keeps the widest. An
        ' empty list gives 0.
        For Each obj As Object In myCombo.Items
            label1.Text = obj.ToString()
            temp = label1.PreferredWidth
            If temp > maxWidth Then
                maxWidth = temp
            End If
        Next
        label1.Dispose()
        Return maxWidth
    End Function

    Private Sub cbSkillName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSkillName.SelectedIndexChanged
        If Me._IsInit Then Exit Sub
        If Me.cbSkillName.SelectedIndex < 0 Then Exit Sub
        Me._ProperLoading = True
        For Each ctrl As Control In gbSkillInfo.Controls
            ' All eleven affix combos get the same list, with 【无】 at index 0. Resetting every
            ' selection to 0 drops any affixes chosen for the previous skill.
            If ctrl.Name.Contains("cbProper_") Then
                CType(ctrl, ComboBox).Items.Clear()
                CType(ctrl, ComboBox).Items.Add("【无】")
                CType(ctrl, ComboBox).Items.AddRange(GetSkillProperNames(GetSkillID(Me.cbSkillType.SelectedIndex + 1, Me.cbSkillName.SelectedIndex)))
                CType(ctrl, ComboBox).SelectedIndex = 0
                CType(ctrl, ComboBox).DropDownWidth = DropDownWidth(CType(ctrl, ComboBox))
            End If
        Next
        Me._ProperLoading = False
    End Sub

    'Update v1.0.2
    Public Sub SetSaved()
        Me._IfSaved = True
    End Sub

    Private Sub btnAcceptModify_Click(sender As Object, e As EventArgs) Handles btnAcceptModify.Click
        ' Rebuilds first so that listeners handling the event read the latest record.
        EnsureModify()
        SetSaved()
        '代表触发了修改按钮
        RaiseEvent OnSkillModified(True)
    End Sub

    Private Sub EnsureModify()
        ' With no type or skill chosen, nothing is rebuilt and ModifiedSkillData keeps its
        ' previous contents.
        If Me.cbSkillType.SelectedIndex < 0 Then Exit Sub
        If Me.cbSkillName.SelectedIndex < 0 Then Exit Sub
        Me.ModifiedSkillData.Clear()
        If Me._IfCreateBook Then
            ' A new book gets fixed header values. An edited skill keeps its original first three
            ' numbers.
            Me.ModifiedSkillData.AddRange({2, 0, 1})
        Else
            Me.ModifiedSkillData.AddRange({Me.SkillData(0), Me.SkillData(1), Me.SkillData(2)})
        End If

        '功法类型、功法名称、境界
        Me.ModifiedSkillData.Add(Me.cbSkillType.SelectedIndex + 1)
        Me.ModifiedSkillData.Add(GetSkillID(Me.cbSkillType.SelectedIndex + 1, Me.cbSkillName.SelectedIndex))
        ' Falls back to level 1 when no realm is selected.
        Me.ModifiedSkillData.Add(IIf(Me.cbSkillLevel.SelectedIndex >= 0, Me.cbSkillLevel.SelectedIndex + 1, 1))

        '计算有效词条数量
        Dim ModifiableProper As IList(Of Integer) = New List(Of Integer)
        For x As Integer = 1 To 11
            ' Slots set to 【无】 are skipped, so gaps are compacted. For example, affixes chosen in
            ' slots 2 and 5 become the first and second entries.
            If CType(gbSkillInfo.Controls(String.Format("cbProper_{0}", x)), ComboBox).SelectedIndex = 0 Then
                'Do Nothing.
            Else
                ModifiableProper.Add(x)
                '获取功法Extern ID
                Me.ModifiedSkillData.Add(GetPropertyIdxID(CType(gbSkillInfo.Controls(String.Format("cbProper_{0}", x)), ComboBox).SelectedIndex))
            End If
        Next

        ' The separator between the affix IDs and their insight values, which InitSkillDataDisplay
        ' relies on when it counts affixes.
        Me.ModifiedSkillData.Add(-1)

#Disable Warning BC42016 ' 隐式转换从 'Boolean' 转换到 'Integer'。
#Disable Warning BC42016 ' 隐式转换从 'String' 转换到 'Integer'。
        For Each expcls As Integer In ModifiableProper
            Dim thisex As Integer
            ' Empty or non-integer text becomes 100, and the perfect-insight box then overrides
            ' every value with 600. Insights are written in the same slot order as the IDs above.
            If Not Integer.TryParse(CType(gbSkillInfo.Controls(String.Format("tbExpProper{0}", expcls)), TextBox).Text, thisex) Then thisex = 100
            thisex = IIf(cbPefectProper.Checked, 600, thisex)

            Me.ModifiedSkillData.Add(thisex)
        Next

#Enable Warning BC42016 ' 隐式转换从 'String' 转换到 'Integer'。
#Enable Warning BC42016 ' 隐式转换从 'Boolean' 转换到 'Integer'。

        Me._IfChanged = True
    End Sub

    Public Function GetEditSkillUUID() As String
        Return Me.SkillUUID
    End Function

    Public Function GetEditSkillInfo() As List(Of Integer)
        Return Me.ModifiedSkillData
    End Function

    Private Sub cbFullExp_CheckedChanged(sender As Object, e As EventArgs) Handles cbFullExp.CheckedChanged
        ' Only records the choice for callers to read. It does not change the record.
        Me._IfFullExp = Me.cbFullExp.Checked
    End Sub

    Private Sub cbPefectProper_CheckedChanged(sender As Object, e As EventArgs) Handles cbPefectProper.CheckedChanged
        Dim expcontrolname As IList(Of String) = New List(Of String)
        ' Unchecking leaves the texts at 600. EnsureModify stops forcing 600 once the box is
        ' clear.
        If Me.cbPefectProper.Checked Then
            For Each ctrl In Me.GetAll(Me.gbSkillInfo, GetType(ComboBox))
                Dim thiscombo As ComboBox = CType(ctrl, ComboBox)
                If thiscombo.Name.Contains("cbProper_") Then
                    If thiscombo.SelectedIndex <> 0 Then
                        '添加参悟匹配的控件
                        expcontrolname.Add(String.Format("tbExpProper{0}", thiscombo.Name.Replace("cbProper_", String.Empty)))
                    End If
                End If
            Next

            For Each expcontrol In expcontrolname
                ' Each text change goes through the TextChanged handler, so outside loading every
                ' assignment also rebuilds the record.
                gbSkillInfo.Controls(expcontrol).Text = 600
            Next


        End If
    End Sub

    Private Function GetExpColor(exp As Integer) As Color
        ' Example: 250 falls in 201 to 300 and shows blue. Values of 100 or less, including
        ' negatives, show dark gray.
        Select Case exp
            Case 101 To 200
                Return Color.LimeGreen
            Case 201 To 300
                Return Color.Blue
            Case 301 To 400
                Return Color.Violet
            Case 401 To 500
                Return Color.Orange
            Case 501 To Integer.MaxValue
                Return Color.Red
            Case Else
                Return Color.DarkGray
        End Select
    End Function
End Class
