''' <summary>
''' Edits the shared user table: in ADDUSER mode it appends one account, and in any other mode it
''' lets the operator browse, edit and delete existing accounts through Combo_Users. Logins,
''' passwords and mail settings are kept in Users in the form Coder_String produces, four hex digits
''' per character, and are read back with Decoder_String. Memorize_USer checks the fields and writes
''' them either into a new slot or into the entry at User_sel. It runs on Valider and also before
''' each change of the selected user. The form_instancied flag is cleared whenever code itself
''' changes a combo, so the change handlers neither save nor prompt during load or programmatic
''' updates.
''' </summary>
Public Class Form_Add_User

    ''' <summary>
    ''' Any value other than "ADDUSER" is treated as editing in Load and Valider; only the privilege
    ''' handler tests for "EDITUSER" literally.
    ''' </summary>
    Public Mode As String = "ADDUSER"

    ''' <summary>
    ''' Index into Users of the entry shown in the edit fields; in edit mode Memorize_USer writes
    ''' back to this index, so it must stay in step with Combo_Users.
    ''' </summary>
    Dim User_sel As Integer = -1                ' dernier user sélectionné
    ''' <summary>
    ''' False while Load runs or while code itself changes Combo_Users, so the SelectedIndexChanged
    ''' handlers return without saving or prompting.
    ''' </summary>
    Dim form_instancied As Boolean              ' indication de form en cours d'init
    ''' <summary>
    ''' Last accepted index of Combo_privilege, used to put the choice back when the operator
    ''' refuses to drop the connected user's first privilege.
    ''' </summary>
    Dim Privilege_Prec As Integer
    ''' <summary>
    ''' Offsets added per character by Coder_String and subtracted by Decoder_String, cycled every
    ''' 20 characters; both functions must use the same table or stored values no longer decode.
    ''' </summary>
    Dim Str_codeur() As Integer = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20}


    Private Sub Form_Add_User_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Cleared first so that setting SelectedIndex on the combos below does not fire the save
        ' logic.
        form_instancied = False
        ' Lets the form's KeyDown handler see Escape before the focused control does.
        KeyPreview = True
        '------------------------------------------------------------------
        '   On va remplir avec les valeurs de langues
        '------------------------------------------------------------------
        But_Valider.Text = LG_Valid(LG_Sel)
        But_quit.Text = LG_Cancel(LG_Sel)
        L_APropos_lbl.Text = Lg_APropos(LG_Sel)
        L_DefMail_lbl.Text = Lg_Definition_Mail(LG_Sel)

        '------------------------------------------------------------------
        '   On repositionne dans le milieu de la fenetre principale :
        '   - à gauche : Recherche du left de la fenêtre principale + largeur - bord à droite - larg de la page 
        '   - en haut : Recherche du top de la fenetre + hauteur du caption + ligne menu
        '------------------------------------------------------------------
        Me.Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)

        '------------------------------------------------------------------
        '   On s'assure de la couleurs des textes 
        '------------------------------------------------------------------

        L_UserPassword1.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.White)
        L_UserPassword2.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.White)
        L_Login.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.White)

        '------------------------------------------------------------------
        '   Libellés
        '------------------------------------------------------------------
        L_Login.Text = LG_User_Login_(LG_Sel)
        L_UserPassword1.Text = LG_User_Pass1_(LG_Sel)
        L_UserPassword2.Text = LG_User_Pass2_(LG_Sel)
        L_User_Profile.Text = LG_Profile(LG_Sel)

        '------------------------------------------------------------------
        '   On charge les libellés mail
        '------------------------------------------------------------------
        But_Test_Mail.Text = LG_User_Mail_SendMail_(LG_Sel)
        L_TexteAdrMail.Text = LG_User_Mail_Address_(LG_Sel)
        L_TexteAdrSMTP.Text = LG_User_Mail_smtp_(LG_Sel)
        L_TexteNomUtil.Text = LG_User_Mail_User_(LG_Sel)
        L_TexteMDP.Text = LG_User_Mail_Password_(LG_Sel)

        '------------------------------------------------------------------
        '   On charge les privilèges
        '------------------------------------------------------------------
        Combo_privilege.Items.Clear()
        Combo_privilege.Items.Add(LG_User_Admin(LG_Sel))
        Combo_privilege.Items.Add(LG_User_User1(LG_Sel))
        Combo_privilege.Items.Add(LG_User_User2(LG_Sel))

        L_SendMail.Text = ""
        L_SendMail.ForeColor = System.Drawing.Color.White

        '------------------------------------------------------------------
        '   selon le mode (chgt password ou add user) 
        '------------------------------------------------------------------
        But_DelUser.Text = LG_User_DelUser_(LG_Sel)
        If Mode = "ADDUSER" Then
            L_Title.Text = Intercaler_Espaces(Lg_AddUser(LG_Sel))
            But_Valider.Text = LG_Valid(LG_Sel)
            T_Login.Text = ""
            T_User_Password1.Text = ""
            T_User_Password2.Text = ""

            T_Mail_Address.Text = ""
            T_Mail_SMTP.Text = ""
            T_Mail_Password.Text = ""
            T_Mail_User.Text = ""

            But_Valider.Visible = True
            But_Valider.Enabled = True
            But_DelUser.Visible = False

            T_Login.Visible = True
            Combo_Users.Visible = False

            ' dans le cas d'une création d'user, si le premier user gère tous les users 
            If Nb_Users = 0 Then
                Combo_privilege.SelectedIndex = 0
                Privilege_Prec = 0
                Combo_privilege.Enabled = False
            Else
                Combo_privilege.SelectedIndex = 1
                Privilege_Prec = 1
                Combo_privilege.Enabled = True
            End If
        Else
            L_Title.Text = Intercaler_Espaces(Lg_Chg_PassWord(LG_Sel))
            But_Valider.Text = LG_Ok(LG_Sel)
            But_Valider.Enabled = True

            ' The users combo is laid over the login box; T_Login stays hidden but still carries
            ' the login text that Afficher_User fills and Memorize_USer saves.
            Combo_Users.Location = T_Login.Location
            Combo_Users.Width = T_Login.Width

            T_Login.Visible = False
            Combo_Users.Visible = True
            '------------------------------------------------------------------
            '   Alimentation du combo, avec les noms des utilisateurs 
            '------------------------------------------------------------------
            User_sel = User_Selected

            '------------------------------------------------------------------
            '   Mise à jour des champs du formulaires
            '------------------------------------------------------------------
            Afficher_User()

            '------------------------------------------------------------------
            '   Chargement du combo des utilisateurs 
            '------------------------------------------------------------------

            Make_List_User()

        End If
        form_instancied = True

    End Sub

    ''' <summary>
    ''' Rebuilds the login list in table order, so combo index i equals Users index i, which the
    ''' selection and delete handlers rely on.
    ''' </summary>
    Sub Make_List_User()
        Dim i As Integer

        Combo_Users.Items.Clear()

        If Nb_Users > 0 Then
            For i = 0 To Nb_Users - 1
                Combo_Users.Items.Add(Decoder_String(Users(i).login))
            Next
        End If
        If User_sel >= 0 Then
            Combo_Users.SelectedIndex = User_sel
        End If

    End Sub

    ''' <summary>
    ''' Copies the entry at User_sel into the fields; the password goes into both boxes so an
    ''' unchanged record passes the confirmation check in Memorize_USer.
    ''' </summary>
    Sub Afficher_User()
        '------------------------------------------------------------------
        '   affichage des éléments du user sélectionné 
        '------------------------------------------------------------------
        If User_sel = 0 Then
            Combo_privilege.SelectedIndex = 0
            Privilege_Prec = 0
            Combo_privilege.Enabled = False
            But_DelUser.Visible = False
        Else
            Combo_privilege.Enabled = True
            But_DelUser.Visible = True
        End If
        T_Login.Text = Decoder_String(Users(User_sel).login)
        T_User_Password1.Text = Decoder_String(Users(User_sel).User_Password)
        T_User_Password2.Text = T_User_Password1.Text

        T_Mail_Address.Text = Decoder_String(Users(User_sel).Mail_address)
        T_Mail_SMTP.Text = Decoder_String(Users(User_sel).Mail_smtp)
        T_Mail_Password.Text = Decoder_String(Users(User_sel).Mail_PassWord)
        T_Mail_User.Text = Decoder_String(Users(User_sel).Mail_UserName)


        ' Stored privilege 1 maps to index 0, 2 to index 1, and any other value, such as 3 or 0,
        ' to index 2.
        Select Case Users(User_sel).Privilege
            Case 1
                Combo_privilege.SelectedIndex = 0
            Case 2
                Combo_privilege.SelectedIndex = 1
            Case Else
                Combo_privilege.SelectedIndex = 2
        End Select
        Privilege_Prec = Combo_privilege.SelectedIndex

    End Sub
    '---------------------------------------------------------------------------------------------------------
    '   Clic sur "Valider" : 
    '---------------------------------------------------------------------------------------------------------
    Private Sub But_Valider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Valider.Click

        ' Keeping DialogResult at None leaves the form open so the field highlighted in red can be
        ' corrected.
        If Not Memorize_USer() Then
            DialogResult = DialogResult.None
            Exit Sub
        End If

        '------------------------------------------------------------------
        '   cas ou c'est le premier user, on met à jour la fiche de connection (tous les champs) 
        '------------------------------------------------------------------
        If Nb_Users = 1 And Mode = "ADDUSER" Then
            Form1.T_Login.Text = T_Login.Text
            Form1.T_PassWord.Text = T_User_Password1.Text
            Form1.LogUser(False)

            MessageBox.Show(LG_CreationUtilisateur(LG_Sel) & " " & T_Login.Text)
        End If


        ' In edit mode only the entry currently shown is saved here; other entries were saved when
        ' the selection moved away from them.
        DialogResult = DialogResult.OK

        '------------------------------------------------------------------
        '   s'il s'agit d'une modif :
        '   on donne le messgage de confirmation donne par la table 
        '------------------------------------------------------------------
        If Mode <> "ADDUSER" Then
            MsgBox(LG_ModifUserSaveOk(LG_Sel), vbInformation)
        End If

    End Sub

    ''' <summary>
    ''' Checks the fields, turning the first faulty label red and focusing its box, then codes every
    ''' value and writes it into a new slot in add mode or into entry User_sel otherwise. Returns
    ''' False without touching Users on any failed check.
    ''' </summary>
    Function Memorize_USer() As Boolean
        Dim p_login As String
        Dim p_userPass As String
        Dim p_MailAddress As String
        Dim p_MailUser As String
        Dim p_MailPassword As String
        Dim p_MailSMTP As String
        Dim i As Integer
        Dim No_User As Integer

        ' contrôle validité des données 

        If T_Login.Text = "" Or T_Login.Text.ToUpper = "DEMOGZ" Then   ' pas de login OU login qui ne peut être pris car réservé
            L_Login.ForeColor = System.Drawing.Color.Red
            T_Login.Focus()
            Beep()
            Memorize_USer = False
            Exit Function

        Else
            L_Login.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.White)

        End If
        ' pas de password 1 
        If T_User_Password1.Text = "" Then
            L_UserPassword1.ForeColor = System.Drawing.Color.Red
            T_User_Password1.Focus()
            Beep()
            Memorize_USer = False
            Exit Function

        Else
            L_UserPassword1.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.White)
        End If

        '------------------------------------------------------------------
        '   pb de seconf password (mauvais confirmation
        '------------------------------------------------------------------

        If T_User_Password1.Text <> T_User_Password2.Text Then
            L_UserPassword2.ForeColor = System.Drawing.Color.Red
            T_User_Password2.Focus()
            Beep()
            Memorize_USer = False
            Exit Function

        End If
        L_UserPassword2.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.White)

        ' Empty mail fields are stored as "#" by Coder_String and decode back to an empty string.
        p_login = Coder_String(T_Login.Text)
        p_userPass = Coder_String(T_User_Password1.Text)
        p_MailAddress = Coder_String(T_Mail_Address.Text)
        p_MailSMTP = Coder_String(T_Mail_SMTP.Text)
        p_MailUser = Coder_String(T_Mail_User.Text)
        p_MailPassword = Coder_String(T_Mail_Password.Text)

        If Mode = "ADDUSER" Then
            ' on verifie d'abord si doublon 
            If Nb_Users > 0 Then

                For i = 0 To Nb_Users - 1
                    If Decoder_String(Users(i).login).ToUpper = T_Login.Text.ToUpper Then
                        MsgBox(LG_Doublon_Login(LG_Sel), MsgBoxStyle.Critical)
                        L_Login.ForeColor = System.Drawing.Color.Red
                        T_Login.Focus()
                        T_Login.SelectAll()
                        Return False
                    End If
                Next
            End If
            ' The new entry goes at the old count; ReDim Preserve Users(Nb_Users) makes Nb_Users+1
            ' slots, e.g. with 2 users the array spans 0..2 and the new user is written at 2.
            No_User = Nb_Users
            ReDim Preserve Users(Nb_Users)
            ' If nobody is connected yet, the new entry becomes the selected user.
            If User_Selected < 0 Then User_Selected = No_User
            Nb_Users += 1
            If Nb_Users > 1 Then
                MsgBox(String.Format(LG_AddUser_Ok(LG_Sel), T_Login.Text), vbInformation)
            End If
        Else
            No_User = User_sel
        End If
        Users(No_User).login = p_login
        Users(No_User).User_Password = p_userPass
        Users(No_User).Mail_address = p_MailAddress
        Users(No_User).Mail_smtp = p_MailSMTP
        Users(No_User).Mail_UserName = p_MailUser
        Users(No_User).Mail_PassWord = p_MailPassword

        ' Combo index 0..2 is stored as privilege 1..3.
        Users(No_User).Privilege = Combo_privilege.SelectedIndex + 1

        Return True
    End Function

    ''' <summary>
    ''' Adds Str_codeur(p) plus 7 times the position to each character code, wraps above 65535, and
    ''' writes four uppercase hex digits. Example "AB": 65+1+0=66 gives "0042", then 66+2+7=75 gives
    ''' "004B", so the result is "0042004B". Empty input yields "#".
    ''' </summary>
    Function Coder_String(ByVal source As String) As String
        Dim p As Integer
        Dim retour As Integer
        Dim p_car As Char
        Dim i_ As Integer

        Coder_String = ""
        If source <> "" Then

            p = 0
            For i_ = 0 To source.Length - 1
                p_car = source.Substring(i_, 1)
                retour = AscW(p_car) + (Str_codeur(p) + (i_ * 7))
                p += 1
                If p = 20 Then p = 0
                If retour > 65535 Then retour -= 65536
                ' The {0,4:X} format pads with spaces to width 4; these become zeros so every
                ' character takes exactly four digits, which Decoder_String depends on.
                Coder_String &= String.Format("{0,4:X}", CUShort(retour)).Replace(" ", "0")
            Next

        Else
            Coder_String = "#"
        End If

    End Function

    ''' <summary>
    ''' Reverses Coder_String four hex digits at a time, subtracting the same offsets and wrapping
    ''' below zero; "#" and any input whose length is not a multiple of 4 give an empty string.
    ''' </summary>
    Function Decoder_String(ByVal source As String) As String
        Dim p As Integer
        Dim i_ As Integer
        Dim retour As Integer
        Decoder_String = ""
        If source <> "" Then
            If Not source = "#" Then
                ' Length And 3 is the remainder by 4, and Length >> 2 is the number of coded
                ' characters.
                If (source.Length And 3) = 0 Then
                    p = 0
                    For i_ = 0 To (source.Length >> 2) - 1
                        retour = Int32.Parse(source.Substring(i_ * 4, 4), System.Globalization.NumberStyles.HexNumber)

                        retour -= (Str_codeur(p) + (i_ * 7))
                        p += 1
                        If p = 20 Then p = 0
                        If retour < 0 Then retour += 65536
                        Decoder_String &= ChrW(retour)

                    Next
                Else
                    Exit Function
                End If
            End If
        End If

    End Function

    Private Sub But_Test_Mail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Test_Mail.Click
        L_SendMail.ForeColor = System.Drawing.Color.White
        ' All four mail fields are required before a send is attempted.
        If T_Mail_Address.Text = "" Or T_Mail_Password.Text = "" Or T_Mail_SMTP.Text = "" Or T_Mail_User.Text = "" Then
            L_SendMail.Text = LG_ParamMailfail(LG_Sel)
            L_SendMail.ForeColor = System.Drawing.Color.Red
        Else
            L_SendMail.Text = LG_Send_Mail(LG_Sel)
            ' Repaints the label at once so the sending message shows while Envoyer_Mail is being
            ' called from this handler.
            L_SendMail.Refresh()
            ' The test message goes from and to the same typed address, using the typed, uncoded
            ' credentials.
            If Envoyer_Mail(T_Mail_SMTP.Text, T_Mail_User.Text, T_Mail_Password.Text, T_Mail_Address.Text, T_Mail_Address.Text, LG_MailObjectTest(LG_Sel), String.Format(LG_MailMessageTest(LG_Sel), T_Login.Text), "") Then
                L_SendMail.Text = LG_SendMailOk(LG_Sel)
                L_SendMail.ForeColor = System.Drawing.Color.FromArgb(169, 212, 45)
            Else
                L_SendMail.Text = LG_SendMailErr(LG_Sel)
                L_SendMail.ForeColor = System.Drawing.Color.Red
            End If

        End If
    End Sub

    ' les sub qui suivent ne sont utilisées que lors du changement de password (quand l'existant est modifiable) 
    '------------------------------------------------------------------
    '   suppression d'un user
    '------------------------------------------------------------------
    Private Sub But_DelUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_DelUser.Click
        Dim i As Integer
        ' Moves User_Selected along so it still points at the connected user, or sets -1 when that
        ' user is the one deleted.
        If MsgBox(LG_ReallyDelUser(LG_Sel), MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = vbYes Then

            If User_sel = User_Selected Then
                User_Selected = -1
            ElseIf User_sel < User_Selected Then
                User_Selected -= 1
            End If
            ' Later entries shift down one place so Users and the combo keep matching indices; the
            ' array is not resized, only Nb_Users drops.
            If User_sel < Nb_Users - 1 Then
                For i = User_sel To Nb_Users - 2
                    Users(i) = Users(i + 1)
                Next
            End If
            ' Suppresses Combo_Users_SelectedIndexChanged, which would otherwise save the deleted
            ' entry's fields over the entry that moved into its place.
            form_instancied = False
            Combo_Users.Items.RemoveAt(User_sel)

            Nb_Users -= 1
            ' Shows the previous entry; since entry 0 has no delete button, User_sel is at least 1
            ' before this and at least 0 after.
            User_sel -= 1
            Combo_Users.SelectedIndex = User_sel
            Afficher_User()
            form_instancied = True

        End If
    End Sub


    '------------------------------------------------------------------
    '  changement du user sélectionné 
    '  a l'init du form, on ne doit pas entrer dans la fonction donc 
    '       form_instancied = false  =>  memorisation du user à l'init
    '------------------------------------------------------------------
    Private Sub Combo_Users_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Users.SelectedIndexChanged
        If Not form_instancied Then
            Exit Sub
        End If
        '------------------------------------------------------------------
        '   on sauvegarde le user avant de changer 
        '------------------------------------------------------------------

        If Not Memorize_USer() Then
            form_instancied = False
            Combo_Users.SelectedIndex = User_sel
            form_instancied = True
            Exit Sub
        End If

        ' The flag stays cleared while Afficher_User sets Combo_privilege, so the privilege
        ' handler does not prompt for a mere display change.
        form_instancied = False

        User_sel = Combo_Users.SelectedIndex
        Afficher_User()
        form_instancied = True
    End Sub

    ''' <summary>
    ''' Focus is set in Shown, once the controls are visible, rather than in Load.
    ''' </summary>
    Private Sub Form_Add_User_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Mode = "ADDUSER" Then
            T_Login.Focus()
        Else
            But_Valider.Focus()
        End If
    End Sub

    Private Sub But_Quit_GotFocus(sender As Object, e As EventArgs)
        Panel_AproposUtil.Select()
    End Sub

    '------------------------------------------------------------------
    '   si le privilege est enlevé à l'user qui est l'user connecté, on donne un msg 
    '       et on redonne le privilege admin 
    '------------------------------------------------------------------
    Private Sub Combo_privilege_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_privilege.SelectedIndexChanged
        If Not form_instancied Then
            Exit Sub
        End If
        ' A confirmation is asked only when the connected user, whose stored privilege is 1, is
        ' moved off index 0; answering No restores Privilege_Prec, and that restore re-enters this
        ' handler.
        If Mode = "EDITUSER" Then
            If User_sel >= 0 Then
                If User_sel = User_Selected Then
                    If Users(User_sel).Privilege = 1 Then
                        If Not Combo_privilege.SelectedIndex = 0 Then
                            If MsgBox(LG_Del_Privilege(LG_Sel), vbCritical Or vbYesNo) = vbNo Then
                                Combo_privilege.SelectedIndex = Privilege_Prec
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Recorded after every change, whether accepted or restored.
        Privilege_Prec = Combo_privilege.SelectedIndex
    End Sub

    Private Sub Form_Add_User_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape sets Cancel without calling Memorize_USer, so edits to the entry shown are not
        ' saved.
        If e.KeyCode = Keys.Escape Then DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
