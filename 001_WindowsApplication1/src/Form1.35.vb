''' <summary>
''' Home screen: logging in, the language flags, the hover of the user buttons and the About box.
''' </summary>
Partial Public Class Form1

    ''' <summary>
    ''' Checks the login and password; a wrong pair shows LG_Err_Log and selects the password.
    ''' </summary>
    Private Sub Try_Login()
        If Control_User(T_Login.Text, T_PassWord.Text) Then
            L_Err_log.Text = ""
            LogUser(True)
            ' The counterpart of UnlogUser: the title bar and the user page offer the log-out again.
            Pic_Up_Bar_Left.Visible = True
            Pic_Up_Bar_Right.Visible = True
            Pic_But_Change_User.Visible = True
            Pic_But_Chg_User.Visible = True
            L_But_Chg_User.Visible = True
        Else
            L_Err_log.Text = LG_Err_Log(LG_Sel)
            L_But_Loose_PassWord.Visible = True
            T_PassWord.Focus()
            T_PassWord.SelectAll()
        End If
    End Sub

    Private Sub Pic_Home_But_Ok_MouseClick(sender As Object, e As MouseEventArgs) Handles Pic_Home_But_Ok.MouseClick
        Try_Login()
    End Sub

    Private Sub Pic_Home_But_Ok_MouseEnter(sender As Object, e As EventArgs) Handles Pic_Home_But_Ok.MouseEnter
        Pic_Home_But_Ok.BackColor = Color.FromArgb(169, 212, 45)
    End Sub

    Private Sub Pic_Home_But_Ok_MouseLeave(sender As Object, e As EventArgs) Handles Pic_Home_But_Ok.MouseLeave
        Pic_Home_But_Ok.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' The OK picture is live only while both boxes hold text; typing never logs in by itself.
    ''' </summary>
    Private Sub T_Login_TextChanged(sender As Object, e As EventArgs) Handles T_Login.TextChanged, T_PassWord.TextChanged
        L_Err_log.Text = ""
        If T_Login.Text <> "" And T_PassWord.Text <> "" Then
            Pic_Home_But_Ok.Image = My.Resources.b_ok_hover
            Pic_Home_But_Ok.Enabled = True
        Else
            Pic_Home_But_Ok.Image = My.Resources.b_ok_Hiden
            Pic_Home_But_Ok.Enabled = False
        End If
    End Sub

    Private Sub T_Login_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T_Login.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
            T_PassWord.Focus()
        End If
    End Sub

    Private Sub T_PassWord_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T_PassWord.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
            Try_Login()
        End If
    End Sub

    Private Sub T_PassWord_Enter(sender As Object, e As EventArgs) Handles T_PassWord.Enter
        T_PassWord.SelectAll()
    End Sub

    ''' <summary>
    ''' A flag selects its language as the preferences combo does.
    ''' </summary>
    Private Sub Pic_But_Langue_MouseDown(sender As Object, e As MouseEventArgs) Handles Pic_But_FR.MouseDown, Pic_But_UK.MouseDown, Pic_But_DE.MouseDown, Pic_But_ES.MouseDown, Pic_But_IT.MouseDown
        CB_Langue.SelectedIndex = Array.IndexOf(New PictureBox() {Pic_But_FR, Pic_But_UK, Pic_But_DE, Pic_But_ES, Pic_But_IT}, sender)
    End Sub

    Private Sub User_Buttons_MouseEnter(sender As Object, e As EventArgs) Handles Pic_But_Add_User.MouseEnter, L_But_Add_User.MouseEnter, Pic_But_Chg_Password.MouseEnter, L_But_Chg_PassWord.MouseEnter, Pic_But_Chg_User.MouseEnter, L_But_Chg_User.MouseEnter
        Label_Of_User_Button(sender).ForeColor = Color.FromArgb(169, 212, 45)
    End Sub

    Private Sub User_Buttons_MouseLeave(sender As Object, e As EventArgs) Handles Pic_But_Add_User.MouseLeave, L_But_Add_User.MouseLeave, Pic_But_Chg_Password.MouseLeave, L_But_Chg_PassWord.MouseLeave, Pic_But_Chg_User.MouseLeave, L_But_Chg_User.MouseLeave
        Label_Of_User_Button(sender).ForeColor = Color.White
    End Sub

    Private Function Label_Of_User_Button(sender As Object) As Label
        If sender Is Pic_But_Add_User Or sender Is L_But_Add_User Then Return L_But_Add_User
        If sender Is Pic_But_Chg_Password Or sender Is L_But_Chg_PassWord Then Return L_But_Chg_PassWord
        Return L_But_Chg_User
    End Function

    Private Sub L_Version_Click(sender As Object, e As EventArgs) Handles L_Version.Click
        Form_Mask.Set_WinMask(Me, Form_About)
        Form_Mask.ShowDialog()
    End Sub
End Class
