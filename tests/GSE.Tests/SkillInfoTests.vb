''' <summary>
''' Tests the SkillInfo control, which turns an integer skill record into combo-box and text-box
''' choices and rebuilds the record from them. As the Record summary lays out, a record is a
''' three-value header, then the type, the skill, the realm, affix ids closed by -1, and then one
''' insight value per affix. Every test first places the control on a shown form through Hosted, and
''' only then reads or changes its fields. The tests cover three paths: a record passed to the
''' constructor, a record passed to SetSkill after hosting, and a new book built from empty lists.
''' </summary>
Public Class SkillInfoTests
    ''' <summary>Header, type 1, skill 1001, realm 3, two affixes, -1, their two insights.</summary>
    Private Shared ReadOnly Record As Integer() = {2, 0, 1, 1, 1001, 3, 500101, 500103, -1, 300, 450}

    ''' <summary>The control on a form of its own, as a program hosts it.</summary>
    Private Shared Function Hosted(ByVal Skill As SkillInfo) As Form
        ' Show followed by DoEvents lets the control's load and handle creation run before a test
        ' reads any text, and the caller closes the returned form.
        Dim Window As New Form With {.Size = New Size(700, 500)}
        Window.Controls.Add(Skill)
        Window.Show()
        Application.DoEvents()
        Return Window
    End Function

    <Fact>
    Public Sub ARecordGivenToNewIsShownAfterLoadAndComesBackUnchangedOnApply()
        ' The record goes in through the constructor before hosting, so the asserts below check
        ' that it is displayed once the control has loaded.
        Dim Skill As New SkillInfo(New SysInfo, False, Record.ToList, "s002")
        Dim Window = Hosted(Skill)
        ' Type 1, skill 1001 and realm 3 map to the first three texts, affixes 500101 and 500103
        ' fill two slots, the third slot shows the empty choice, and 300 and 450 sit in the
        ' insight boxes.
        Assert.Equal({"武技", "青云剑诀", "结晶", "攻击+5%", "移速+2", "【无】", "300", "450"},
                     {Skill.cbSkillType.Text, Skill.cbSkillName.Text, Skill.cbSkillLevel.Text, Skill.cbProper_1.Text, Skill.cbProper_2.Text, Skill.cbProper_3.Text, Skill.tbExpProper1.Text, Skill.tbExpProper2.Text})
        Dim Applied As Boolean
        ' The event hands over a Boolean, and capturing it proves that the apply button raised the
        ' event with True.
        AddHandler Skill.OnSkillModified, Sub(Btn) Applied = Btn
        Skill.btnAcceptModify.PerformClick()
        Assert.True(Applied)
        ' With no edits, the rebuilt array matches the input value for value.
        Assert.Equal(Record, Skill.GetEditSkillInfo)
        Window.Close()
    End Sub

    <Fact>
    Public Sub ChangingAnAffixAndItsInsightRebuildsTheRecordAndPerfectInsightSets600()
        Dim Skill As New SkillInfo
        Dim Window = Hosted(Skill)
        Skill.SetSkill(New SysInfo, False, Record.ToList, "s002")
        ' Index 2 of the second affix list yields 500102, and the typed 500 replaces 450, as the
        ' record below shows.
        Skill.cbProper_2.SelectedIndex = 2
        Skill.tbExpProper2.Text = "500"
        Assert.Equal({2, 0, 1, 1, 1001, 3, 500101, 500102, -1, 300, 500}, Skill.GetEditSkillInfo)
        ' Ticking perfect insight writes 600 into both insight boxes, and the record follows the
        ' boxes.
        Skill.cbPefectProper.Checked = True
        Assert.Equal({"600", "600"}, {Skill.tbExpProper1.Text, Skill.tbExpProper2.Text})
        Assert.Equal({2, 0, 1, 1, 1001, 3, 500101, 500102, -1, 600, 600}, Skill.GetEditSkillInfo)
        ' An empty record is edited as a new one with the header 2, 0, 0.
        Skill.SetSkill(New SysInfo, False, New List(Of Integer))
        Skill.cbSkillType.SelectedIndex = 2
        Skill.cbSkillName.SelectedIndex = 0
        ' Type index 2 gives type 3 and skill 3001, the realm defaults to 1, and with no affix
        ' only -1 follows, while the third header value stays 0.
        Assert.Equal({2, 0, 0, 3, 3001, 1, -1}, Skill.GetEditSkillInfo)
        Window.Close()
    End Sub

    <Fact>
    Public Sub ATypeListsItsSkillsASkillItsAffixesAndANewBookWithNoAffixHoldsJustHeaderTypeSkillRealm()
        ' True with no record opens the control for a new book.
        Dim Skill As New SkillInfo(New SysInfo, True)
        Dim Window = Hosted(Skill)
        Skill.cbSkillType.SelectedIndex = 2
        Assert.Equal({"天雷引"}, Skill.cbSkillName.Items.Cast(Of String))
        Skill.cbSkillName.SelectedIndex = 0
        Assert.Equal({"【无】", "雷伤+10%", "范围+1", "冷却-1"}, Skill.cbProper_11.Items.Cast(Of String))
        Skill.btnAcceptModify.PerformClick()
        ' After apply, the third header value is 1, unlike the unapplied new record in the test
        ' above.
        Assert.Equal({2, 0, 1, 3, 3001, 1, -1}, Skill.GetEditSkillInfo)
        Window.Close()
    End Sub
End Class
