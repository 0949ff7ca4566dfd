''' <summary>
''' Asks twice for the password that protects an exported network file; Password_result holds it
''' when the dialog returns OK.
''' </summary>
Public Class Form_CreatePassword
    Public Password_result As String = ""

    Private Sub Form_CreatePassword_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown see Escape whichever box has the focus.
        Me.KeyPreview = True
        ' Places the dialog against the right edge of Form1, inside its border and 55 pixels below
        ' its caption.
        Me.Location = New Point(My.Forms.Form1.Left + My.Forms.Form1.Width - Variables_Globales.W_border - Panel_Header.Width, My.Forms.Form1.Top + Variables_Globales.H_Caption + 55)
        Me.Width = Panel_Header.Width
        L_Title.Text = Intercaler_Espaces(LG_GZ_ExportInfoNetwork(LG_Sel))
        L_Password1.Text = LG_CreatePassword(LG_Sel)
        L_Password2.Text = LG_CreatePassword2(LG_Sel)
        But_Quit.Text = LG_Cancel(LG_Sel)
        But_Ok.Text = LG_Ok(LG_Sel)
        L_Commentaire.Text = ""
        Password_result = ""
        T_Password1.Text = ""
        T_Password2.Text = ""
    End Sub

    Private Sub Form_CreatePassword_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        T_Password1.Focus()
    End Sub

    Private Sub But_Ok_Click(sender As Object, e As System.EventArgs) Handles But_Ok.Click
        L_Password1.ForeColor = Color.White
        L_Password2.ForeColor = Color.White
        If T_Password1.Text = "" Then
            L_Password1.ForeColor = Color.Red
            T_Password1.Focus()
            Beep()
            ' Setting None keeps the dialog open for another try.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        ElseIf T_Password1.Text <> T_Password2.Text Then
            L_Password2.ForeColor = Color.Red
            L_Commentaire.Text = LG_CreatePassword2(LG_Sel)
            T_Password2.Focus()
            Beep()
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        Else
            ' Password_result is set only here. After a cancel it stays empty.
            Password_result = T_Password1.Text
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub T_Password2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles T_Password2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
            ' Enter in the confirmation box runs the same checks as the OK button.
            But_Ok.PerformClick()
        End If
    End Sub

    Private Sub Form_CreatePassword_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the dialog as cancelled.
        If e.KeyCode = Keys.Escape Then Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
