''' <summary>
''' Closes the form when Escape is pressed or when the form or one of its direct child controls is
''' clicked.
''' </summary>
Public Class frmSupportAuthor
    Private Sub frmSupportAuthor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        '按下esc关闭窗口
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If

    End Sub

    Private Sub _MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        Me.Close()
    End Sub

    Private Sub frmSupportAuthor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '遍历窗体所有控件，加入鼠标点击关闭窗体功能
        For Each crlToClose As Control In Controls
            ' Only direct children are wired, so clicking a control nested inside a container
            ' won't close the form.
            AddHandler crlToClose.MouseClick, AddressOf _MouseClick
        Next

    End Sub
End Class
