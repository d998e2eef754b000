Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Starts the program's own window on a copy of the stand-in save, and answers its dialogs.</summary>
Friend Module Host
    Function CopyStubSave() As String
        Dim Folder = Path.Combine(Path.GetTempPath(), "gse-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        For Each SaveFile In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "save"))
            File.Copy(SaveFile, Path.Combine(Folder, Path.GetFileName(SaveFile)))
        Next
        Return Folder
    End Function

    ''' <summary>The main window shown as the program starts it on a save folder: it opens the player's editor.</summary>
    Function OpenMain(Optional ByVal Folder As String = Nothing) As GSE.frmMain
        Dim Main As New GSE.frmMain With {.StartFolder = If(Folder, CopyStubSave())}
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Function Editor(ByVal Main As GSE.frmMain) As UnitProperties
        Return CType(Main.tcUnits.SelectedTab.Controls(0), UnitProperties)
    End Function

    ''' <summary>The player's editor on a fresh copy of the save, with the window that hosts it.</summary>
    Function PlayerEditor(ByRef Main As GSE.frmMain) As UnitProperties
        Main = OpenMain()
        Return Editor(Main)
    End Function

    ''' <summary>
    ''' Runs the action and answers each dialog it opens: a message box is closed and its text kept,
    ''' an input box gets the answer. Returns the texts of the message boxes.
    ''' </summary>
    Function AnswerDialogs(ByVal Action As Action, Optional ByVal Answer As String = "") As List(Of String)
        Dim Messages As New List(Of String)
        Using Ticker As New Timer With {.Interval = 50}
            AddHandler Ticker.Tick,
                Sub()
                    For Each Dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList
                        Dim MessageText = Dialog.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If MessageText IsNot Nothing Then
                            Messages.Add(MessageText.GetValue(Dialog))
                        Else
                            Dialog.Controls.OfType(Of TextBox).First.Text = Answer
                        End If
                        Dialog.DialogResult = DialogResult.OK
                    Next
                End Sub
            Ticker.Start()
            Action()
        End Using
        Return Messages
    End Function

    ''' <summary>A key typed into a control, as the keyboard would send it.</summary>
    Function TypeKey(ByVal Target As Control, ByVal Key As Char) As Boolean
        Dim e As New KeyPressEventArgs(Key)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {e})
        Return e.Handled
    End Function

    Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    Function Unit(ByVal J As List(Of JObject), ByVal UnitID As String) As JObject
        Return J(Common.GameSaveOperator.GetDataOrgFilenameIndex("DataUnit"))("allUnit")(UnitID)
    End Function
End Module
