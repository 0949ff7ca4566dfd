' Edits a weekly schedule for the selected week of the three-dimensional Calendar array (week
' 0–158, day 0–6, quarter-hour 0–95), where bit 0 of each cell marks it active, and paints it into
' Calendar_Bitmap. A press stores both corners of a rectangle selection and the button in shared
' fields, a drag moves the end corner, and each step calls Trace_Calendar to preview the
' selection. On release the rectangle is written into Calendar, the last active week and the range
' of changed weeks are worked out, and Gz_Calendar_Modified flags every linked RGZ entry for
' upload. Menu buttons move Calendar_WeekSel, toggle the previous/next buttons and hand the week's
' start date to DTP_Calendar_Set.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Calendar work"

    ''' <summary>
    ''' Redraws the whole grid into Calendar_Bitmap and shows it in Pic_Calendar. Cell colour comes
    ''' from the live selection while a drag is in progress, otherwise from bit 0 of the stored
    ''' cell, then from the work-day mask, the holiday flag and the work-hours window. mouse_down
    ''' only affects the palette choice.
    ''' </summary>
    Public Sub Trace_Calendar(ByVal mouse_down As Boolean)
        Dim pen_white As New Pen(Color.White)
        Dim gray_brush As New SolidBrush(Color.FromArgb(239, 239, 239))
        Dim calendar_brush As New SolidBrush(Color.FromArgb(112, 112, 112))
        Dim Cal_back2 As New SolidBrush(Color.FromArgb(150, 61, 69, 102))

        ' The Graphics and every pen, brush and font created in this method are disposed at the
        ' end; the bitmap itself stays owned by the form.
        Dim grh As Graphics = System.Drawing.Graphics.FromImage(Calendar_Bitmap)
        Dim calendar_brush2 As Brush

        Dim font As Font
        Dim ThisHourEnd As Integer
        Dim ThisHourStart As Integer
        Dim ThisDay As Integer
        Dim ThisDayEnd As Integer
        Dim ThisDayStart As Integer

        Dim Cal_Back_Actif As New SolidBrush(Color.FromArgb(169, 212, 45))
        Dim Cal_BackPart_Actif As New SolidBrush(Color.FromArgb(106, 167, 235))
        Dim black_brush As New SolidBrush(Color.White)
        Dim Cal_Back As Brush

        Dim pen As New Pen(Color.FromArgb(220, 220, 255))
        Dim copy_pen As New Pen(Color.FromArgb(61, 69, 102))

        Dim Cal_BackTravail As SolidBrush
        Dim Cal_BackFerie As SolidBrush
        Dim Cal_BackTravailS As SolidBrush

        ' Fleche du haut de la case courante
        Dim fleche As New TextureBrush(My.Resources.fleche_thishour)
        ' Traits en pointillé
        Dim Array() As Single
        ' A dash pattern of {1, 1} draws one pixel on and one pixel off, giving the dotted
        ' quarter-hour lines.
        ReDim Array(1)
        Array(0) = 1.0
        Array(1) = 1.0
        Dim dashPen As System.Drawing.Pen
        dashPen = New System.Drawing.Pen(System.Drawing.Color.FromArgb(239, 239, 239), 1.0F)
        dashPen.DashPattern = Array

        ' WidthH is the width of the left hour column. WidthQ is the row height: 6 px per quarter,
        ' so 24 px per hour.
        Const WidthH As Integer = 46
        Dim WidthQ As Integer = 6

        font = New Font("Roboto", 10)

        grh.FillRectangle(gray_brush, 0, 0, Pic_Calendar.Width, Pic_Calendar.Height)

        ' Weeks past the last active week are drawn in a greyed palette, except while the mouse is
        ' held down, so a drag always shows the normal colours.
        If (Calendar_WeekSel > Calendar_WeekEnd) AndAlso (mouse_down = False) Then
            calendar_brush2 = New SolidBrush(Color.FromArgb(190, 190, 190))
            Cal_BackTravail = New SolidBrush(Color.FromArgb(204, 204, 204))
            Cal_BackFerie = New SolidBrush(Color.FromArgb(200, 170, 175))
            Cal_BackTravailS = New SolidBrush(Color.FromArgb(204, 190, 195))
        Else
            Cal_BackTravail = New SolidBrush(Color.White)
            calendar_brush2 = New SolidBrush(Color.FromArgb(234, 234, 234))
            Cal_BackTravailS = New SolidBrush(Color.FromArgb(255, 220, 225))
            Cal_BackFerie = New SolidBrush(Color.FromArgb(235, 200, 205))
        End If

        Cal_Back = calendar_brush2

        ' Orders the selection corners so the loop bounds run upward whichever way the user
        ' dragged. Equal values fall to the Else branch, which gives the same result.
        If Calendar_MouseDown <> MouseButtons.None Then
            If Calendar_Week_Start_Sel < Calendar_Week_End_Sel Then
                ThisDayStart = Calendar_Week_Start_Sel
                ThisDayEnd = Calendar_Week_End_Sel
            Else
                ThisDayStart = Calendar_Week_End_Sel
                ThisDayEnd = Calendar_Week_Start_Sel
            End If
            If Calendar_Quart_Start_Sel < Calendar_Quart_End_Sel Then
                ThisHourStart = Calendar_Quart_Start_Sel
                ThisHourEnd = Calendar_Quart_End_Sel
            Else
                ThisHourStart = Calendar_Quart_End_Sel
                ThisHourEnd = Calendar_Quart_Start_Sel
            End If
        End If

        ' One bit per day column: day 0 tests bit 0 of Calendar_Work_Week, day 1 tests bit 1, and
        ' so on up to day 6.
        Dim work_mask As Byte = &H1
        For ThisDay = 0 To 6
            For ThisHour = 0 To 95
                ' Quarter index to hour, for example quarter 33 gives 8.
                Dim HourInt As Integer = Fix(ThisHour / 4)
                ' The last quarter of each hour is only 5 px tall, so a 1 px line of the grey
                ' background is left between hours.
                If ThisHour Mod 4 <> 3 Then
                    WidthQ = 6
                    ' The left header column is one strip for all days, so it is painted only
                    ' during the day 0 pass.
                    If ThisDay = 0 Then
                        If ThisDay_JS >= 0 Then
                            ' While ThisDay_JS is not negative, the row ThisDay_QH gets the arrow
                            ' texture instead of the plain background.
                            If ThisDay_QH = ThisHour Then
                                grh.FillRectangle(fleche, 1, ThisHour * 6, WidthH, WidthQ)
                            Else
                                grh.FillRectangle(Cal_BackTravail, 1, ThisHour * 6, WidthH, WidthQ)
                            End If
                        Else
                            grh.FillRectangle(Cal_BackTravail, 1, ThisHour * 6, WidthH, WidthQ)
                        End If
                    End If
                Else ' Affichage de l'heure
                    WidthQ = 5
                    If ThisDay = 0 Then
                        If ThisDay_JS >= 0 Then
                            If ThisDay_QH = ThisHour Then
                                grh.FillRectangle(fleche, 1, ThisHour * 6, WidthH, WidthQ)
                            Else
                                grh.FillRectangle(Cal_BackTravail, 1, ThisHour * 6, WidthH, WidthQ)
                            End If
                        Else
                            grh.FillRectangle(Cal_BackTravail, 1, ThisHour * 6, WidthH, WidthQ)
                        End If
                        ' Width 2 pads the hour with a leading space, which Replace turns into a
                        ' zero: 8 becomes "08:00". The label is placed at 24 px per hour, lifted
                        ' by 2 px.
                        grh.DrawString(String.Format("{0,2}:00", HourInt).Replace(" ", "0"), font, calendar_brush, 7, HourInt * 24 - 2)
                    End If
                End If

                ' -1 means the selection does not cover this cell, so the stored bit decides. Left
                ' button previews the cell as set, right button as cleared.
                Dim state As Integer = -1
                If Calendar_MouseDown <> MouseButtons.None Then
                    If (ThisDay >= ThisDayStart) AndAlso (ThisDay <= ThisDayEnd) AndAlso (ThisHour >= ThisHourStart) AndAlso (ThisHour <= ThisHourEnd) Then
                        If Calendar_MouseDown = MouseButtons.Left Then
                            state = 1
                        Else
                            state = 0
                        End If
                    End If
                End If
                If state = -1 Then
                    If (Calendar(Calendar_WeekSel, ThisDay, ThisHour) And 1) = 1 Then
                        state = 1
                    Else
                        state = 0
                    End If
                End If
                If state = 1 Then
                    grh.FillRectangle(Cal_Back_Actif, ThisDay * Cal_ColW + Cal_HeadW, ThisHour * 6, Cal_ColW - 1, WidthQ)
                Else
                    ' A nonzero result of the And counts as True, so only the day's own bit in
                    ' Calendar_Work_Week matters.
                    If ((Calendar_Work_Week) And (work_mask)) Then

                        ' The holiday colours apply only when a holidays file name is set;
                        ' otherwise every day uses the normal colours.
                        If Cal_WeekDayFérié(ThisDay) = False Or Calendar_Holidays_FileName = "" Then
                            If Calendar_Work_Start <= Calendar_Work_End Then
                                If (ThisHour < Calendar_Work_Start) Or (ThisHour >= Calendar_Work_End) Then
                                    Cal_Back = calendar_brush2
                                Else
                                    Cal_Back = Cal_BackTravail
                                End If
                            Else
                                ' When the window wraps past midnight (start > end), only the
                                ' hours between end and start are off. For example, start 88 and
                                ' end 24 make quarters 24–87 off and 88–95 plus 0–23 working
                                ' hours.
                                If (ThisHour < Calendar_Work_Start) And (ThisHour >= Calendar_Work_End) Then
                                    Cal_Back = calendar_brush2
                                Else
                                    Cal_Back = Cal_BackTravail
                                End If
                            End If
                        Else
                            If Calendar_Work_Start <= Calendar_Work_End Then
                                If (ThisHour < Calendar_Work_Start) Or (ThisHour >= Calendar_Work_End) Then
                                    Cal_Back = Cal_BackFerie
                                Else
                                    Cal_Back = Cal_BackTravailS
                                End If
                            Else
                                If (ThisHour < Calendar_Work_Start) And (ThisHour >= Calendar_Work_End) Then
                                    Cal_Back = Cal_BackFerie
                                Else
                                    Cal_Back = Cal_BackTravailS
                                End If
                            End If
                        End If
                    Else
                        If Cal_WeekDayFérié(ThisDay) = False Or Calendar_Holidays_FileName = "" Then
                            Cal_Back = calendar_brush2
                        Else
                            Cal_Back = Cal_BackFerie
                        End If
                    End If
                    grh.FillRectangle(Cal_Back, ThisDay * Cal_ColW + Cal_HeadW, ThisHour * 6, Cal_ColW - 1, WidthQ)
                End If

            Next ThisHour
            ' Moves to the next day's bit; seven shifts stay within the Byte.
            work_mask = work_mask << 1
        Next ThisDay

        ' Outlines the current quarter in its day column when Cal_DDay is 1, with a box 4 px tall
        ' inside the 6 px row.
        If ThisDay_JS >= 0 Then
            If Cal_DDay = 1 Then
                grh.DrawRectangle(copy_pen, ThisDay_JS * Cal_ColW + Cal_HeadW, ThisDay_QH * 6, Cal_ColW - 2, 4)
            End If
        End If

        ' Three dotted lines per hour, at y offsets 5, 11 and 17 within each 24 px hour, mark the
        ' quarter boundaries. They run up to the fixed x of 564.
        For i As Integer = 0 To 23
            grh.DrawLine(dashPen, Cal_HeadW, 5 + (i * 24), 564, 5 + (i * 24))
            grh.DrawLine(dashPen, Cal_HeadW, 11 + (i * 24), 564, 11 + (i * 24))
            grh.DrawLine(dashPen, Cal_HeadW, 17 + (i * 24), 564, 17 + (i * 24))
        Next

        ' Hover tooltip: shows the day name and quarter-hour range of the cell under the last
        ' recorded mouse position.
        If (CalEdit_ShowHour = True) Then
            If CalEdit_MouseX >= Cal_HeadW Then
                Dim ThisDay2 As Integer = Fix((CalEdit_MouseX - Cal_HeadW) / Cal_ColW)
                If (ThisDay2 >= 0) AndAlso (ThisDay2 <= 6) Then
                    ' Same hit test as the mouse handlers, for example Y = 200 gives quarter 33.
                    Dim ThisHour2 As Integer = Fix(CalEdit_MouseY / 6)
                    If ThisHour2 < 96 Then
                        Dim x As Integer = CalEdit_MouseX + 12
                        Dim y As Integer = CalEdit_MouseY + 15
                        Dim scrollpos As Integer = Panel_Calendar.VerticalScroll.Value
                        ' Flips the box upward when it would pass the visible bottom of the
                        ' scrolled panel, and leftward near its right edge.
                        If y > (Panel_Calendar.Height + scrollpos - 40) Then
                            y = y - 50
                        End If
                        If x > (Panel_Calendar.Width - 80 - 22) Then
                            x = x - 100
                        End If
                        ' Quarter 33 gives 495 to 510 minutes, so the box shows 08:15-08:30. The
                        ' last quarter, 95, ends at 24 h, and TimeSpan.Hours then reads 0.
                        Dim ts_start As TimeSpan = New TimeSpan(0, (ThisHour2 * 15), 0)
                        Dim ts_end As TimeSpan = New TimeSpan(0, (ThisHour2 * 15) + 15, 0)
                        ' The day-name table is indexed one ahead of the column: column 0 reads
                        ' index 1, and column 6 wraps to index 0.
                        ThisDay2 = ThisDay2 + 1
                        If ThisDay2 = 7 Then
                            ThisDay2 = 0
                        End If
                        Dim str As String = " " & LG_DayOfWeek(LG_Sel, ThisDay2)
                        Dim sz As System.Drawing.SizeF = grh.MeasureString(str, font)
                        grh.FillRectangle(Cal_back2, x, (y), 80, 36)
                        grh.DrawRectangle(pen_white, x - 1, y - 1, 81, 37)

                        grh.DrawString(str, font, black_brush, x + (80 - sz.Width) / 2, y + 1)

                        ' Replace acts on the formatted times only, so spaces become zeros
                        ' ("08:15-08:30") while the leading space added before them is kept.
                        Dim str2 As String = " " & String.Format("{0,2}:{1,2}-{2,2}:{3,2}", ts_start.Hours,
                                                                 ts_start.Minutes, ts_end.Hours, ts_end.Minutes).Replace(" ", "0")
                        sz = grh.MeasureString(str2, font)
                        grh.DrawString(str2, font, black_brush, x + (80 - sz.Width) / 2, y + 18)

                    End If

                End If
            End If
        End If

        grh.Dispose()
        font.Dispose()
        fleche.Dispose()
        dashPen.Dispose()
        pen_white.Dispose()
        pen.Dispose()
        copy_pen.Dispose()
        gray_brush.Dispose()
        calendar_brush.Dispose()
        calendar_brush2.Dispose()
        Cal_back2.Dispose()
        Cal_Back_Actif.Dispose()
        Cal_BackPart_Actif.Dispose()
        black_brush.Dispose()
        Cal_BackTravail.Dispose()
        Cal_BackFerie.Dispose()
        Cal_BackTravailS.Dispose()

        ' Reassigning the same bitmap and invalidating makes the PictureBox repaint with the new
        ' content.
        Pic_Calendar.Image = Calendar_Bitmap
        Pic_Calendar.Invalidate()
    End Sub

    ''' <summary>
    ''' Starts a selection. Both corners are set to the clicked cell, and the button is recorded in
    ''' Calendar_MouseDown for the move and release handlers. Privilege 3 ignores all calendar mouse
    ''' input.
    ''' </summary>
    Private Sub Pic_Calendar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_Calendar.MouseDown
        ' Lorsque clic souris gauche
        If (Privilege = 3) Then
            Exit Sub
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Left) Or (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            If e.X >= Cal_HeadW Then
                ' Column hit test: an X of Cal_HeadW + 2.5 × Cal_ColW gives day 2. Clicks in the
                ' header or beyond the seventh column, or below row 95, start nothing.
                Dim ThisDay As Integer = Fix((e.X - Cal_HeadW) / Cal_ColW)
                If (ThisDay >= 0) AndAlso (ThisDay <= 6) Then
                    Dim ThisHour As Integer = Fix(e.Y / 6)
                    If ThisHour < 96 Then
                        Calendar_Quart_Start_Sel = ThisHour
                        Calendar_Week_Start_Sel = ThisDay
                        Calendar_Quart_End_Sel = ThisHour
                        Calendar_Week_End_Sel = ThisDay
                        Calendar_MouseDown = e.Button
                        ' The calendar is marked modified as soon as the button is pressed, even
                        ' if the release then changes no cell.
                        Calendar_Modified = True
                        Calendar_DateModification = DateTime.Now
                        Trace_Calendar(True)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits the selection to the selected week. It returns early when no bit changed. Otherwise
    ''' it recomputes the last active week, finds the range of weeks to flag, and calls
    ''' Gz_Calendar_Modified and Control_Expiration_Date.
    ''' </summary>
    Private Sub Pic_Calendar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_Calendar.MouseUp
        Dim ThisDay As Integer
        Dim ThisHour As Integer
        Dim ThisDayStart As Integer
        Dim ThisDayEnd As Integer
        Dim ThisHourStart As Integer
        Dim ThisHourEnd As Integer
        Dim ThisWeek As Integer
        Dim ThisWeek2 As Integer
        Dim NbWeek As Integer
        Dim ThisHourFrom As Integer
        Dim ThisHour2 As Integer
        Dim state As Integer = 0
        Dim modif As Boolean
        ' Lorsque clic souris relâché

        If (Privilege = 3) Then
            Exit Sub
        End If
        If Calendar_MouseDown <> MouseButtons.None Then

            If Calendar_Week_Start_Sel <= Calendar_Week_End_Sel Then
                ThisDayStart = Calendar_Week_Start_Sel
                ThisDayEnd = Calendar_Week_End_Sel
            Else
                ThisDayStart = Calendar_Week_End_Sel
                ThisDayEnd = Calendar_Week_Start_Sel
            End If
            If Calendar_Quart_Start_Sel < Calendar_Quart_End_Sel Then
                ThisHourStart = Calendar_Quart_Start_Sel
                ThisHourEnd = Calendar_Quart_End_Sel
            Else
                ThisHourStart = Calendar_Quart_End_Sel
                ThisHourEnd = Calendar_Quart_Start_Sel
            End If
            ' Ecriture du planning semaine
            modif = False
            ' The left button sets bit 0 and the right button clears it, through the &HFE mask.
            ' The other bits are kept. modif records whether any cell actually flipped.
            For ThisDay = ThisDayStart To ThisDayEnd
                For ThisHour = ThisHourStart To ThisHourEnd
                    If (Calendar_MouseDown = MouseButtons.Left) Then
                        If (Calendar(Calendar_WeekSel, ThisDay, ThisHour) And &H1) = 0 Then
                            Calendar(Calendar_WeekSel, ThisDay, ThisHour) = Calendar(Calendar_WeekSel, ThisDay, ThisHour) Or &H1
                            modif = True
                        End If
                    Else
                        If (Calendar(Calendar_WeekSel, ThisDay, ThisHour) And &H1) = 1 Then
                            Calendar(Calendar_WeekSel, ThisDay, ThisHour) = Calendar(Calendar_WeekSel, ThisDay, ThisHour) And &HFE
                            modif = True
                        End If
                    End If
                Next ThisHour
            Next ThisDay
            ' Nothing flipped: the drag state is dropped and the grid redrawn, with no propagation
            ' to RGZ.
            If modif = False Then
                Calendar_MouseDown = MouseButtons.None
                Trace_Calendar(False)
                Panel_Calendar.Invalidate()
                Exit Sub
            End If
            ' ### Recherche semaine fin 
            For ThisWeek2 = 158 To 0 Step -1
                ' Inside the outer loop over weeks 158 down to 0, this finds the highest week
                ' holding any set cell. If none is found, state stays 0.
                For ThisDay = 6 To 0 Step -1
                    For ThisHour = 0 To 95
                        If (Calendar(ThisWeek2, ThisDay, ThisHour) And &H1) = 1 Then
                            state = ThisWeek2
                            GoTo WeekEnd_Found
                        End If
                    Next ThisHour
                Next ThisDay
            Next ThisWeek2
WeekEnd_Found:
            ' By default only the selected week is reported: start Calendar_WeekSel, count 1.
            ThisWeek = Calendar_WeekSel
            NbWeek = 1
            ' When the last active week moves later, reporting starts from the new last week. When
            ' it moves earlier, the count becomes 0. In both cases the end date is recomputed and
            ' stored on the selected calendar's info.
            If (state <> Calendar_WeekEnd) Then
                If state > Calendar_WeekEnd Then
                    ThisWeek = state
                    NbWeek = 1
                Else
                    NbWeek = 0
                End If
                Calendar_WeekEnd = state
                ' The last action date is the final day of the last active week: week 3 gives
                ' Calendar_DateDébut plus 27 days.
                Calendar_DateLastAction = Calendar_DateDébut.AddDays(7 * Calendar_WeekEnd + 6)
                Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Date_LastAction = Calendar_DateLastAction
                Aff_Calendar_info()
            End If
            ' Start  
            ThisHour2 = -2
            ' Walks backward from the selection's first cell. The -2 sentinel skips that cell, and
            ' the cell just before it sets the reference bit. The walk stops at the first earlier
            ' cell with a different bit. After the first day it resumes from quarter 95.
            ThisHourFrom = ThisHourStart
            For ThisDay = ThisDayStart To 0 Step -1
                For ThisHour = ThisHourFrom To 0 Step -1
                    If ThisHour2 >= 0 Then
                        If (Calendar(Calendar_WeekSel, ThisDay, ThisHour) And &H1) <> ThisHour2 Then
                            GoTo Update_Weeks
                        End If
                    ElseIf ThisHour2 = -1 Then
                        ThisHour2 = (Calendar(Calendar_WeekSel, ThisDay, ThisHour) And &H1)
                    Else
                        ThisHour2 = -1
                    End If
                Next ThisHour
                ThisHourFrom = 95
            Next ThisDay

            ' If the whole earlier part of the week matched, the walk continues into earlier weeks
            ' down to Calendar_WeekInProgress. ThisWeek and NbWeek grow before each week is
            ' scanned, so the week where a difference is found is also included.
            If Calendar_WeekSel > Calendar_WeekInProgress Then
                For ThisWeek2 = Calendar_WeekSel - 1 To Calendar_WeekInProgress Step -1
                    ThisWeek -= 1
                    NbWeek += 1
                    For ThisDay = 6 To 0 Step -1
                        For ThisHour = 95 To 0 Step -1
                            If ThisHour2 <> -1 Then
                                If (Calendar(ThisWeek2, ThisDay, ThisHour) And &H1) = ThisHour2 Then
                                    Continue For
                                Else
                                    GoTo Update_Weeks
                                End If
                            Else
                                ThisHour2 = (Calendar(ThisWeek2, ThisDay, ThisHour) And &H1)
                            End If
                        Next ThisHour
                    Next ThisDay
                Next ThisWeek2

            End If
Update_Weeks:
            ' Passes the reported range to the linked entries. Then the drag state is cleared so
            ' later moves only refresh the tooltip.
            Gz_Calendar_Modified(Calendar_DateDébut, ThisWeek, NbWeek)
            Control_Expiration_Date()

            Calendar_MouseDown = MouseButtons.None
        End If
        Trace_Calendar(False)
        Panel_Calendar.Invalidate()
    End Sub

    ''' <summary>
    ''' For every RGZ entry linked by group and calendar name to the selected calendar, sets upload
    ''' flags and moves the per-week Calendar_Update flags to Start_Date. It marks weeks
    ''' Week..Week+Nb_Week-1 as changed and clears the flags after Calendar_WeekEnd. Indexes 0–158
    ''' are used.
    ''' </summary>
    Public Sub Gz_Calendar_Modified(ByVal Start_Date As Date, ByVal Week As Integer, ByVal Nb_Week As Integer)
        ' ---------------'
        ' GZ_Calendar_Cfg_Modified '
        ' ---------------'
        '  Marque que la config du calendar du GZ  est modifiée
        Dim Priz_def_status As Boolean = False
        If (RGZ_Count <= 0) Then
            Exit Sub
        End If
        For gz = 0 To RGZ_Count - 1
            If (RGZ(gz).Groups_Count <= 0) Then
                Continue For
            End If
            For Groups = 0 To RGZ(gz).Groups_Count - 1
                If RGZ(gz).Groups(Groups).Priz_Count > 0 Then    ' priz
                    For priz = 0 To RGZ(gz).Groups(Groups).Priz_Count - 1
                        ' This flag is gathered over all entries, linked or not, and decides the
                        ' icon refresh at the end.
                        If (RGZ(gz).Groups(Groups).Priz(priz).Default_Status = 1) Then
                            Priz_def_status = True
                        End If
                        If RGZ(gz).Groups(Groups).Priz(priz).Calendar_Group = Calendar_Groups(GroupCal_sel).Name AndAlso _
                        RGZ(gz).Groups(Groups).Priz(priz).Calendar_Name = Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name Then
                            RGZ(gz).Groups(Groups).Priz(priz).Require_Upload_Calendar = True
                            RGZ(gz).Groups(Groups).Priz(priz).Require_Upload_Cfg = True
                            ' The InfoGZ upload flag is always set on the group's first entry,
                            ' whichever entry matched.
                            RGZ(gz).Groups(Groups).Priz(0).Require_Upload_InfoGZ = True
                            ' Calendar  
                            ' gestion décalage

                            If RGZ(gz).Groups(Groups).Priz(priz).Calendar_Start_Date <> Nothing Then
                                ' Calendar_Start_Date holds ticks; a stored 0 counts as no
                                ' previous date and skips the realignment.
                                Dim diff As Long = Start_Date.Ticks - RGZ(gz).Groups(Groups).Priz(priz).Calendar_Start_Date
                                If (diff > 0) Then
                                    Dim ts As New System.TimeSpan(diff)
                                    ' CInt rounds the week count: a start moved 14 days later
                                    ' gives 2. Each flag then moves down two places, and weeks 157
                                    ' and 158 are cleared.
                                    Dim days As Integer = CInt(ts.TotalDays / 7)
                                    If (days < 159) Then
                                        Dim xr As Integer
                                        Dim xe As Integer
                                        For xr = 0 To 159 - days - 1
                                            RGZ(gz).Groups(Groups).Priz(priz).Calendar_Update(xr) = RGZ(gz).Groups(Groups).Priz(priz).Calendar_Update(xr + days)
                                        Next xr

                                        ' After the copy loop, xr holds 159 - days, the first slot
                                        ' left without a source.
                                        For xe = xr To 158
                                            RGZ(gz).Groups(Groups).Priz(priz).Calendar_Update(xe) = False
                                        Next xe
                                    Else
                                        For x As Integer = 0 To 158
                                            RGZ(gz).Groups(Groups).Priz(priz).Calendar_Update(x) = False
                                        Next
                                    End If
                                ElseIf (diff < 0) Then
                                    For x As Integer = 0 To 158
                                        RGZ(gz).Groups(Groups).Priz(priz).Calendar_Update(x) = False
                                    Next
                                End If
                            End If
                            RGZ(gz).Groups(Groups).Priz(priz).Calendar_Start_Date = Start_Date.Ticks
                            If (Nb_Week > 0) Then
                                ' Nb_Week 0, after the last active week moved earlier, marks no
                                ' week.
                                For x As Integer = Week To Week + Nb_Week - 1
                                    RGZ(gz).Groups(Groups).Priz(priz).Calendar_Update(x) = True

                                Next
                            End If
                            ' f dec semaines last
                            If (Calendar_WeekEnd < 158) Then
                                ' Weeks after the last active week are never left flagged.
                                For x As Integer = Calendar_WeekEnd + 1 To 158
                                    RGZ(gz).Groups(Groups).Priz(priz).Calendar_Update(x) = False
                                Next
                            End If

                        End If
                    Next priz   ' prizs
                End If
            Next
        Next

        ' The network tree icons are refreshed only when no entry has Default_Status 1.
        If Priz_def_status = False Then
            TV_Reseau_Set_Pictos()
        End If
    End Sub

    ' Reseau::> calendar paramètres
    Public Sub Gz_Calendar_params_Modified(ByVal params As Byte)
        ' Handles a change of calendar parameters. Each entry linked to the selected calendar
        ' stores the new byte and is flagged for a config upload, along with its group's first
        ' entry for InfoGZ. The week flags are not touched.
        Dim gz As Integer
        Dim group As Integer
        Dim priz As Integer
        If (RGZ_Count <= 0) Then
            Exit Sub
        End If
        For gz = 0 To RGZ_Count - 1
            If (RGZ(gz).Groups_Count <= 0) Then
                Continue For
            End If
            For group = 0 To RGZ(gz).Groups_Count - 1
                If RGZ(gz).Groups(group).Priz_Count <= 0 Then
                    Continue For
                End If
                For priz = 0 To RGZ(gz).Groups(group).Priz_Count - 1
                    If RGZ(gz).Groups(group).Priz(priz).Calendar_Group = Calendar_Groups(GroupCal_sel).Name AndAlso _
                     RGZ(gz).Groups(group).Priz(priz).Calendar_Name = Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name Then
                        RGZ(gz).Groups(group).Priz(priz).Require_Upload_Cfg = True

                        RGZ(gz).Groups(group).Priz(0).Require_Upload_InfoGZ = True
                        RGZ(gz).Groups(group).Priz(priz).Calendar_Params = params
                    End If
                Next

            Next
        Next
    End Sub

    ''' <summary>
    ''' Always records the cursor for the tooltip. While a button is held it moves the selection's
    ''' end corner; otherwise it only redraws so the tooltip follows the cursor.
    ''' </summary>
    Private Sub Pic_Calendar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_Calendar.MouseMove
        ' Lorsque mouvement de souris
        Dim ThisWeek As Integer
        Dim ThisHour As Integer

        If (Privilege = 3) Then
            Exit Sub
        End If
        CalEdit_MouseX = e.X
        CalEdit_MouseY = e.Y
        If Calendar_MouseDown <> MouseButtons.None Then

            If e.X >= Cal_HeadW Then
                ' ThisWeek holds a day column here, computed with the same hit test as the press
                ' handler.
                ThisWeek = Fix((e.X - Cal_HeadW) / Cal_ColW)
                If (ThisWeek >= 0) AndAlso (ThisWeek <= 6) Then
                    ThisHour = Fix(e.Y / 6)
                    If (ThisHour >= 0) AndAlso (ThisHour < 96) Then
                        Calendar_Quart_End_Sel = ThisHour
                        Calendar_Week_End_Sel = ThisWeek
                        Trace_Calendar(True)
                        ' Refresh repaints immediately instead of waiting for the queued paint, so
                        ' the preview keeps up with the drag.
                        Pic_Calendar.Refresh()
                    End If
                End If
            End If
        Else  ' rafraichissement pour affichage 
            Trace_Calendar(False)
            Pic_Calendar.Refresh()
        End If
    End Sub

    '  Boutons 
    Private Sub But_Actions_Calendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Actions_Calendar.Click
        ' Updates the action states, then places the calendar actions menu at a fixed offset below
        ' the form's title bar.
        Dim w As Integer
        Dim a As Integer
        Set_But_Action_Cal()
        Panel_OptionsActionsCalTreeView.Visible = True
        ' scroller a gauche
        w = Me.Top + TitlebarHeight + 60 + 32
        ' Repeats the assignment until the control reports the requested Top, with at most 101
        ' attempts.
        For a = 0 To 100
            Menu_Actions_Calendar.Top = w
            Menu_Actions_Calendar.Left = Me.Left + BorderWidth + 0
            If Menu_Actions_Calendar.Top = w Then
                Exit For
            End If
        Next
        Menu_Actions_Calendar.Refresh()

    End Sub

    ''' <summary>
    ''' Enables the calendar actions from the current selection and Privilege. Only Privilege 1 gets
    ''' the editing actions. With a calendar selected, the actions target it; with none, only group
    ''' actions are offered.
    ''' </summary>
    Public Sub Set_But_Action_Cal()

        If Cal_sel <> -1 Then
            Actions_Calendar_Rename.Text = Langue.LG_Title_RenameCalendar(Langue.LG_Sel)
            If Privilege = 1 Then
                Actions_Calendar_Copy.Enabled = True
                Actions_Calendar_Del1.Enabled = True
                Actions_Calendar_Add.Enabled = True
                Actions_Calendar_Rename.Enabled = True
                Actions_Cal_ParamètresAvancés.Enabled = True
                Actions_Cal_Import.Enabled = True
                Actions_Cal_Export.Enabled = True
            Else
                Actions_Calendar_Copy.Enabled = False
                Actions_Calendar_Del1.Enabled = False
                Actions_Calendar_Add.Enabled = False
                Actions_Calendar_Rename.Enabled = False
                Actions_Cal_ParamètresAvancés.Enabled = False
                Actions_Cal_Import.Enabled = False
                Actions_Cal_Export.Enabled = False
            End If
            Actions_Calendar_Del_Group.Enabled = False
        Else
            ' No calendar selected: the rename item targets the group, and the calendar-only
            ' actions stay off.
            Actions_Calendar_Rename.Text = Langue.LG_Title_RenameGroupCalendar(Langue.LG_Sel)
            Actions_Calendar_Copy.Enabled = False
            Actions_Calendar_Del1.Enabled = False
            Actions_Cal_ParamètresAvancés.Enabled = False
            Actions_Cal_Export.Enabled = False
            ' Groupe
            If (GroupCal_sel <> -1) AndAlso (Privilege = 1) Then
                Actions_Calendar_Add.Enabled = True
                Actions_Calendar_Del_Group.Enabled = True
                Actions_Cal_Import.Enabled = True
                Actions_Calendar_Rename.Enabled = True
            Else
                Actions_Calendar_Add.Enabled = False
                Actions_Calendar_Del_Group.Enabled = False
                Actions_Calendar_Rename.Enabled = False
                Actions_Cal_Import.Enabled = False
                Actions_Cal_Export.Enabled = False
                Actions_Calendar_Rename.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the week edit menu at a fixed offset to the right of the form's left edge, positioned
    ''' by the same retry loop as the calendar actions menu.
    ''' </summary>
    Private Sub But_Actions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Actions_Week.Click
        Dim w As Integer
        Dim a As Integer
        ' Activation 
        If Calendar_WeekSel = 158 Or Privilege <> 1 Then
            ' Duplicate is offered only to Privilege 1, and never on week 158, the last week index
            ' used in this file.
            Actions_Cal_Edit_Duplicate.Enabled = False
        Else
            Actions_Cal_Edit_Duplicate.Enabled = True
        End If


        ' scroller a gauche
        Menu_Actions_Calendar_Edit.Visible = True
        w = Me.Top + TitlebarHeight + 60 + 32
        For a = 0 To 100
            Menu_Actions_Calendar_Edit.Top = w
            Menu_Actions_Calendar_Edit.Left = Me.Left + BorderWidth + 730
            If Menu_Actions_Calendar_Edit.Top = w Then
                Exit For
            End If
        Next
        Menu_Actions_Calendar_Edit.Refresh()

    End Sub

    ''' <summary>
    ''' Jumps to week 0. Then, like the three handlers below, it toggles previous/next against the
    ''' 0–158 bounds and passes the week's first date to DTP_Calendar_Set.
    ''' </summary>
    Private Sub Actions_Cal_Edit_Week_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Cal_Edit_Week_Start.Click, But_Start_Cal.Click
        ' Début semaines
        Calendar_WeekSel = 0
        If (Calendar_WeekSel = 0) Then
            But_Week_Prev.Enabled = False
        Else
            But_Week_Prev.Enabled = True
        End If
        If (Calendar_WeekSel = 158) Then
            But_Week_Next.Enabled = False
        Else
            But_Week_Next.Enabled = True
        End If
        ' Week n starts 7 × n days after Calendar_DateDébut.
        DTP_Calendar_Set(Calendar_DateDébut.AddDays(Calendar_WeekSel * 7), True)

    End Sub

    ''' <summary>
    ''' Jumps to the last week slot, 158.
    ''' </summary>
    Private Sub Actions_Cal_Edit_End_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Cal_Edit_End.Click, But_End_Cal.Click
        ' Fin semaines
        Calendar_WeekSel = 158
        If (Calendar_WeekSel = 0) Then
            But_Week_Prev.Enabled = False
        Else
            But_Week_Prev.Enabled = True
        End If
        If (Calendar_WeekSel = 158) Then
            But_Week_Next.Enabled = False
        Else
            But_Week_Next.Enabled = True
        End If

        DTP_Calendar_Set(Calendar_DateDébut.AddDays(Calendar_WeekSel * 7), True)

    End Sub

    ''' <summary>
    ''' Jumps to the last week holding any active cell, as last computed on mouse release.
    ''' </summary>
    Private Sub Actions_Cal_Edit_End_Action_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Cal_Edit_End_Action.Click, But_Last_Action_Cal.Click
        ' Fin Calendrier
        Calendar_WeekSel = Calendar_WeekEnd
        If (Calendar_WeekSel = 0) Then
            But_Week_Prev.Enabled = False
        Else
            But_Week_Prev.Enabled = True
        End If
        If (Calendar_WeekSel = 158) Then
            But_Week_Next.Enabled = False
        Else
            But_Week_Next.Enabled = True
        End If

        DTP_Calendar_Set(Calendar_DateDébut.AddDays(Calendar_WeekSel * 7), True)

    End Sub

    ''' <summary>
    ''' Jumps to the week marked as in progress, the same lower bound the release handler uses when
    ''' extending the changed range.
    ''' </summary>
    Private Sub Actions_Cal_Edit_Week_Run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Cal_Edit_Week_Run.Click, But_Actual_Week.Click
        ' Semaine en cours 
        Calendar_WeekSel = Calendar_WeekInProgress
        If (Calendar_WeekSel = 0) Then
            But_Week_Prev.Enabled = False
        Else
            But_Week_Prev.Enabled = True
        End If
        If (Calendar_WeekSel = 158) Then
            But_Week_Next.Enabled = False
        Else
            But_Week_Next.Enabled = True
        End If
        DTP_Calendar_Set(Calendar_DateDébut.AddDays(Calendar_WeekSel * 7), True)
    End Sub
#End Region

End Class
