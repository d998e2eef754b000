Imports GSE.Libs.Common

''' <summary>
''' Drives the real main window. Each test opens its own window on a fresh copy of the save and
''' closes it at the end.
''' </summary>
Public Class ProgramTests
    <Fact>
    Public Sub StartsOnTheSaveWithThePlayersEditorAndOpensAnotherUnitInItsOwnTab()
        Dim Main = OpenMain()
        Assert.Equal("陈长生", Main.tcUnits.SelectedTab.Text)
        Assert.True(Editor(Main).IsPlayer)
        Assert.Equal("陈", Editor(Main).tbFirstName.Text)
        Main.tscbUnits.SelectedIndex = 1
        ' Opening the unit chosen at list position 1 adds a second tab and selects it, so Editor
        ' then returns that unit's editor.
        Main.tsbOpenUnit.PerformClick()
        Assert.Equal(2, Main.tcUnits.TabPages.Count)
        Assert.Equal("林清雪", Main.tcUnits.SelectedTab.Text)
        Assert.False(Editor(Main).IsPlayer)
        Assert.Equal("清雪", Editor(Main).tbLastName.Text)
        Main.Close()
    End Sub

    <Fact>
    Public Sub AChangeAppliedAndSavedIsInTheFilesWhenTheSaveIsOpenedAgain()
        Dim Folder = CopyStubSave()
        Dim Main = OpenMain(Folder)
        Editor(Main).q_k.Text = "77"
        Editor(Main).btnApplyAllModify.PerformClick()
        ' The save confirms with a modal message box. AnswerDialogs closes it and returns its
        ' text, otherwise PerformClick would not return.
        Assert.Equal({"存档已保存。"}, AnswerDialogs(Sub() Main.tsbSave.PerformClick()))
        Main.Close()
        ' The files are read directly first, and the save is then reopened to check that the
        ' editor loads the stored value.
        Assert.Equal(77, CInt(Unit(GameSaveOperator.ReadSave(Folder), "p001")("q")("k")))
        Main = OpenMain(Folder)
        Assert.Equal("77", Editor(Main).q_k.Text)
        Main.Close()
    End Sub

    <Fact>
    Public Sub TheSupportDialogShowsItsTextAndPictureAndClosesOnEscAndOnAClick()
        Dim Main = OpenMain()
        ' Three gestures are each checked on a newly opened dialog: Esc, a click on the picture,
        ' and a click on the dialog itself.
        Assert.True(SupportDialogCloses(Main, Sub(Dialog)
                                                  Assert.NotEmpty(Dialog.Label1.Text)
                                                  Assert.NotNull(Dialog.pbQrCODE.BackgroundImage)
                                                  TypeKey(Dialog, ChrW(Keys.Escape))
                                              End Sub))
        Assert.True(SupportDialogCloses(Main, Sub(Dialog) Click(Dialog.pbQrCODE)))
        Assert.True(SupportDialogCloses(Main, Sub(Dialog) Click(Dialog)))
        Main.Close()
    End Sub

    ''' <summary>Opens the support dialog from the main window and tells whether the gesture closed it.</summary>
    Private Function SupportDialogCloses(ByVal Main As GSE.frmMain, ByVal Gesture As Action(Of frmSupportAuthor)) As Boolean
        Dim Closed As Boolean
        Using Ticker As New Timer With {.Interval = 50}
            AddHandler Ticker.Tick, Sub()
                                        ' The timer keeps ticking while ShowDialog runs its modal
                                        ' loop, and nothing happens until the dialog exists.
                                        Dim Dialog = Application.OpenForms.OfType(Of frmSupportAuthor).FirstOrDefault
                                        If Dialog Is Nothing Then Return
                                        ' Stopping the timer first means the gesture runs only
                                        ' once per dialog.
                                        Ticker.Stop()
                                        AddHandler Dialog.FormClosing, Sub() Closed = True
                                        Gesture(Dialog)
                                        ' Setting DialogResult ends the modal dialog, so
                                        ' PerformClick on tsbSupport returns even if the gesture
                                        ' left the dialog open.
                                        If Not Closed Then Dialog.DialogResult = DialogResult.Abort
                                    End Sub
            Ticker.Start()
            Main.tsbSupport.PerformClick()
        End Using
        Return Closed
    End Function
End Class
