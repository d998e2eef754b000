<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMain
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tscbUnits = New System.Windows.Forms.ToolStripComboBox()
        Me.tsbOpenUnit = New System.Windows.Forms.ToolStripButton()
        Me.tsSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSupport = New System.Windows.Forms.ToolStripButton()
        Me.tcUnits = New System.Windows.Forms.TabControl()
        Me.tsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbOpen, Me.tsbSave, Me.tsSep1, Me.tscbUnits, Me.tsbOpenUnit, Me.tsSep2, Me.tsbSupport})
        Me.tsMain.Name = "tsMain"
        Me.tsMain.TabIndex = 0
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Text = "打开存档"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Text = "保存存档"
        '
        'tscbUnits
        '
        Me.tscbUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscbUnits.Name = "tscbUnits"
        Me.tscbUnits.Size = New System.Drawing.Size(160, 25)
        '
        'tsbOpenUnit
        '
        Me.tsbOpenUnit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbOpenUnit.Name = "tsbOpenUnit"
        Me.tsbOpenUnit.Text = "打开单位"
        '
        'tsbSupport
        '
        Me.tsbSupport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSupport.Name = "tsbSupport"
        Me.tsbSupport.Text = "赞助作者"
        '
        'tcUnits
        '
        Me.tcUnits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcUnits.Name = "tcUnits"
        Me.tcUnits.TabIndex = 1
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 570)
        Me.Controls.Add(Me.tcUnits)
        Me.Controls.Add(Me.tsMain)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GSE"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents tsMain As ToolStrip
    Friend WithEvents tsbOpen As ToolStripButton
    Friend WithEvents tsbSave As ToolStripButton
    Friend WithEvents tsSep1 As ToolStripSeparator
    Friend WithEvents tscbUnits As ToolStripComboBox
    Friend WithEvents tsbOpenUnit As ToolStripButton
    Friend WithEvents tsSep2 As ToolStripSeparator
    Friend WithEvents tsbSupport As ToolStripButton
    Friend WithEvents tcUnits As TabControl
End Class
