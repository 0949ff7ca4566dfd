''' <summary>
''' Lets the user email the currently selected consumption data as a CSV attachment to an address
''' they can edit. Load places the form against form1's right edge, fills the localized labels and
''' prefills the recipient from the selected user's stored mail address. Sending writes the CSV,
''' reads that user's mail settings through Form_Add_User.Decoder_String and passes them, with the
''' file path, to Envoyer_Mail. NomFichier is shared with FormClosing, which deletes the written
''' file when the form closes.
''' </summary>
Public Class Form_SendMailFile
    Dim NomFichier As String
    Private Sub Form_SendMailFile_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' NomFichier stays empty until a send is attempted, so closing without sending deletes
        ' nothing; delete errors are ignored so closing always goes ahead.
        If NomFichier <> "" Then
            Try
                System.IO.File.Delete(NomFichier)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Form_SendMailFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' KeyPreview lets the form's KeyDown handler see Escape even when a child control has
        ' focus.
        Me.KeyPreview = True
        Me.Location = New Point(form1.Left + form1.Width - W_border - Panel_Header.Width, form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width

        L_Title.Text = Intercaler_Espaces(LG_Actions_Conso2(LG_Sel))

        L_AddMail.Text = LG_User_Mail_Address_2(LG_Sel)
        Label1.Text = ""

        But_Send.Text = LG_Envoyer(LG_Sel)

        ' A negative index means no user is selected, so the form closes before the recipient
        ' field is read.
        If User_Selected < 0 Then
            Me.Close()
            Exit Sub
        End If

        T_Mail.Text = Form_Add_User.Decoder_String(Users(User_Selected).Mail_address)
        T_Mail.SelectAll()
        NomFichier = ""
        But_Send.Enabled = True
    End Sub


    Private Sub But_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Send.Click
        Dim UserAdr As String
        Dim UserMDP As String
        Dim ADR_smtp As String
        Dim Label As String
        Dim ADR_Mail As String

        ' The file is named after the selected RGZ entry, e.g. Name "A" gives
        ' Folder_Files\MySelviVik\A.csv, and it is rewritten on each click.
        NomFichier = Folder_Files + "\MySelviVik\" + RGZ(ResGZConso_sel).Name + ".csv"
        Save_Conso_Csv(NomFichier)

        UserAdr = Form_Add_User.Decoder_String(Users(User_Selected).login)

        Label = Form_Add_User.Decoder_String(Users(User_Selected).Mail_UserName)

        ADR_smtp = Form_Add_User.Decoder_String(Users(User_Selected).Mail_smtp)
        ADR_Mail = Form_Add_User.Decoder_String(Users(User_Selected).Mail_address)

        UserMDP = Form_Add_User.Decoder_String(Users(User_Selected).Mail_PassWord)

        Dim UserPassword As String = Form_Add_User.Decoder_String(Users(User_Selected).User_Password)

        Label1.Text = LG_Send_Mail(LG_Sel)
        Label1.Refresh()
        ' The button is disabled and repainted before the blocking send, so the user sees progress
        ' and cannot click twice.
        But_Send.Enabled = False
        But_Send.Refresh()

        If Envoyer_Mail(ADR_smtp, Label, UserMDP, ADR_Mail, T_Mail.Text, _
                        String.Format(LG_MailObjectConso(LG_Sel), RGZ(ResGZConso_sel).Name), _
                        String.Format(LG_MailMessageConso(LG_Sel), UserAdr, RGZ(ResGZConso_sel).Name), _
                        NomFichier) = True Then
            MsgBox(LG_SendMailOk(LG_Sel), MsgBoxStyle.Information)
            Me.Close()
        Else
            MsgBox(LG_SendMailErr(LG_Sel), MsgBoxStyle.Information)
            ' The button is re-enabled so the user can retry; the CSV stays on disk until the form
            ' closes.
            But_Send.Enabled = True
            Label1.Text = ""
        End If
    End Sub

    Private Sub But_Quit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        L_AddMail.Select()
    End Sub

    Private Sub Form_SendMailFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

End Class
