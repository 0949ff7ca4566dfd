''' <summary>
''' Sets the clock of the selected group's master to the PC time. The only frame that carries the
''' clock is the configuration frame of the synchronisation, so the master's configuration is
''' flagged and the group is synchronised over the network.
''' </summary>
Public Class Form_Set_Date

    Private Sub Form_Set_Date_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' With KeyPreview set, Escape reaches Form_Set_Date_KeyDown even while a button has the
        ' focus.
        Me.KeyPreview = True
        ' The form is aligned with the right edge of Form1 inside its border, and placed 55 px
        ' below Form1's caption.
        Me.Location = New Point(My.Forms.Form1.Left + My.Forms.Form1.Width - Variables_Globales.W_border - Panel_Header.Width, My.Forms.Form1.Top + Variables_Globales.H_Caption + 55)
        Me.Width = Panel_Header.Width
        L_Title.Text = Intercaler_Espaces(LG_SetDate_Title(LG_Sel))
        But_Quit.Text = LG_Cancel(LG_Sel)
        But_Ok.Text = LG_Envoyer_Date(LG_Sel)
        L_Status.Text = ""
        But_Ok.Enabled = True
        ' The label is filled at once instead of waiting for the first tick.
        Timer1_Tick(Nothing, Nothing)
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        L_Date_PC.Text = LG_Date_PC(LG_Sel) & " " & Date.Now.ToString("dd/MM/yyyy HH:mm:ss")
    End Sub

    Private Sub But_Ok_Click(sender As Object, e As System.EventArgs) Handles But_Ok.Click
        But_Ok.Enabled = False
        L_Status.ForeColor = Color.White
        L_Status.Text = LG_Sending_Date(LG_Sel)
        L_Status.Refresh()
        ' Plug 0 is the group's master. The flag makes Form_Send2GZ upload its configuration,
        ' which carries the clock.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_Cfg = True
        Form_Send2GZ.Sync_Res = ResGZ_sel
        Form_Send2GZ.Sync_Group = GroupGZ_sel
        Form_Send2GZ.Com_Type = "LAN"
        Form_Send2GZ.ShowDialog()
        ' The result is read back from the flag: the clock counts as sent only if the upload
        ' cleared it.
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_Cfg = False Then
            L_Status.ForeColor = Color.FromArgb(169, 212, 45)
            L_Status.Text = LG_Date_Master_OK(LG_Sel)
        Else
            L_Status.ForeColor = Color.Red
            L_Status.Text = LG_Date_Master_KO(LG_Sel)
        End If
        But_Ok.Enabled = True
    End Sub

    Private Sub Form_Set_Date_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This stops the ticks from updating a label on a closing form.
        Timer1.Stop()
    End Sub

    Private Sub Form_Set_Date_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
