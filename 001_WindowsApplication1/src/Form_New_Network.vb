''' <summary>
''' Shows a dialog for naming a new network, placed against Form1's right edge and filled with
''' localized energy-type choices and labels on Load. The name box filters typed characters. Enter
''' with a non-empty name returns OK, while Escape, caught at form level, returns Cancel.
''' </summary>
Public Class Form_New_Network

#Region " Private event "

    ''' <summary>
    ''' Initialisations on Load
    ''' </summary>
    Private Sub Form_NewNetwork_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Lets the form's KeyDown see Escape even while the name box has focus.
        Me.KeyPreview = True

        'Form Location
        Me.Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        ' Matching the header width keeps the right edge at Form1's right edge minus the border.
        ' For example, Left 100, Width 800, border 8 and panel 300 give X = 592.
        Me.Width = Panel_Header.Width

        CB_Res_Energy1.Items.Clear()
        CB_Res_Energy1.Items.Add(LG_Energy_Type(LG_Sel, 0))
        CB_Res_Energy1.Items.Add(LG_Energy_Type(LG_Sel, 4))
        CB_Res_Energy1.SelectedIndex = 0

        CB_Res_Energy2.Items.Clear()
        CB_Res_Energy2.Items.Add(LG_Energy_Type(LG_Sel, 0))
        CB_Res_Energy2.Items.Add(LG_Energy_Type(LG_Sel, 1))
        CB_Res_Energy2.Items.Add(LG_Energy_Type(LG_Sel, 2))
        CB_Res_Energy2.Items.Add(LG_Energy_Type(LG_Sel, 3))
        CB_Res_Energy2.Items.Add(LG_Energy_Type(LG_Sel, 4))
        CB_Res_Energy2.Items.Add(Lg_Aucune(LG_Sel))
        ' Index 4 is energy type 4; the "none" entry sits at index 5.
        CB_Res_Energy2.SelectedIndex = 4

        L_Energy1_Title.Text = LG_Sel_Energy1_Title(LG_Sel)
        L_Energy2_Title.Text = LG_Sel_Energy2_Title(LG_Sel)
        L_Info_Energy1.Text = LG_Sel_Energy1_Info(LG_Sel)
        L_Info_Energy2.Text = LG_Sel_Energy2_Info(LG_Sel)
        L_EnergyType_Info.Text = LG_Sel_EnergyType_Info(LG_Sel)

    End Sub

    Private Sub Form_NewNetwork_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown

        ' Selecting the preset text lets the first keystroke replace it.
        L_inputname_New.SelectAll()
        L_inputname_New.Focus()

    End Sub

    ''' <summary>
    ''' Retrieve info : INPUT NAME
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles L_inputname_New.KeyPress

        'restriction caractère
        If e.KeyChar = """"c Or e.KeyChar = "/"c Or e.KeyChar = "\"c Or e.KeyChar = "*"c Or e.KeyChar = "?"c Or e.KeyChar = "<"c Or e.KeyChar = ">"c Or e.KeyChar = "|"c Or e.KeyChar = ":"c Then
            ' Drops the keystroke, so characters Windows forbids in file names never reach the
            ' name.
            e.Handled = True
        End If

        If e.KeyChar = Chr(13) Then

            ' An empty name keeps the dialog open and shows a prompt instead.
            If L_inputname_New.Text = "" Then
                L_Commentaire_New.Text = LG_Commentaire(LG_Sel)
            Else
                ' When the form is shown modally, setting DialogResult closes it.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                e.Handled = True
                L_Commentaire_New.Text = ""
            End If

        End If

    End Sub
   
#End Region

    Private Sub Form_NewNetwork_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel
        End If

    End Sub

End Class
