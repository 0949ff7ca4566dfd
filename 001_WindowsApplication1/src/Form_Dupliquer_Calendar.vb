' Prepares a dialog for duplicating calendar entries. On load it places itself near the right edge
' of Form1, sizes itself to Panel_Header, and fills its labels, buttons and seven weekday check
' boxes with text for language LG_Sel. Every weekday box starts checked. Escape cancels the
' dialog.
Imports System.IO.Path
Imports System.Math
Imports System.Drawing.Drawing2D
Public Class Form_Dupliquer_Calendar

    Private Sub Form_Dupliquer_Calendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Lets the form's KeyDown see Escape even while a child control has focus.
        Me.KeyPreview = True

        ' The form's right edge sits W_border inside Form1's right edge, and its top sits
        ' H_Caption plus 55 pixels below Form1's top.
        Me.Location = New Point(My.Forms.Form1.Left + My.Forms.Form1.Width - W_border - Panel_Header.Width, My.Forms.Form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width

        'Header

        L_Title.Text = Intercaler_Espaces(LG_Calendar_Dupliquer_Title(LG_Sel))

        Label1.Text = LG_Calendar_Dupliquer1(LG_Sel)
        Label2.Text = LG_Calendar_Dupliquer2(LG_Sel)
        Button2.Text = LG_Cancel(LG_Sel)
        Button1.Text = LG_Dupliquer(LG_Sel)
        Check_NoHolidays.Text = LG_Dupliquer_NoHolidays(LG_Sel)


        Check_Lun.Text = LG_DayOfWeek(LG_Sel, 1)
        Check_Lun.Checked = True
        Check_Mar.Text = LG_DayOfWeek(LG_Sel, 2)
        Check_Mar.Checked = True
        Check_Mer.Text = LG_DayOfWeek(LG_Sel, 3)
        Check_Mer.Checked = True
        Check_Jeu.Text = LG_DayOfWeek(LG_Sel, 4)
        Check_Jeu.Checked = True
        Check_Ven.Text = LG_DayOfWeek(LG_Sel, 5)
        Check_Ven.Checked = True
        Check_Sam.Text = LG_DayOfWeek(LG_Sel, 6)
        Check_Sam.Checked = True
        ' Check_Dim takes day index 0, while the six boxes above take 1 to 6.
        Check_Dim.Text = LG_DayOfWeek(LG_Sel, 0)
        Check_Dim.Checked = True

        Label3.Text = LG_Effect_Dup(LG_Sel)
        Label4.Text = LG_Effect_jrsferies(LG_Sel)

        Label5.Text = LG_filtre_Dup(LG_Sel)
    End Sub


    Private Sub Form_Dupliquer_Calendar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' When the form is shown with ShowDialog, this closes it and returns Cancel to the
            ' caller.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

End Class
