''' <summary>
''' Covers a parent form's position and size, then on the first timer tick repaints and shows a
''' child form modally, passing on its dialog result. Set_WinMask must supply both forms before
''' loading.
''' </summary>
Public Class Form_Mask

    Public win_child As Form
    Public win_parent As Form

    Private Sub Form_Mask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = win_parent.Location
        Me.Size = win_parent.Size
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Refresh()
        Me.DialogResult = win_child.ShowDialog
    End Sub

    Public Sub Set_WinMask(ByVal Parent As Form, ByVal child As Form)
        win_child = child
        win_parent = Parent
    End Sub

End Class
