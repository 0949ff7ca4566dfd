' Event handlers of the main form for update status, movable status panels, a calendar refresh
' timer and a few buttons and hover effects. Five panels are each moved by their own handle in the
' same way: MouseDown stores the screen mouse position and the panel location, MouseMove adds the
' mouse delta, clamps the result inside the form and refuses any step that would bring the panel
' within 10 pixels of another visible panel, and MouseUp ends the drag. Update checking runs
' through the current user's registry: Control_New_Update clears a message value, starts an
' external updater and starts Timer_Update. Timer_Update then polls until the message appears,
' turns it into Firmware_Update_Status and MGZ_Update_Status, rescans outlet firmware with
' Control_GZ_Firmware and shows the result with Control_Update. Clicks on the status panels then
' send the user to a view chosen by those two statuses.
Imports WindowsApplication1.My
Imports System.Math
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Threading.Thread
Imports System.IO
Imports System.Environment
Imports System.Data

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "FORM_INFOS"

    ''' <summary>
    ''' MouseHover fires only once the pointer has rested on the picture, the label or the panel, so
    ''' the green highlight appears after a short pause rather than on entry.
    ''' </summary>
    Private Sub PanelAme_MouseHover(sender As Object, e As EventArgs) Handles Pic_Amelioration.MouseHover, L_suggerer_une_amelioration.MouseHover, Panel_Ame.MouseHover
        Panel_Ame.BackColor = Color.FromArgb(169, 212, 45)
    End Sub

    ''' <summary>
    ''' Leaving any of the three controls resets the highlight to transparent, which undoes the
    ''' hover colour.
    ''' </summary>
    Private Sub PanelAme_Mouseleave(sender As Object, e As EventArgs) Handles Pic_Amelioration.MouseLeave, L_suggerer_une_amelioration.MouseLeave, Panel_Ame.MouseLeave
        Panel_Ame.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' The download panel's Enabled state always mirrors the check box, so every control inside it
    ''' is usable only while the box is checked.
    ''' </summary>
    Private Sub CheckBoxMGZRCInstall_CheckStateChanged(sender As Object, e As EventArgs) Handles Check_BoxMGZRCInstall.CheckStateChanged
        If Check_BoxMGZRCInstall.Checked Then
            Panel_DLConso.Enabled = True
        Else
            Panel_DLConso.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The confirmation is shown only when Save_Before_Close returns True; on False nothing is
    ''' shown.
    ''' </summary>
    Private Sub ButSendInfoMGZRC_Click(sender As Object, e As EventArgs) Handles But_SendInfoMGZRC.Click
        If Save_Before_Close() Then
            MsgBox(LG_EnvoiMGZRL(LG_Sel), MsgBoxStyle.Information)
        End If
    End Sub
#End Region

#Region "ZONE_DE_DRAG"

#End Region

#Region "TIMER_TICK"

    ''' <summary>
    ''' Each tick flips Cal_DDay between 0 and 1, so the minute check runs only on every second
    ''' tick, while the calendar is redrawn on every tick.
    ''' </summary>
    Private Sub Timer_Cal_DDay_Tick(sender As Object, e As EventArgs) Handles Timer_Cal_DDay.Tick
        Dim x As Integer

        If Cal_DDay = 0 Then
            Cal_DDay = 1

            ' Cal_Current_Min remembers the last minute seen, so Aff_Week runs once per quarter
            ' hour (minutes 0, 15, 30, 45) even when several checks fall inside the same minute.
            x = DateAndTime.Now.Minute
            If x <> Cal_Current_Min Then
                Cal_Current_Min = x
                If x = 00 Or x = 15 Or x = 30 Or x = 45 Then Aff_Week()
            End If
        Else
            Cal_DDay = 0
        End If

        ' Passes True while any mouse button is recorded as held on the calendar, so the trace can
        ' follow an ongoing mouse action.
        Trace_Calendar(Calendar_MouseDown <> MouseButtons.None)

        ' Invalidate only queues a repaint; the calendar picture is redrawn on its next Paint
        ' event.
        Pic_Calendar.Invalidate()
    End Sub
#End Region

#Region "ZONE_DE_DRAG_MAJFIRM"
    ''' <summary>
    ''' Only the left button ends the drag, which matches MouseDown starting one only for the left
    ''' button.
    ''' </summary>
    Private Sub DragPMAJFIRM_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLMAJFirm.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseDownPMAJFIRM = False
        End If
    End Sub

    ''' <summary>
    ''' Screen coordinates are stored rather than e.Location because the handle moves with the
    ''' panel, so coordinates relative to the handle would shift under the pointer during the drag.
    ''' </summary>
    Private Sub DragPMAJFIRM_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLMAJFirm.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseDownPMAJFIRM = True
            MouseCurrentPosPMAJFIRM = Control.MousePosition
            formPosPMAJFIRM = Panel_MAJFIRM.Location

            ' Raising the panel keeps it drawn above the others while it is being moved.
            Panel_MAJFIRM.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Move handlers do nothing unless a drag has started, so plain hovering over the handle has no
    ''' effect.
    ''' </summary>
    Private Sub DragPMAJFIRM_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLMAJFirm.MouseMove
        Dim r_Panel_MAJFIRM As Rectangle
        Dim r_Panel_MAJLOG As Rectangle
        Dim r_Panel_CAL As Rectangle
        Dim r_Panel_SYNC As Rectangle
        Dim r_Panel_CONS As Rectangle

        If mouseDownPMAJFIRM Then

            MouseNewPosPMAJFIRM = Control.MousePosition

            ' New location is the panel's last location plus the mouse movement since the last
            ' event; for example a panel at (100, 50) with the mouse moving from (400, 300) to
            ' (420, 310) goes to (120, 60).
            formNewPosPMAJFIRM.X = MouseNewPosPMAJFIRM.X - MouseCurrentPosPMAJFIRM.X + formPosPMAJFIRM.X
            formNewPosPMAJFIRM.Y = MouseNewPosPMAJFIRM.Y - MouseCurrentPosPMAJFIRM.Y + formPosPMAJFIRM.Y

            If formNewPosPMAJFIRM.X < 0 Then
                formNewPosPMAJFIRM.X = 0
            End If

            If formNewPosPMAJFIRM.Y < 0 Then
                formNewPosPMAJFIRM.Y = 0
            End If

            ' Right and bottom limits keep the panel inside the form with margins of 15 and 129
            ' pixels; with a form 800 wide and a panel 200 wide, X is capped at 585.
            If formNewPosPMAJFIRM.X > Me.Width - 15 - Panel_MAJFIRM.Width Then
                formNewPosPMAJFIRM.X = Me.Width - 15 - Panel_MAJFIRM.Width
            End If

            If formNewPosPMAJFIRM.Y > Me.Height - 129 - Panel_MAJFIRM.Height Then
                formNewPosPMAJFIRM.Y = Me.Height - 129 - Panel_MAJFIRM.Height
            End If

            ' The moving panel uses its exact bounds while every other panel is widened by 10
            ' pixels on each side, so a move is refused once the gap to a visible panel drops
            ' below 10 pixels.
            r_Panel_MAJFIRM = New Rectangle(formNewPosPMAJFIRM, Panel_MAJFIRM.Size)
            r_Panel_MAJLOG = New Rectangle(Panel_MAJLOG.Location - New Size(10, 10), Panel_MAJLOG.Size + New Size(20, 20))
            r_Panel_CAL = New Rectangle(Panel_TNCAL.Location - New Size(10, 10), Panel_TNCAL.Size + New Size(20, 20))
            r_Panel_SYNC = New Rectangle(Panel_TNSYNC.Location - New Size(10, 10), Panel_TNSYNC.Size + New Size(20, 20))
            r_Panel_CONS = New Rectangle(Panel_TNCONS.Location - New Size(10, 10), Panel_TNCONS.Size + New Size(20, 20))

            ' Hidden panels are ignored; if any visible one would be hit, the target falls back to
            ' the current location and the panel stays put for this event.
            If (Panel_TNSYNC.Visible And r_Panel_SYNC.IntersectsWith(r_Panel_MAJFIRM)) Or (Panel_MAJLOG.Visible And r_Panel_MAJLOG.IntersectsWith(r_Panel_MAJFIRM)) Or (Panel_TNCAL.Visible And r_Panel_CAL.IntersectsWith(r_Panel_MAJFIRM)) Or (Panel_TNCONS.Visible And r_Panel_CONS.IntersectsWith(r_Panel_MAJFIRM)) Then
                formNewPosPMAJFIRM = Panel_MAJFIRM.Location
            End If


            Panel_MAJFIRM.Location = formNewPosPMAJFIRM
            ' Saving both the location and the mouse position even after a refused step means the
            ' movement made against an obstacle is dropped, so the panel does not jump when the
            ' pointer comes back.
            formPosPMAJFIRM = formNewPosPMAJFIRM
            MouseCurrentPosPMAJFIRM = MouseNewPosPMAJFIRM
        End If
    End Sub

#End Region

#Region "ZONE_DE_DRAG_MAJLOG"
    Private Sub DragPMAJLOG_MouseUp(sender As Object, e As MouseEventArgs) Handles Pic_HandleBoxLMAJLog.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseDownPMAJLOG = False
        End If
    End Sub

    ''' <summary>
    ''' Same drag start as the firmware panel, here for the software update panel and its picture
    ''' handle.
    ''' </summary>
    Private Sub DragPMAJLOG_MouseDown(sender As Object, e As MouseEventArgs) Handles Pic_HandleBoxLMAJLog.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseDownPMAJLOG = True
            MouseCurrentPosPMAJLOG = Control.MousePosition
            formPosPMAJLOG = Panel_MAJLOG.Location

            Panel_MAJLOG.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the firmware panel's move handler: same clamping margins, same 10-pixel gap to the
    ''' four other panels.
    ''' </summary>
    Private Sub DragPMAJLOG_MouseMove(sender As Object, e As MouseEventArgs) Handles Pic_HandleBoxLMAJLog.MouseMove
        Dim r_Panel_MAJFIRM As Rectangle
        Dim r_Panel_MAJLOG As Rectangle
        Dim r_Panel_CAL As Rectangle
        Dim r_Panel_SYNC As Rectangle
        Dim r_Panel_CONS As Rectangle

        If mouseDownPMAJLOG Then
            MouseNewPosPMAJLOG = Control.MousePosition

            formNewPosPMAJLOG.X = MouseNewPosPMAJLOG.X - MouseCurrentPosPMAJLOG.X + formPosPMAJLOG.X
            formNewPosPMAJLOG.Y = MouseNewPosPMAJLOG.Y - MouseCurrentPosPMAJLOG.Y + formPosPMAJLOG.Y

            If formNewPosPMAJLOG.X < 0 Then
                formNewPosPMAJLOG.X = 0
            End If

            If formNewPosPMAJLOG.Y < 0 Then
                formNewPosPMAJLOG.Y = 0
            End If

            If formNewPosPMAJLOG.X > Me.Width - 15 - Panel_MAJLOG.Width Then
                formNewPosPMAJLOG.X = Me.Width - 15 - Panel_MAJLOG.Width
            End If

            If formNewPosPMAJLOG.Y > Me.Height - 129 - Panel_MAJLOG.Height Then
                formNewPosPMAJLOG.Y = Me.Height - 129 - Panel_MAJLOG.Height
            End If

            ' Here the firmware panel is one of the obstacles, widened like the others, and the
            ' software panel is the moving rectangle.
            r_Panel_MAJFIRM = New Rectangle(Panel_MAJFIRM.Location - New Size(10, 10), Panel_MAJFIRM.Size + New Size(20, 20))
            r_Panel_MAJLOG = New Rectangle(formNewPosPMAJLOG, Panel_MAJLOG.Size)
            r_Panel_CAL = New Rectangle(Panel_TNCAL.Location - New Size(10, 10), Panel_TNCAL.Size + New Size(20, 20))
            r_Panel_SYNC = New Rectangle(Panel_TNSYNC.Location - New Size(10, 10), Panel_TNSYNC.Size + New Size(20, 20))
            r_Panel_CONS = New Rectangle(Panel_TNCONS.Location - New Size(10, 10), Panel_TNCONS.Size + New Size(20, 20))

            If (Panel_MAJFIRM.Visible And r_Panel_MAJFIRM.IntersectsWith(r_Panel_MAJLOG)) Or (Panel_TNSYNC.Visible And r_Panel_SYNC.IntersectsWith(r_Panel_MAJLOG)) Or (Panel_TNCAL.Visible And r_Panel_CAL.IntersectsWith(r_Panel_MAJLOG)) Or (Panel_TNCONS.Visible And r_Panel_CONS.IntersectsWith(r_Panel_MAJLOG)) Then
                formNewPosPMAJLOG = Panel_MAJLOG.Location
            End If

            ' Location, stored panel position and stored mouse position are updated together so
            ' the next delta is measured from this event.
            Panel_MAJLOG.Location = formNewPosPMAJLOG
            formPosPMAJLOG = formNewPosPMAJLOG
            MouseCurrentPosPMAJLOG = MouseNewPosPMAJLOG
        End If
    End Sub
#End Region

#Region "ZONE_DE_DRAG_TNCAL"
    Private Sub DragPATNCAL_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLATNCal.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseDownPATNCAL = False
        End If
    End Sub

    ''' <summary>
    ''' Drag start for the calendar panel; the stored location is the base that every later mouse
    ''' delta is added to.
    ''' </summary>
    Private Sub DragPATNCAL_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLATNCal.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseDownPATNCAL = True
            MouseCurrentPosPATNCAL = Control.MousePosition
            formPosPATNCAL = Panel_TNCAL.Location

            Panel_TNCAL.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Same move rules as the other panels, applied to the calendar panel.
    ''' </summary>
    Private Sub DragPATNCAL_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLATNCal.MouseMove
        Dim r_Panel_MAJFIRM As Rectangle
        Dim r_Panel_MAJLOG As Rectangle
        Dim r_Panel_CAL As Rectangle
        Dim r_Panel_SYNC As Rectangle
        Dim r_Panel_CONS As Rectangle

        If mouseDownPATNCAL Then
            MouseNewPosPATNCAL = Control.MousePosition

            formNewPosPATNCAL.X = MouseNewPosPATNCAL.X - MouseCurrentPosPATNCAL.X + formPosPATNCAL.X
            formNewPosPATNCAL.Y = MouseNewPosPATNCAL.Y - MouseCurrentPosPATNCAL.Y + formPosPATNCAL.Y

            If formNewPosPATNCAL.X < 0 Then
                formNewPosPATNCAL.X = 0
            End If

            If formNewPosPATNCAL.Y < 0 Then
                formNewPosPATNCAL.Y = 0
            End If

            If formNewPosPATNCAL.X > Me.Width - 15 - Panel_TNCAL.Width Then
                formNewPosPATNCAL.X = Me.Width - 15 - Panel_TNCAL.Width
            End If

            If formNewPosPATNCAL.Y > Me.Height - 129 - Panel_TNCAL.Height Then
                formNewPosPATNCAL.Y = Me.Height - 129 - Panel_TNCAL.Height
            End If

            r_Panel_MAJFIRM = New Rectangle(Panel_MAJFIRM.Location - New Size(10, 10), Panel_MAJFIRM.Size + New Size(20, 20))
            r_Panel_MAJLOG = New Rectangle(Panel_MAJLOG.Location - New Size(10, 10), Panel_MAJLOG.Size + New Size(20, 20))
            ' The calendar panel is the moving rectangle here, tested against the four other
            ' panels widened by 10 pixels.
            r_Panel_CAL = New Rectangle(formNewPosPATNCAL, Panel_TNCAL.Size)
            r_Panel_SYNC = New Rectangle(Panel_TNSYNC.Location - New Size(10, 10), Panel_TNSYNC.Size + New Size(20, 20))
            r_Panel_CONS = New Rectangle(Panel_TNCONS.Location - New Size(10, 10), Panel_TNCONS.Size + New Size(20, 20))


            If (Panel_MAJFIRM.Visible And r_Panel_MAJFIRM.IntersectsWith(r_Panel_CAL)) Or (Panel_TNSYNC.Visible And r_Panel_SYNC.IntersectsWith(r_Panel_CAL)) Or (Panel_MAJLOG.Visible And r_Panel_MAJLOG.IntersectsWith(r_Panel_CAL)) Or (Panel_TNCONS.Visible And r_Panel_CONS.IntersectsWith(r_Panel_CAL)) Then
                formNewPosPATNCAL = Panel_TNCAL.Location
            End If


            ' When the move is refused this writes back the current location, so the panel does
            ' not move.
            Panel_TNCAL.Location = formNewPosPATNCAL
            formPosPATNCAL = formNewPosPATNCAL
            MouseCurrentPosPATNCAL = MouseNewPosPATNCAL
        End If
    End Sub
#End Region

#Region "ZONE_DE_DRAG_TNSYNC"
    Private Sub DragPATNSYNC_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLATNSync.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseDownPATNSYNC = False
        End If
    End Sub

    ''' <summary>
    ''' Drag start for the synchronisation panel; it is brought to the front so it stays visible
    ''' while moving.
    ''' </summary>
    Private Sub DragPATNSYNC_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLATNSync.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseDownPATNSYNC = True
            MouseCurrentPosPATNSYNC = Control.MousePosition
            formPosPATNSYNC = Panel_TNSYNC.Location

            Panel_TNSYNC.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Same move rules as the other panels, applied to the synchronisation panel.
    ''' </summary>
    Private Sub DragPATNSYNC_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLATNSync.MouseMove
        Dim r_Panel_MAJFIRM As Rectangle
        Dim r_Panel_MAJLOG As Rectangle
        Dim r_Panel_CAL As Rectangle
        Dim r_Panel_SYNC As Rectangle
        Dim r_Panel_CONS As Rectangle

        If mouseDownPATNSYNC Then
            MouseNewPosPATNSYNC = Control.MousePosition

            formNewPosPATNSYNC.X = MouseNewPosPATNSYNC.X - MouseCurrentPosPATNSYNC.X + formPosPATNSYNC.X
            formNewPosPATNSYNC.Y = MouseNewPosPATNSYNC.Y - MouseCurrentPosPATNSYNC.Y + formPosPATNSYNC.Y

            If formNewPosPATNSYNC.X < 0 Then
                formNewPosPATNSYNC.X = 0
            End If

            If formNewPosPATNSYNC.Y < 0 Then
                formNewPosPATNSYNC.Y = 0
            End If

            If formNewPosPATNSYNC.X > Me.Width - 15 - Panel_TNSYNC.Width Then
                formNewPosPATNSYNC.X = Me.Width - 15 - Panel_TNSYNC.Width
            End If

            If formNewPosPATNSYNC.Y > Me.Height - 129 - Panel_TNSYNC.Height Then
                formNewPosPATNSYNC.Y = Me.Height - 129 - Panel_TNSYNC.Height
            End If

            r_Panel_MAJFIRM = New Rectangle(Panel_MAJFIRM.Location - New Size(10, 10), Panel_MAJFIRM.Size + New Size(20, 20))
            r_Panel_MAJLOG = New Rectangle(Panel_MAJLOG.Location - New Size(10, 10), Panel_MAJLOG.Size + New Size(20, 20))
            r_Panel_CAL = New Rectangle(Panel_TNCAL.Location - New Size(10, 10), Panel_TNCAL.Size + New Size(20, 20))
            ' The synchronisation panel is the moving rectangle; the four others act as obstacles
            ' only while visible.
            r_Panel_SYNC = New Rectangle(formNewPosPATNSYNC, Panel_TNSYNC.Size)
            r_Panel_CONS = New Rectangle(Panel_TNCONS.Location - New Size(10, 10), Panel_TNCONS.Size + New Size(20, 20))

            If (Panel_MAJFIRM.Visible And r_Panel_MAJFIRM.IntersectsWith(r_Panel_SYNC)) Or (Panel_MAJLOG.Visible And r_Panel_MAJLOG.IntersectsWith(r_Panel_SYNC)) Or (Panel_TNCAL.Visible And r_Panel_CAL.IntersectsWith(r_Panel_SYNC)) Or (Panel_TNCONS.Visible And r_Panel_CONS.IntersectsWith(r_Panel_SYNC)) Then
                formNewPosPATNSYNC = Panel_TNSYNC.Location
            End If

            Panel_TNSYNC.Location = formNewPosPATNSYNC
            formPosPATNSYNC = formNewPosPATNSYNC
            MouseCurrentPosPATNSYNC = MouseNewPosPATNSYNC
        End If
    End Sub
#End Region

#Region "ZONE_DE_DRAG_TNCONS"
    Private Sub DragPATNCONS_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLATNCons.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseDownPATNCONS = False
        End If
    End Sub

    ''' <summary>
    ''' Drag start for the consumption panel, which completes the set of five movable panels.
    ''' </summary>
    Private Sub DragPATNCONS_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLATNCons.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseDownPATNCONS = True
            MouseCurrentPosPATNCONS = Control.MousePosition
            formPosPATNCONS = Panel_TNCONS.Location

            Panel_TNCONS.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Same move rules as the other panels, applied to the consumption panel.
    ''' </summary>
    Private Sub DragPATNCONS_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel_HandleBoxLATNCons.MouseMove
        Dim r_Panel_MAJFIRM As Rectangle
        Dim r_Panel_MAJLOG As Rectangle
        Dim r_Panel_CAL As Rectangle
        Dim r_Panel_SYNC As Rectangle
        Dim r_Panel_CONS As Rectangle


        If mouseDownPATNCONS Then
            MouseNewPosPATNCONS = Control.MousePosition

            formNewPosPATNCONS.X = MouseNewPosPATNCONS.X - MouseCurrentPosPATNCONS.X + formPosPATNCONS.X
            formNewPosPATNCONS.Y = MouseNewPosPATNCONS.Y - MouseCurrentPosPATNCONS.Y + formPosPATNCONS.Y

            If formNewPosPATNCONS.X < 0 Then
                formNewPosPATNCONS.X = 0
            End If

            If formNewPosPATNCONS.Y < 0 Then
                formNewPosPATNCONS.Y = 0
            End If

            If formNewPosPATNCONS.X > Me.Width - 15 - Panel_TNCONS.Width Then
                formNewPosPATNCONS.X = Me.Width - 15 - Panel_TNCONS.Width
            End If

            If formNewPosPATNCONS.Y > Me.Height - 129 - Panel_TNCONS.Height Then
                formNewPosPATNCONS.Y = Me.Height - 129 - Panel_TNCONS.Height
            End If

            r_Panel_MAJFIRM = New Rectangle(Panel_MAJFIRM.Location - New Size(10, 10), Panel_MAJFIRM.Size + New Size(20, 20))
            r_Panel_MAJLOG = New Rectangle(Panel_MAJLOG.Location - New Size(10, 10), Panel_MAJLOG.Size + New Size(20, 20))
            r_Panel_CAL = New Rectangle(Panel_TNCAL.Location - New Size(10, 10), Panel_TNCAL.Size + New Size(20, 20))
            r_Panel_SYNC = New Rectangle(Panel_TNSYNC.Location - New Size(10, 10), Panel_TNSYNC.Size + New Size(20, 20))
            r_Panel_CONS = New Rectangle(formNewPosPATNCONS, Panel_TNCONS.Size)

            ' Any single visible obstacle within the 10-pixel margin is enough to cancel this
            ' step.
            If (Panel_MAJFIRM.Visible And r_Panel_MAJFIRM.IntersectsWith(r_Panel_CONS)) Or (Panel_TNSYNC.Visible And r_Panel_SYNC.IntersectsWith(r_Panel_CONS)) Or (Panel_MAJLOG.Visible And r_Panel_MAJLOG.IntersectsWith(r_Panel_CONS)) Or (Panel_TNCAL.Visible And r_Panel_CAL.IntersectsWith(r_Panel_CONS)) Then
                formNewPosPATNCONS = Panel_TNCONS.Location
            End If


            Panel_TNCONS.Location = formNewPosPATNCONS
            formPosPATNCONS = formNewPosPATNCONS
            MouseCurrentPosPATNCONS = MouseNewPosPATNCONS

        End If
    End Sub

#End Region

#Region "ZONE_DE_MASK"

    ''' <summary>
    ''' Shows both update statuses as a coloured background and a text from the language tables
    ''' chosen by LG_Sel; a status value without a Case leaves the panel as it was.
    ''' </summary>
    Public Sub Control_Update()

        Select Case Firmware_Update_Status
            Case 0 'NO_UPDATE
                Panel_MAJFIRM.BackgroundImage = My.Resources.BM_V1
                L_MAJF.Text = LG_Update_MAJ1(LG_Sel)
            Case 1 'FIRWARE_IGNORE
                Panel_MAJFIRM.BackgroundImage = My.Resources.BM_R1
                L_MAJF.Text = LG_Update_MAJ2(LG_Sel)
            ' Status 2 is set only by Control_GZ_Firmware, when an outlet reports a version lower
            ' than the one in the firmware list.
            Case 2 'FIRMWARE_TOUPDATE
                Panel_MAJFIRM.BackgroundImage = My.Resources.BM_O1
                L_MAJF.Text = LG_Update_MAJ3(LG_Sel)
        End Select

        ' PopUpNewsMonitoring is called after each of the two statuses is shown, so it runs twice
        ' per call.
        PopUpNewsMonitoring()

        ' Only values 0 and 1 are shown for the software status; Timer_Update_Tick never sets any
        ' other value.
        Select Case MGZ_Update_Status
            Case 0 'NO_UPDATE
                Panel_MAJLOG.BackgroundImage = My.Resources.BM_V1
                L_MAJL.Text = LG_Update_MAJL1(LG_Sel)
            Case 1
                Panel_MAJLOG.BackgroundImage = My.Resources.BM_R1
                L_MAJL.Text = LG_Update_MAJL2(LG_Sel)
        End Select

        PopUpNewsMonitoring()

    End Sub

    ''' <summary>
    ''' Polls the registry value written back by the external updater; while it is empty the timer
    ''' keeps running and the tick does nothing else.
    ''' </summary>
    Private Sub Timer_Update_Tick(sender As Object, e As EventArgs) Handles Timer_Update.Tick
        Dim Objregkey As RegistryKey = Nothing
        Dim Firmware_Message As String = ""

        Try
            ' On ouvre la base de registre (REGEDIT)
            Objregkey = Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
            ' A missing value reads as an empty string through the default argument, which counts
            ' as no answer yet.
            Firmware_Message = Objregkey.GetValue("Firmware_Message", "")
            If Firmware_Message <> "" Then
                ' Stopping here ensures the answer is processed once; Control_New_Update restarts
                ' the timer for the next run.
                Timer_Update.Stop()

                ' NO_UPDATE resets both statuses, FIRWARE_IGNORE raises only the firmware one and
                ' MGZ_UPDATE only the software one; any other text leaves both as they were.
                If Firmware_Message = "NO_UPDATE" Then

                    Firmware_Update_Status = 0
                    MGZ_Update_Status = 0
                ElseIf Firmware_Message = "FIRWARE_IGNORE" Then
                    Firmware_Update_Status = 1
                ElseIf Firmware_Message = "MGZ_UPDATE" Then
                    MGZ_Update_Status = 1
                End If
                ' Rescanning before Control_Update matters, because the scan can raise
                ' Firmware_Update_Status from 0 to 2 and the display must show that value.
                Control_GZ_Firmware()

                Control_Update()

                Try
                    ' Failures while writing the statuses back are ignored, so the displayed state
                    ' still stands even if the registry copy is not updated.
                    Objregkey.SetValue("Firmware_Update_Status", Firmware_Update_Status)
                    Objregkey.SetValue("MGZ_Update_Status", MGZ_Update_Status)
                Catch ex As Exception

                End Try

            End If
        Catch ex As Exception

        Finally
            ' Runs on every path, including after an exception, so the registry key is always
            ' closed when it was opened.
            If Objregkey IsNot Nothing Then Objregkey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Marks every outlet whose firmware is older than the matching entry in the firmware list and
    ''' returns True if at least one was found.
    ''' </summary>
    Public Function Control_GZ_Firmware() As Boolean
        Dim r As Boolean = False

        Open_UpdInf()

        ' With an empty firmware list the function returns False at once and leaves every outlet's
        ' Require_New_Firmware flag unchanged.
        If Firmware_Count = 0 Then Control_GZ_Firmware = r : Exit Function

        For i = 0 To RGZ_Count - 1
            If RGZ(i).Groups_Count > 0 Then
                For j = 0 To RGZ(i).Groups_Count - 1
                    ' Only groups with at least one outlet are examined; empty groups are
                    ' skipped.
                    If RGZ(i).Groups(j).Priz_Count > 0 Then
                        For k = 0 To RGZ(i).Groups(j).Priz_Count - 1
                            Dim Type_Priz As String
                            Dim Current_Version As String

                            ' An outlet with a zero high firmware number or a zero MAC is treated
                            ' as unknown and is never asked to update.
                            If RGZ(i).Groups(j).Priz(k).Hi_Firmware <> 0 AndAlso RGZ(i).Groups(j).Priz(k).MAC <> 0 Then
                                ' The entry name is built from the type and firmware ID: types 0
                                ' and 6 give a MASTER_ prefix, type 10 TPH_, any other SLAVE_, so
                                ' type 6 with ID 3 looks up "MASTER_3".
                                If RGZ(i).Groups(j).Priz(k).Type = 0 Or RGZ(i).Groups(j).Priz(k).Type = 6 Then
                                    Type_Priz = "MASTER_"
                                ElseIf RGZ(i).Groups(j).Priz(k).Type = 10 Then
                                    Type_Priz = "TPH_"
                                Else
                                    Type_Priz = "SLAVE_"
                                End If

                                Type_Priz = Type_Priz & RGZ(i).Groups(j).Priz(k).ID_Firmware

                                ' The whole list is scanned without stopping, so if two entries
                                ' share a name the last one sets the flag; with no match the flag
                                ' keeps its earlier value.
                                For DB = 0 To Firmware_Count - 1
                                    If Firmware(DB).Name = Type_Priz Then

                                        ' Builds the version as Hi, a dot, then Lo padded to two
                                        ' digits with zeros, so Hi=1 and Lo=5 gives "1.05", which
                                        ' then ranks below "1.10" in the comparison that
                                        ' follows.
                                        Current_Version = String.Format("{0}.{1,2}", RGZ(i).Groups(j).Priz(k).Hi_Firmware, RGZ(i).Groups(j).Priz(k).Lo_Firmware).Replace(" ", "0")

                                        ' This compares the versions as numbers, so the Hi parts
                                        ' are ordered whatever their number of digits.
                                        If Val(Current_Version) < Val(Firmware(DB).Version) Then
                                            ' The status only moves from 0 to 2; a status of 1 set
                                            ' from the updater's answer is kept.
                                            If Firmware_Update_Status = 0 Then
                                                Firmware_Update_Status = 2 'FIRMWARE_TOUPDATE
                                            End If
                                            RGZ(i).Groups(j).Priz(k).Require_New_Firmware = True
                                            ' Once one outlet needs an update the result stays
                                            ' True for the rest of the scan.
                                            r = True
                                        Else
                                            RGZ(i).Groups(j).Priz(k).Require_New_Firmware = False
                                        End If
                                    End If
                                Next
                            Else
                                ' Outlets skipped for missing version or MAC get their flag
                                ' cleared so an earlier True does not linger.
                                RGZ(i).Groups(j).Priz(k).Require_New_Firmware = False
                            End If
                        Next
                    End If
                Next
            End If
        Next i


        Control_GZ_Firmware = r
    End Function

    Private Sub PMAJFIRM_Click(sender As Object, e As EventArgs) Handles Panel_MAJFIRM.Click, Panel_Image_MAJ_Firm.Click, L_MAJF.Click
        ' Status 2 sends the user to the network tab with the tree fully expanded before the modal
        ' dialog opens; status 1 launches the updater instead; status 0 opens the firmware list.
        If Firmware_Update_Status = 2 Then

            ' Tab index 1 is the tab holding the network tree; the refreshes paint it before the
            ' modal dialog blocks the form.
            TabControl1.SelectedIndex = 1
            TP_Reseau.Refresh()
            TV_Reseau.Refresh()

            TV_Reseau.ExpandAll()
            TV_Reseau.Select()
            ' Scrolling the selected node to the top keeps the expanded tree starting at the
            ' selection under the dialog.
            TV_Reseau.TopNode = TV_Reseau.SelectedNode

            ' Set_WinMask receives this form and the dialog to show, and ShowDialog blocks until
            ' the user closes it.
            Form_Mask.Set_WinMask(Me, Form_Info_Update)
            Form_Mask.ShowDialog()
        ElseIf Firmware_Update_Status = 1 Then
            Control_New_Update()
        Else
            ' Up to date: the firmware list, where the updater can be asked for new files.
            Form_Mask.Set_WinMask(Me, Form_ROMS_Path)
            Form_Mask.ShowDialog()
        End If
        ' CheckIfNewInstall runs after every branch, once the dialog is closed or the updater has
        ' been started.
        CheckIfNewInstall()
    End Sub

    ''' <summary>
    ''' Clicks on the software update panel do nothing while MGZ_Update_Status is 0.
    ''' </summary>
    Private Sub PMAJLOG_Click(sender As Object, e As EventArgs) Handles Panel_MAJLOG.Click, Panel_Image_MAJ_Soft.Click, L_MAJL.Click
        If MGZ_Update_Status <> 0 Then
            Control_New_Update()
        End If
    End Sub

    ''' <summary>
    ''' Starts the updater placed beside the application and waits for its answer through
    ''' Timer_Update; if the file is missing nothing is started.
    ''' </summary>
    Private Sub Control_New_Update()
        Dim Objregkey As RegistryKey

        If File.Exists(My.Application.Info.DirectoryPath & "\DnlRom.exe") Then
            Try

                Objregkey = Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
                ' Clearing the message first means Timer_Update_Tick can only pick up the answer
                ' of this run, not one left from an earlier run.
                Objregkey.SetValue("Firmware_Message", "")
                Objregkey.Close()

                ' If starting the process throws, the catch skips Timer_Update.Start, so no
                ' polling takes place for that attempt.
                Process.Start(My.Application.Info.DirectoryPath & "\DnlRom.exe")
                Timer_Update.Start()

            Catch ex As Exception

            End Try
        End If
        CheckIfNewInstall()
    End Sub

    Private Sub mgzplusbtn_Click(sender As Object, e As EventArgs) Handles But_MGZPlus.Click
        ' Process.Start with an address opens it in the user's default browser.
        Process.Start("http://mygreenprizplus.example/")
    End Sub

    ''' <summary>
    ''' Bound to MouseHover, so the highlighted image appears only after the pointer rests on the
    ''' button; MouseLeave restores the normal one.
    ''' </summary>
    Private Sub mgzplusbtn_MouseEnter(sender As Object, e As EventArgs) Handles But_MGZPlus.MouseHover
        But_MGZPlus.Image = My.Resources.mgzplus
    End Sub

    Private Sub mgzplusbtn_MouseExit(sender As Object, e As EventArgs) Handles But_MGZPlus.MouseLeave
        But_MGZPlus.Image = My.Resources.mgzplus_i
    End Sub


#End Region

#Region "ONGLET_ACCESSOIRES"
    ''' <summary>
    ''' Every accessory button, including each RF button and the temperature add button, opens the
    ''' same modal accessories dialog.
    ''' </summary>
    Private Sub But_Accessoires_Click(sender As Object, e As EventArgs) Handles But_Manage_Accessories.Click, But_RF_Button5_add.Click, But_RF_Button4_add.Click, But_RF_Button3_add.Click, But_RF_Button2_add.Click, But_RF_Button1_add.Click, But_RF_Temperature_add.Click
        Form_Mask.Set_WinMask(Me, Form_Accessoires)
        Form_Mask.ShowDialog()

        ' GZ_sel below 0 means no item is selected, so the accessory displays are refreshed only
        ' when one is; the tree pictograms are refreshed in both cases.
        If GZ_sel >= 0 Then
            Aff_GZ_Accessoire_Temperature()
            Aff_GZ_Accessoire_BoutonRF()
        End If
        TV_Reseau_Set_Pictos()
    End Sub

#End Region


End Class
