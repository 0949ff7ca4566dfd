Imports System.Reflection

''' <summary>
''' The home screen: logging in, users, the language flags and the mails.
''' </summary>
Public Class Login_Tests
    ''' <summary>
    ''' Starts from the form that Connecter_Admin gives and logs out with UnlogUser(True). DoEvents
    ''' then runs the pending window messages, so each test begins on the login screen.
    ''' </summary>
    Private Shared Function Manager() As WindowsApplication1.Form1
        Dim F As WindowsApplication1.Form1 = Connecter_Admin()
        F.UnlogUser(True)
        Application.DoEvents()
        Return F
    End Function

    ''' <summary>
    ''' Calls one of Control's protected On... methods by reflection, so the control raises its
    ''' event as if the user had acted. The handlers attached to the control run, and because Invoke
    ''' dispatches virtually, any override runs too.
    ''' </summary>
    Private Shared Sub Evenement(ByVal Controle As Control, ByVal Methode As String, ByVal Args As EventArgs)
        GetType(Control).GetMethod(Methode, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Controle, New Object() {Args})
    End Sub

    Private Shared Sub Entree(ByVal Boite As TextBox)
        ' ChrW(Keys.Return) is character 13. The login box receives it as a pressed Enter key.
        Evenement(Boite, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
    End Sub

    <Fact>
    Public Sub Admin_Logs_In_On_A_New_Install_And_A_Wrong_Password_Is_Refused()
        ' Each test hands its body, written as a separate private method, to Executer as a lambda.
        Executer(Sub() Admin_Logs_In_On_A_New_Install_And_A_Wrong_Password_Is_Refused_Corps())
    End Sub

    Private Sub Admin_Logs_In_On_A_New_Install_And_A_Wrong_Password_Is_Refused_Corps()
        Dim F = Manager()
        F.T_Login.Text = "admin"
        ' With only the login filled the OK button stays disabled. Filling the password box
        ' enables it.
        Assert.False(F.Pic_Home_But_Ok.Enabled)
        F.T_PassWord.Text = "faux"
        Assert.True(F.Pic_Home_But_Ok.Enabled)
        ' A wrong password leaves the login panel up. The error label shows LG_Err_Log in the
        ' selected language, and the forgotten-password link appears.
        Evenement(F.Pic_Home_But_Ok, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(WindowsApplication1.Langue.LG_Err_Log(WindowsApplication1.Langue.LG_Sel), F.L_Err_log.Text)
        Assert.True(F.Panel_BigAccueil.Visible)
        Assert.True(F.L_But_Loose_PassWord.Visible)

        ' On a new install, admin/admin is accepted, here through Enter rather than the button.
        ' The logged name is "Admin" although "admin" was typed.
        F.T_PassWord.Text = "admin"
        Entree(F.T_PassWord)
        Assert.False(F.Panel_BigAccueil.Visible)
        Assert.True(F.Pic_Tab_Reseau.Visible)
        Assert.True(F.Pic_But_Change_User.Visible)
        Assert.Equal("Admin", WindowsApplication1.Variables_Globales.User_Loged)
    End Sub

    <Fact>
    Public Sub A_User_Added_Logs_In_With_Its_Privilege_After_A_Restart()
        Executer(Sub() A_User_Added_Logs_In_With_Its_Privilege_After_A_Restart_Corps())
    End Sub

    Private Sub A_User_Added_Logs_In_With_Its_Privilege_After_A_Restart_Corps()
        Dim F = Manager()
        F.T_Login.Text = "admin"
        F.T_PassWord.Text = "admin"
        Entree(F.T_PassWord)
        Dim U As New WindowsApplication1.Form_Add_User
        U.Mode = "ADDUSER"
        U.Show()
        U.T_Login.Text = "Paul"
        U.T_User_Password1.Text = "secret"
        U.T_User_Password2.Text = "secret"
        U.Combo_privilege.SelectedIndex = 1
        ' Memorize_USer returns True when the entry is accepted. Save_Users then writes the users
        ' to file.
        Assert.True(U.Memorize_USer())
        U.Dispose()
        WindowsApplication1.Fichiers.Save_Users()

        ' Setting Nb_Users to zero empties the in-memory list. Load_Users must therefore rebuild
        ' it from the file, as it would after a restart.
        WindowsApplication1.Variables_Globales.Nb_Users = 0
        WindowsApplication1.Fichiers.Load_Users()
        F.UnlogUser(True)
        F.T_Login.Text = "Paul"
        ' Paul is refused the admin's password, which shows that each user is checked against its
        ' own password.
        F.T_PassWord.Text = "admin"
        Entree(F.T_PassWord)
        Assert.True(F.Panel_BigAccueil.Visible)
        F.T_PassWord.Text = "secret"
        Entree(F.T_PassWord)
        Assert.False(F.Panel_BigAccueil.Visible)
        Assert.Equal("Paul", WindowsApplication1.Variables_Globales.User_Loged)
        ' Combo index 1 gave privilege 2. The other test gives index 0 → privilege 1 and index 2 →
        ' privilege 3, so the privilege is the selected index plus one.
        Assert.Equal(2, WindowsApplication1.Variables_Globales.Privilege)
    End Sub

    <Fact>
    Public Sub An_Admin_After_A_Restricted_User_Gets_Every_Control_Back()
        Executer(Sub() An_Admin_After_A_Restricted_User_Gets_Every_Control_Back_Corps())
    End Sub

    Private Sub An_Admin_After_A_Restricted_User_Gets_Every_Control_Back_Corps()
        ' The form comes from Download_Job_Tests.Reseau_Sur_Prise(1). The tree therefore has a
        ' root node for the right-click at the end of this test.
        Dim F = Download_Job_Tests.Reseau_Sur_Prise(1)
        For Each Nom As String In New String() {"Chef", "Invite"}
            Dim U As New WindowsApplication1.Form_Add_User
            U.Mode = "ADDUSER"
            U.Show()
            U.T_Login.Text = Nom
            U.T_User_Password1.Text = "pw"
            U.T_User_Password2.Text = "pw"
            U.Combo_privilege.SelectedIndex = If(Nom = "Chef", 0, 2)
            ' Only the index-2 user brings up a message box during Memorize_USer, so an OK answer
            ' is set up for that user alone.
            If Nom = "Invite" Then Repondre_Message(DialogResult.OK)
            Assert.True(U.Memorize_USer())
            U.Dispose()
        Next

        F.UnlogUser(True)
        F.T_Login.Text = "Invite"
        F.T_PassWord.Text = "pw"
        Entree(F.T_PassWord)
        Assert.Equal(3, WindowsApplication1.Variables_Globales.Privilege)
        ' Privilege 3 disables saving. Clicking the change-user picture then returns to the login
        ' panel.
        Assert.False(F.But_SaveBtnBtm.Enabled)
        Evenement(F.Pic_But_Change_User, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.True(F.Panel_BigAccueil.Visible)

        F.T_Login.Text = "Chef"
        F.T_PassWord.Text = "pw"
        Entree(F.T_PassWord)
        ' A privilege-1 login right after the privilege-3 session must enable again each control
        ' that session disabled: saving, the kWh alert and renaming from the tree's right-click
        ' panel.
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Privilege)
        Assert.True(F.But_SaveBtnBtm.Enabled)
        Assert.True(F.Check_Alerte_kWh.Enabled)
        F.TabControl1.SelectedIndex = WindowsApplication1.Variables_Globales.Onglets.Reseau
        Ecran.Evenement(F.TV_Reseau, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(F.TV_Reseau.Nodes(0), MouseButtons.Right, 1, 5, 5))
        Assert.True(F.But_Renommer.Enabled)
    End Sub

    <Fact>
    Public Sub The_User_Dialog_Stays_Open_On_A_Refused_Entry()
        Executer(Sub() The_User_Dialog_Stays_Open_On_A_Refused_Entry_Corps())
    End Sub

    Private Sub The_User_Dialog_Stays_Open_On_A_Refused_Entry_Corps()
        Dim F = Connecter_Admin()
        Dim Ouvert As Boolean = False
        ' The handler fills the dialog with two different passwords and clicks Valider. It then
        ' starts a timer, so the dialog's state is read 300 ms later, after the click has been
        ' handled.
        Repondre("Form_Add_User", Sub(D)
                                      Dim U = CType(D, WindowsApplication1.Form_Add_User)
                                      U.T_Login.Text = "Chef"
                                      U.T_User_Password1.Text = "un"
                                      U.T_User_Password2.Text = "deux"
                                      Cliquer(U.But_Valider)
                                      Dim Plus_Tard As New Timer With {.Interval = 300}
                                      AddHandler Plus_Tard.Tick, Sub()
                                                                     ' The timer is never stopped, so Tag marks the first
                                                                     ' tick and later ticks return at once. Ouvert
                                                                     ' records whether the dialog is still visible with
                                                                     ' the second password label in red. Setting
                                                                     ' DialogResult to Cancel then closes the dialog,
                                                                     ' which lets the click on Pic_But_Add_User return.
                                                                     If Plus_Tard.Tag IsNot Nothing Then Exit Sub
                                                                     Plus_Tard.Tag = True
                                                                     Ouvert = U.Visible And U.L_UserPassword2.ForeColor = Color.Red
                                                                     U.DialogResult = DialogResult.Cancel
                                                                 End Sub
                                      Plus_Tard.Start()
                                  End Sub)
        Evenement(F.Pic_But_Add_User, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.True(Ouvert)
        ' The refused entry adds no user, so the user count stays at zero.
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Nb_Users)
    End Sub

    <Fact>
    Public Sub A_Flag_Switches_The_Language()
        Executer(Sub() A_Flag_Switches_The_Language_Corps())
    End Sub

    Private Sub A_Flag_Switches_The_Language_Corps()
        Dim F = Manager()
        ' The German flag reacts to MouseDown, not to a click. It sets LG_Sel to 2 and relabels
        ' the screen at once, and the French flag brings back the index-0 text.
        Evenement(F.Pic_But_DE, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(2, WindowsApplication1.Langue.LG_Sel)
        Assert.Equal("Passwort", F.L_PassWord.Text)
        Evenement(F.Pic_But_FR, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal("Mot de passe", F.L_PassWord.Text)
    End Sub

    <Fact>
    Public Sub A_Mail_To_A_Server_That_Does_Not_Answer_Fails()
        Executer(Sub() A_Mail_To_A_Server_That_Does_Not_Answer_Fails_Corps())
    End Sub

    Private Sub A_Mail_To_A_Server_That_Does_Not_Answer_Fails_Corps()
        ' The server is given as host:port, here port 1 on the local machine, where the test
        ' expects nothing to answer. Envoyer_Mail must return False rather than throw.
        Assert.False(WindowsApplication1.SendMail.Envoyer_Mail("127.0.0.1:1", "", "", "a@example.org", "b@example.org", "x", "y", ""))
    End Sub

    <Fact>
    Public Sub The_Test_Mail_And_A_Forgotten_Password_Reach_The_User()
        Executer(Sub() The_Test_Mail_And_A_Forgotten_Password_Reach_The_User_Corps())
    End Sub

    Private Sub The_Test_Mail_And_A_Forgotten_Password_Reach_The_User_Corps()
        ' Two sinks are used. Serveur receives the forgotten-password mail, and Serveur_Test
        ' receives the test mail sent from the dialog.
        Dim Serveur As New Smtp_Sink
        Dim F = Manager()
        F.T_Login.Text = "admin"
        F.T_PassWord.Text = "admin"
        Entree(F.T_PassWord)
        Dim U As New WindowsApplication1.Form_Add_User
        U.Mode = "ADDUSER"
        U.Show()
        U.T_Login.Text = "Lea"
        U.T_User_Password1.Text = "oubli"
        U.T_User_Password2.Text = "oubli"
        U.T_Mail_Address.Text = "lea@example.org"
        U.T_Mail_SMTP.Text = "127.0.0.1:" & Serveur.Port
        U.T_Mail_User.Text = "lea"
        U.T_Mail_Password.Text = "pw"
        U.Combo_privilege.SelectedIndex = 0
        Dim Serveur_Test As New Smtp_Sink
        ' The SMTP field points at Serveur_Test only for the test mail. It is set back to Serveur
        ' before Memorize_USer, so the stored user keeps Serveur's port.
        U.T_Mail_SMTP.Text = "127.0.0.1:" & Serveur_Test.Port
        Cliquer(U.But_Test_Mail)
        ' The test mail must name the user, and the status label must show LG_SendMailOk in the
        ' selected language.
        Assert.Contains("Lea", Serveur_Test.Message(10000))
        Assert.Equal(WindowsApplication1.Langue.LG_SendMailOk(WindowsApplication1.Langue.LG_Sel), U.L_SendMail.Text)
        U.T_Mail_SMTP.Text = "127.0.0.1:" & Serveur.Port
        Assert.True(U.Memorize_USer())
        U.Dispose()
        F.UnlogUser(True)
        F.T_Login.Text = "Lea"
        ' The OK answer is set up before the link is clicked, because the forgotten-password
        ' action shows a message box.
        Repondre_Message(DialogResult.OK)
        Evenement(F.L_But_Loose_PassWord, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Dim Recu As String = Serveur.Message(10000)
        Assert.DoesNotContain("oubli", Recu)
        ' The new password is the first run of non-space characters after the French or English
        ' label. If the mail wording differs, Nouveau is empty and the Control_User check fails.
        Dim Nouveau As String = Text.RegularExpressions.Regex.Match(Recu, "(?:Mot de passe :|Password:) (\S+)").Groups(1).Value
        ' The users are reloaded from file. The new password must therefore have been saved as
        ' well as mailed, and the old one must no longer work.
        WindowsApplication1.Fichiers.Load_Users()
        Assert.True(F.Control_User("Lea", Nouveau))
        Assert.False(F.Control_User("Lea", "oubli"))
    End Sub
End Class
