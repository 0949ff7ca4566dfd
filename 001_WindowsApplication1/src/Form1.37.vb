''' <summary>
''' Calendar tab: stepping between weeks (repeating while a button is held), jumping to a picked
''' week, duplicating the shown week and importing a calendar.
''' </summary>
Partial Public Class Form1
    ''' <summary>
    ''' Direction of the held button, -1 for previous and +1 for next. It is set on MouseDown and
    ''' read again on each timer tick, so the repeat keeps the same direction.
    ''' </summary>
    Private Week_Step As Integer

    ''' <summary>
    ''' Moves the shown week by Pas within weeks 0 to 158; False at a bound.
    ''' </summary>
    Private Function Step_Calendar_Week(ByVal Pas As Integer) As Boolean
        ' Weeks run from 0 to 158. For example, week 157 with Pas +1 gives 158 and moves. Week 158
        ' with +1 clamps back to 158, so the function returns False without redrawing.
        Dim Semaine As Integer = Math.Min(Math.Max(Calendar_WeekSel + Pas, 0), 158)
        If Semaine = Calendar_WeekSel Then Return False
        Calendar_WeekSel = Semaine
        But_Week_Prev.Enabled = (Calendar_WeekSel > 0)
        But_Week_Next.Enabled = (Calendar_WeekSel < 158)
        ' The date shown is the calendar's start plus 7 days per week. The True argument also
        ' redraws the week through Aff_Week.
        DTP_Calendar_Set(Calendar_DateDébut.AddDays(Calendar_WeekSel * 7), True)
        ' The result is True only when the new week lies strictly inside the range. Stepping from
        ' week 1 down to 0 moves the week but returns False, so no repeat starts or the running
        ' one stops.
        Return Calendar_WeekSel > 0 And Calendar_WeekSel < 158
    End Function

    Private Sub But_Week_MouseDown(sender As Object, e As MouseEventArgs) Handles But_Week_Prev.MouseDown, But_Week_Next.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        Week_Step = If(sender Is But_Week_Prev, -1, 1)
        ' The 400 ms first interval delays the repeat after a single click. If the first step
        ' already reaches a bound, the timer is never started.
        If Step_Calendar_Week(Week_Step) Then
            Timer_CalendarRepeat.Interval = 400
            Timer_CalendarRepeat.Start()
        End If
    End Sub

    Private Sub But_Week_MouseUp(sender As Object, e As MouseEventArgs) Handles But_Week_Prev.MouseUp, But_Week_Next.MouseUp
        Timer_CalendarRepeat.Stop()
    End Sub

    ''' <summary>
    ''' Stops by itself at a bound: the held button is then disabled and sends no MouseUp.
    ''' </summary>
    Private Sub Timer_CalendarRepeat_Tick(sender As Object, e As EventArgs) Handles Timer_CalendarRepeat.Tick
        ' After the first delay, the repeat speeds up to one step every 150 ms.
        Timer_CalendarRepeat.Interval = 150
        If Not Step_Calendar_Week(Week_Step) Then Timer_CalendarRepeat.Stop()
    End Sub

    Private Sub MonthCalendar1_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        ' DTP_Calendar_Event_EN is False while DTP_Calendar_Set moves the pickers, so that change
        ' is ignored here.
        If Not DTP_Calendar_Event_EN Or Cal_sel < 0 Then Exit Sub
        ' The picked day becomes a week index by whole-week division. A day 17 days after the
        ' start gives 17 \ 7 = 2. The step is that week minus the current one, and
        ' Step_Calendar_Week clamps it to 0..158.
        Step_Calendar_Week((e.Start.Date - Calendar_DateDébut.Date).Days \ 7 - Calendar_WeekSel)
    End Sub

    ''' <summary>
    ''' Copies the shown week onto the following weeks the dialog asks for, on its checked days,
    ''' leaving out the holidays when asked.
    ''' </summary>
    Private Sub Actions_Cal_Edit_Duplicate_Click(sender As Object, e As EventArgs) Handles Actions_Cal_Edit_Duplicate.Click, But_Duplicate_Week_Cal.Click
        ' Week 158 is the last one, so there is no following week to copy onto.
        If Cal_sel < 0 Or Calendar_WeekSel = 158 Or Privilege <> 1 Then Exit Sub
        Form_Mask.Set_WinMask(Me, Form_Dupliquer_Calendar)
        If Form_Mask.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim Jours() As CheckBox = {Form_Dupliquer_Calendar.Check_Lun, Form_Dupliquer_Calendar.Check_Mar, Form_Dupliquer_Calendar.Check_Mer, Form_Dupliquer_Calendar.Check_Jeu, Form_Dupliquer_Calendar.Check_Ven, Form_Dupliquer_Calendar.Check_Sam, Form_Dupliquer_Calendar.Check_Dim}
        ' The count is capped at the weeks that remain. From week 150 with 20 asked, only 8 are
        ' copied, onto weeks 151 to 158.
        Dim Nb_Semaines As Integer = Math.Min(CInt(Form_Dupliquer_Calendar.NumericUpDown1.Value), 158 - Calendar_WeekSel)
        If Nb_Semaines <= 0 Then Exit Sub
        For w As Integer = Calendar_WeekSel + 1 To Calendar_WeekSel + Nb_Semaines
            For d As Integer = 0 To 6
                If Not Jours(d).Checked Then Continue For
                If Form_Dupliquer_Calendar.Check_NoHolidays.Checked And Nb_Jours_fériés > 0 Then
                    ' Holidays are held as the Ticks of their midnight. Only the first
                    ' Nb_Jours_fériés entries of the array are searched.
                    If Array.IndexOf(Jours_Feriés, Calendar_DateDébut.Date.AddDays(7 * w + d).Ticks, 0, Nb_Jours_fériés) >= 0 Then Continue For
                End If
                ' Each day holds 96 slots, one per quarter-hour. This matches ThisDay_QH = hour *
                ' 4 + minute \ 15.
                For q As Integer = 0 To 95
                    Calendar(w, d, q) = Calendar(Calendar_WeekSel, d, q)
                Next
            Next
        Next
        Calendar_Modified = True
        Calendar_DateModification = Date.Now
        Calendar_WeekEnd = 0
        ' The scan finds the last week with bit 0 set in any slot, searching back from week 158.
        ' It stops at the first week found. When nothing is found, Calendar_WeekEnd stays 0.
        For w As Integer = 158 To 0 Step -1
            For d As Integer = 0 To 6
                For q As Integer = 0 To 95
                    If (Calendar(w, d, q) And &H1) = 1 Then Calendar_WeekEnd = Math.Max(Calendar_WeekEnd, w)
                Next
            Next
            If Calendar_WeekEnd > 0 Then Exit For
        Next
        ' The date is the last day of the week found. For example, Calendar_WeekEnd 2 gives the
        ' start plus 20 days.
        Calendar_DateLastAction = Calendar_DateDébut.AddDays(7 * Calendar_WeekEnd + 6)
        ' Keeps the list entry in step with the calendar that is open.
        Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Date_LastAction = Calendar_DateLastAction
        Aff_Calendar_info()
        Gz_Calendar_Modified(Calendar_DateDébut, Calendar_WeekSel + 1, Nb_Semaines)
        Control_Expiration_Date()
        Trace_Calendar(False)
        Panel_Calendar.Invalidate()
    End Sub

    ''' <summary>
    ''' The counterpart of the export: a .mgzcal file joins the selected group as a calendar.
    ''' </summary>
    Private Sub Actions_Cal_Import_Click(sender As Object, e As EventArgs) Handles Actions_Cal_Import.Click, But_Actions_Calendar_Import.Click
        Panel_OptionsActionsCalTreeView.Visible = False
        If GroupCal_sel < 0 Then Exit Sub
        ' Unsaved edits are written first, because the import ends by moving the tree's selection
        ' to the new calendar.
        If Calendar_Modified AndAlso Cal_sel <> -1 Then
            Save_Calendrier(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path)
        End If
        Dim Open_Dlg As New OpenFileDialog
        Open_Dlg.RestoreDirectory = True
        Open_Dlg.InitialDirectory = Folder_Import_Export
        Open_Dlg.Filter = "Fichiers calendrier|*.mgzcal"
        If Open_Dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Import_Calendar(Open_Dlg.FileName)
    End Sub

    Public Sub Import_Calendar(ByVal Fichier As String)
        Dim date_Deb As Long
        Dim Week_Count As Integer
        Dim Params As Byte

        ' The same reader as the list uses both checks the file and returns its start date, week
        ' count and parameters.
        If Not Load_Calendrier_Info(Fichier, date_Deb, Week_Count, Params) Then
            MsgBox(LG_Import_Err(LG_Sel), MsgBoxStyle.Critical, LG_Attention(LG_Sel))
            Exit Sub
        End If
        Dim Nom As String = IO.Path.GetFileNameWithoutExtension(Fichier)
        ' The calendar keeps the imported file's name, with the .cfg extension. An existing name
        ' is refused rather than overwritten.
        Dim Chemin As String = Calendar_Groups(GroupCal_sel).Path & "\" & Nom & ".cfg"
        If IO.File.Exists(Chemin) Then
            MsgBox(LG_Cal_Goublon(LG_Sel), MsgBoxStyle.Critical, LG_Attention(LG_Sel))
            Exit Sub
        End If
        IO.File.Copy(Fichier, Chemin)
        ' The folder is remembered only after a successful copy.
        Folder_Import_Export = IO.Path.GetDirectoryName(Fichier)
        ' The array entry and the tree node are appended together, so the group's array and its
        ' tree stay index for index.
        With Calendar_Groups(GroupCal_sel)
            .Count += 1
            ReDim Preserve .Calendar_Infos(0 To .Count - 1)
            .Calendar_Infos(.Count - 1).Path = Chemin
            .Calendar_Infos(.Count - 1).Name = Nom
            .Calendar_Infos(.Count - 1).Date_Début = New DateTime(date_Deb)
            ' For example, a Week_Count of 3 gives the start date plus 20 days.
            .Calendar_Infos(.Count - 1).Date_LastAction = .Calendar_Infos(.Count - 1).Date_Début.AddDays(7 * (Week_Count - 1) + 6)
            .Calendar_Infos(.Count - 1).params = Params
        End With
        Dim Noeud As New TreeNode(Nom)
        Noeud.ImageIndex = 5
        Noeud.SelectedImageIndex = 5
        ' Group nodes are in the same order as Calendar_Groups, so GroupCal_sel also indexes the
        ' tree.
        TV_Calendriers.Nodes(GroupCal_sel).Nodes.Add(Noeud)
        TV_Calendriers.SelectedNode = Noeud
        Set_But_Action_Cal()
        AdaptAffichageCalendriers()
        CheckIfNewInstall()
    End Sub
End Class
