Imports GSE.Libs
Imports GSE.Libs.Common
Imports Newtonsoft.Json.Linq

''' <summary>
''' The main window: opens a save folder (from the toolbar, or the one the program's start gives it),
''' shows the player's unit editor and any other unit's in tabs of their own, and saves.
''' </summary>
Public Class frmMain
    Private SaveFolder As String
    Private SaveData As List(Of JObject)
    Private GBInfo As SysInfo
    ''' <summary>A save folder to open once the window is shown.</summary>
    Friend StartFolder As String

    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If StartFolder IsNot Nothing Then OpenSave(StartFolder)
    End Sub

    Private Sub tsbOpen_Click(sender As Object, e As EventArgs) Handles tsbOpen.Click
        Using Dialog As New FolderBrowserDialog
            If Dialog.ShowDialog(Me) = DialogResult.OK Then OpenSave(Dialog.SelectedPath)
        End Using
    End Sub

    Private Sub OpenSave(ByVal Folder As String)
        SaveData = GameSaveOperator.ReadSave(Folder)
        SaveFolder = Folder
        GBInfo = New SysInfo(SaveData)
        tcUnits.TabPages.Clear()
        tscbUnits.Items.Clear()
        tscbUnits.Items.AddRange(GBInfo.IDUnitNameList.Values.ToArray)
        Text = $"GSE - {Folder}"
        OpenUnit(DataOperator.getProperty(SaveData(GameSaveOperator.GetDataOrgFilenameIndex("DataUnit")), "", "playerUnit"),
                 DataOperator.getProperty(SaveData(GameSaveOperator.GetDataOrgFilenameIndex("CacheData")), "", "name"), True)
    End Sub

    Private Sub tsbOpenUnit_Click(sender As Object, e As EventArgs) Handles tsbOpenUnit.Click
        If tscbUnits.SelectedIndex >= 0 Then OpenUnit(GBInfo.IDUnitNameList.Keys(tscbUnits.SelectedIndex), tscbUnits.Text, False)
    End Sub

    ''' <summary>Opens the unit's editor in a tab of its own, or shows the tab it already has.</summary>
    Private Sub OpenUnit(ByVal UnitID As String, ByVal UnitName As String, ByVal Player As Boolean)
        For Each OpenPage As TabPage In tcUnits.TabPages
            If OpenPage.Name = UnitID Then
                tcUnits.SelectedTab = OpenPage
                Return
            End If
        Next
        Dim Editor As New UnitProperties(UnitID, UnitName, GBInfo, Player) With {.Dock = DockStyle.Fill}
        Dim Page As New TabPage(Editor.TabName) With {.Name = UnitID}
        ' The page joins the tab control first, so the editor is laid out in its full size.
        tcUnits.TabPages.Add(Page)
        Page.Controls.Add(Editor)
        ' The editor loads its lists once it is shown, and InitUnitData waits for that.
        tcUnits.SelectedTab = Page
        AddHandler Editor.OnNameChanges, Sub(Renamed, Info) Page.Text = Renamed.TabName
        Editor.InitUnitData(SaveData)
    End Sub

    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click
        If SaveData Is Nothing Then Return
        GameSaveOperator.WriteSave(SaveFolder, SaveData)
        MsgBox("存档已保存。", MsgBoxStyle.Information)
    End Sub

    Private Sub tsbSupport_Click(sender As Object, e As EventArgs) Handles tsbSupport.Click
        Using Dialog As New frmSupportAuthor
            Dialog.ShowDialog(Me)
        End Using
    End Sub
End Class
