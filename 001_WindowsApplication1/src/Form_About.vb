''' <summary>
''' Shows an about panel beside the main form, labelled from the language tables at the selected
''' index; clicking the picture or pressing Escape dismisses it.
''' </summary>
Public Class Form_About
    Private Sub Form_About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyDown handler see Escape even when a child control has focus.
        Me.KeyPreview = True
        Me.Opacity = 1
        Me.Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)

        L_Title.Text = LG_About(LG_Sel)
        But_Quit.Text = LG_About_MsgSympaAbout(LG_Sel)
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_About.MouseDown
        Me.Close()
    End Sub

    Private Sub But_Quit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Pic_About.Select()
    End Sub

    Private Sub Form_About_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Setting DialogResult closes a form shown with ShowDialog.
        If e.KeyCode = Keys.Escape Then DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
