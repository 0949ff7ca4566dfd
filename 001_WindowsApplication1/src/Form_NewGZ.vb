''' <summary>
''' Collects a name in a small dialog placed at Form1's right edge, below its caption. Typed
''' file-name-reserved characters are dropped, Enter accepts a non-empty name and Escape cancels,
''' each by setting DialogResult.
''' </summary>
Public Class Form_NewGZ

    Private Sub Form_NewGZ_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyDown see Escape even while the text box has focus.
        Me.KeyPreview = True
        '----------------------------------------------
        Me.Location = New Point(My.Forms.Form1.Left + My.Forms.Form1.Width - Variables_Globales.W_border - Panel_Header.Width, My.Forms.Form1.Top + Variables_Globales.H_Caption + 55)
        ' Uses the same Panel_Header width the location subtracts, so the right edge sits inside
        ' Form1's border.
        Me.Width = Panel_Header.Width
    End Sub

    Private Sub Form_NewGZ_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Selecting first means typing replaces any preset name.
        L_inputname_New.SelectAll()
        L_inputname_New.Focus()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles L_inputname_New.KeyPress
        ' Drops characters Windows forbids in file names, but only as they are typed.
        If e.KeyChar = """" Or e.KeyChar = "/" Or e.KeyChar = "\" Or e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "<" Or e.KeyChar = ">" Or e.KeyChar = "|" Or e.KeyChar = ":" Then
            e.Handled = True
        End If
        '-------------------
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' An empty name shows the localized message and keeps the dialog open.
            If L_inputname_New.Text = "" Then
                L_Commentaire_New.Text = Langue.LG_Commentaire(Langue.LG_Sel)
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                e.Handled = True
                L_Commentaire_New.Text = ""
            End If
        End If
    End Sub

    Private Sub Form_NewGZ_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub
    
End Class
