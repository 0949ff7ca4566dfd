''' <summary>
''' Asks for a new calendar name and, when several calendar groups exist, the group to copy it into.
''' It closes with OK only when the name is non-empty and no matching .cfg file exists in that
''' group's folder. The `index` field holds the chosen group: Load presets it, the combo box updates
''' it, and `Bouton_OK` reads it.
''' </summary>
Public Class Form_Copy_Calendar
    Public index As Integer = 0
    Private Sub Form_Copy_Calendar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The form sees key presses before its controls, so its KeyDown can handle Escape and
        ' Enter even while TextBox1 has focus.
        Me.KeyPreview = True
        Me.Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width

        L_Nom.Text = LG_Nom_(LG_Sel)
        L_CalList.Text = LG_CalListCopy(LG_Sel)

        ' If no group lists Calendar_Name, `index` stays 0; if several do, the last matching group
        ' wins.
        Dim i, t As Integer : index = 0
        If Calendar_Groups_Count > 1 Then
            Combo_CalList.Items.Clear()
            For t = 0 To Calendar_Groups_Count - 1
                Combo_CalList.Items.Add(Calendar_Groups(t).Name)
                If Calendar_Groups(t).Count > 0 Then
                    For i = 0 To Calendar_Groups(t).Count - 1
                        If Calendar_Name = Calendar_Groups(t).Calendar_Infos(i).Path Then
                            index = t
                        End If
                    Next
                End If
            Next
            Combo_CalList.SelectedIndex = index
            L_CalList.Visible = True
            Combo_CalList.Visible = True
        Else
            ' With one group or none, `index` stays 0, so `Bouton_OK` uses group 0.
            L_CalList.Visible = False
            Combo_CalList.Visible = False
        End If


    End Sub


    'Sanitization du tag
    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress


        ' These characters are not allowed in Windows file names, and the text becomes part of a
        ' file path in `Bouton_OK`.
        If e.KeyChar = """" Or e.KeyChar = "/" Or e.KeyChar = "\" Or e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "<" Or e.KeyChar = ">" Or e.KeyChar = "|" Or e.KeyChar = ":" Then

            e.Handled = True
            Exit Sub
        End If

    End Sub

    Private Sub Form_Copy_Calendar_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Selecting the text lets typing replace it at once.
        TextBox1.SelectAll()
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Bouton_OK()

    End Sub
    Public Sub Bouton_OK()

        ' For example, group path "C:\Cal" and text "Work" give "C:\Cal\Work.cfg".
        Dim path As String = Calendar_Groups(index).Path & "\" & TextBox1.Text & ".cfg"

        If IO.File.Exists(path) Or TextBox1.Text = "" Then
            ' The dialog stays open, so the user can pick another name.
            Beep()
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub Combo_CalList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Combo_CalList.SelectedIndexChanged
        index = Combo_CalList.SelectedIndex
    End Sub

    Private Sub Form_Copy_Calendar_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        If e.KeyCode = Keys.Enter Then
            Bouton_OK()
        End If

    End Sub


End Class
