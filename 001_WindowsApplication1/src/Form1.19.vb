' Manages the calendar tree in the main form: deleting one calendar or a whole calendar group,
' exporting a calendar, opening advanced settings, loading the selected calendar into the editor
' and showing expiry status. The shared indexes GroupCal_sel and Cal_sel are set by
' TV_Calendriers_AfterSelect, which scans the tree, and are read by the delete and export
' handlers. This only works while tree node positions match the Calendar_Groups and Calendar_Infos
' array positions. Deletions remove files, clear the calendar on every RGZ prize that used it,
' shift the arrays down, remove the matching tree node, then refresh the displays and rerun
' Control_Expiration_Date. Pending edits are saved through Save_Calendrier before the selection
' changes, and Calendar_Modified is cleared after each load.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected calendar after confirmation. No is the default button, so pressing
    ''' Enter does not delete. Both GroupCal_sel and Cal_sel must point at a calendar, because they
    ''' index the arrays directly.
    ''' </summary>
    Private Sub Actions_Calendar_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Calendar_Del1.Click, But_Actions_Calendar_Del.Click

        Panel_OptionsActionsCalTreeView.Visible = False
        If MsgBox(Langue.LG_Req_Del_Calendar(Langue.LG_Sel), CType((MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2), MsgBoxStyle), Langue.LG_Req_Del_Calendar_Title(Langue.LG_Sel)) = MsgBoxResult.Yes Then

            If Calendar_Modified = True Then

                If Cal_sel <> -1 And GroupCal_sel <> -1 Then
                    Save_Calendrier(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path)
                End If
            End If

            Try


                Dim R, G, C, CG As Integer
                ' The file is deleted only if it exists, so a missing file does not stop the
                ' in-memory removal below.
                If IO.File.Exists(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path) Then IO.File.Delete(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path)
                ' Walks every prize of every group of every RGZ entry. A prize is detached only
                ' when both its group name and its calendar name match, so prizes using a
                ' same-named calendar in another group are left untouched.
                If RGZ_Count > 0 Then
                    For R = 0 To RGZ_Count - 1
                        If RGZ(R).Groups_Count > 0 Then
                            For G = 0 To RGZ(R).Groups_Count - 1
                                If RGZ(R).Groups(G).Priz_Count > 0 Then
                                    For C = 0 To RGZ(R).Groups(G).Priz_Count - 1
                                        If RGZ(R).Groups(G).Priz(C).Calendar_Group = Calendar_Groups(GroupCal_sel).Name Then
                                            If RGZ(R).Groups(G).Priz(C).Calendar_Name = Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name Then
                                                ' The prize is set back to "#" with zeroed params
                                                ' and start date, and flagged for a calendar upload.
                                                RGZ(R).Groups(G).Priz(C).Calendar_Name = "#"
                                                RGZ(R).Groups(G).Priz(C).Calendar_Params = 0
                                                RGZ(R).Groups(G).Priz(C).Calendar_Start_Date = 0
                                                RGZ(R).Groups(G).Priz(C).Require_Upload_Calendar = True
                                            End If
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    Next
                End If
                ' Removes the entry by shifting later entries down one slot. Example: Count 3 and
                ' Cal_sel 0 gives Count 2, with entries 1 and 2 copied to 0 and 1. When the last
                ' entry is deleted, Cal_sel equals the new Count and no copy is needed.
                Calendar_Groups(GroupCal_sel).Count -= 1
                If Calendar_Groups(GroupCal_sel).Count > 0 Then
                    If Cal_sel < Calendar_Groups(GroupCal_sel).Count Then
                        For CG = Cal_sel To Calendar_Groups(GroupCal_sel).Count - 1
                            Calendar_Groups(GroupCal_sel).Calendar_Infos(CG) = Calendar_Groups(GroupCal_sel).Calendar_Infos(CG + 1)
                        Next
                    End If
                End If
                ' The tree node at the same indexes is removed, keeping tree and arrays aligned
                ' for later index-based scans.
                TV_Calendriers.Nodes(GroupCal_sel).Nodes(Cal_sel).Remove()


                ' Network, group and prize panels and their icons are redrawn, since prizes may
                ' just have lost their calendar.
                Aff_Reseau_Infos()
                Aff_Group_Infos()
                Aff_Priz_Infos()
                TV_Reseau_Set_Pictos()


            Catch ex As Exception
                ' Any failure, such as an IOException from the delete, is shown, and the refresh
                ' calls after the Try still run.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
            ' These run whether or not the Try succeeded: action buttons, focus back to the tree,
            ' expiry icons and layout are recomputed.
            Set_But_Action_Cal()
            TV_Calendriers.Select()
            Control_Expiration_Date()
            AdaptAffichageCalendriers()

        End If
        ' Runs even when the user answered No.
        CheckIfNewInstall()

    End Sub

    ''' <summary>
    ''' Deletes the selected group: its folder is removed recursively with all calendar files in it,
    ''' then its entry and tree node.
    ''' </summary>
    Private Sub Actions_Calendar_Del_Group_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Calendar_Del_Group.Click, But_Actions_Group_Calendar_Del.Click

        Panel_OptionsActionsCalTreeView.Visible = False
        If MsgBox(Langue.LG_Req_Del_Calendar_Group(Langue.LG_Sel), CType((MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2), MsgBoxStyle), Langue.LG_Req_Del_Calendar_Group_Title(Langue.LG_Sel)) = MsgBoxResult.Yes Then

            Try
                Dim R, G, C, CG, I, sel As Integer
                If IO.Directory.Exists(Calendar_Groups(GroupCal_sel).Path) Then IO.Directory.Delete(Calendar_Groups(GroupCal_sel).Path, True)
                If Calendar_Groups(GroupCal_sel).Count > 0 Then
                    If RGZ_Count > 0 Then
                        For R = 0 To RGZ_Count - 1
                            If RGZ(R).Groups_Count > 0 Then
                                For G = 0 To RGZ(R).Groups_Count - 1
                                    If RGZ(R).Groups(G).Priz_Count > 0 Then
                                        For C = 0 To RGZ(R).Groups(G).Priz_Count - 1
                                            ' Each prize is checked against every calendar of the
                                            ' group and cleared if it names this group and any of
                                            ' them.
                                            For CG = 0 To Calendar_Groups(GroupCal_sel).Count - 1
                                                If RGZ(R).Groups(G).Priz(C).Calendar_Group = Calendar_Groups(GroupCal_sel).Name Then
                                                    If RGZ(R).Groups(G).Priz(C).Calendar_Name = Calendar_Groups(GroupCal_sel).Calendar_Infos(CG).Name Then
                                                        RGZ(R).Groups(G).Priz(C).Calendar_Name = "#"
                                                        RGZ(R).Groups(G).Priz(C).Calendar_Params = 0
                                                        RGZ(R).Groups(G).Priz(C).Calendar_Start_Date = 0
                                                        RGZ(R).Groups(G).Priz(C).Require_Upload_Calendar = True
                                                    End If
                                                End If
                                            Next
                                        Next
                                    End If
                                Next
                            End If
                        Next
                    End If
                End If

                ' Same shift-down removal as for a single calendar, applied to the group array.
                Calendar_Groups_Count -= 1
                If Calendar_Groups_Count > 0 Then
                    If GroupCal_sel < Calendar_Groups_Count Then
                        For I = GroupCal_sel To Calendar_Groups_Count - 1
                            Calendar_Groups(I) = Calendar_Groups(I + 1)
                        Next
                    End If
                End If
                ' GroupCal_sel is cleared before the node is removed. If the removal raises
                ' AfterSelect, that handler's save guard then skips indexing the deleted group.
                sel = GroupCal_sel
                GroupCal_sel = -1
                TV_Calendriers.Nodes(sel).Remove()


                Aff_Reseau_Infos()
                Aff_Group_Infos()
                Aff_Priz_Infos()
                TV_Reseau_Set_Pictos()


            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
            Set_But_Action_Cal()
        End If
        ' Unlike the single-calendar delete, these refreshes also run when the user cancelled.
        Control_Expiration_Date()
        AdaptAffichageCalendriers()
        CheckIfNewInstall()

    End Sub

    Private Sub Actions_Cal_ParamètresAvancés_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Cal_ParamètresAvancés.Click, But_Actions_Param_Avance.Click

        ' Shows the calendar preferences form modally behind the mask form. The week grid and
        ' network icons are redrawn once it closes, since settings may have changed.
        Form_Mask.Set_WinMask(Me, Form_Prefs_Calendar)
        Form_Mask.ShowDialog()
        Aff_Week()
        TV_Reseau_Set_Pictos()

    End Sub

    Private Sub Actions_Cal_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Cal_Export.Click, But_Actions_Calendar_Export.Click


        Panel_OptionsActionsCalTreeView.Visible = False

        ' The dialog opens in the last used import/export folder and proposes the calendar name
        ' with the .mgzcal extension. Both selection indexes must point at a calendar.
        Dim Save_Dlg As New SaveFileDialog
        Save_Dlg.RestoreDirectory = True
        Save_Dlg.InitialDirectory = Folder_Import_Export
        Save_Dlg.FileName = Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name & ".mgzcal"
        Save_Dlg.Filter = "Fichiers calendrier|*.mgzcal"
        Save_Dlg.CheckPathExists = True
        If Save_Dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                ' Remembers the chosen folder for the next dialog. An error here is swallowed, so
                ' the export still proceeds.
                Folder_Import_Export = My.Computer.FileSystem.GetFileInfo(Save_Dlg.FileName).DirectoryName
            Catch ex As Exception
            End Try

            ' Writes to the chosen path through Save_Calendrier, the same routine used for
            ' in-place saves with the calendar's own path.
            Save_Calendrier(Save_Dlg.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Sets each calendar's and each group's tree icon from the expiry dates, then the global
    ''' status picture, tooltip and banner.
    ''' </summary>
    Sub Control_Expiration_Date()

        Dim C, cal, Time_Span_From_Now As Integer, A_Day_Expire, J_Day_Expire, Cal_Have_Dated, Cal_Have_Expired As Boolean
        A_Day_Expire = False
        J_Day_Expire = False
        If Calendar_Groups_Count > 0 Then
            For C = 0 To Calendar_Groups_Count - 1
                ' Cal_Have_Dated and Cal_Have_Expired are reset for each group, while A_Day_Expire
                ' and J_Day_Expire collect across all groups for the overall status below.
                Cal_Have_Dated = False
                Cal_Have_Expired = False
                If Calendar_Groups(C).Count > 0 Then
                    For cal = 0 To Calendar_Groups(C).Count - 1
                        With Calendar_Groups(C).Calendar_Infos(cal)
                            ' Days left: Fix truncates toward zero, then 1 is added. Example: 2.5
                            ' days ahead gives 2, then 3. Half a day past gives 0, then 1
                            ' (nearing, not expired). 1.5 days past gives -1, then 0 (expired).
                            Dim Time_Span = New TimeSpan(.Date_LastAction.Ticks - DateTime.Now.Ticks)
                            Time_Span_From_Now = Fix(Time_Span.TotalDays)
                            Time_Span_From_Now += 1
                            ' A value within the Num_CalExpirAvert threshold counts as dated. Zero
                            ' or less is expired (image 18), otherwise nearing (image 17).
                            ' Anything beyond the threshold gets image 5.
                            If Time_Span_From_Now <= CInt(Num_CalExpirAvert.Value) Then
                                Cal_Have_Dated = True
                                If Time_Span_From_Now <= 0 Then
                                    J_Day_Expire = True
                                    Cal_Have_Expired = True
                                    ' Tree nodes are addressed with the same group and calendar
                                    ' indexes as the arrays.
                                    TV_Calendriers.Nodes(C).Nodes(cal).ImageIndex = 18
                                    TV_Calendriers.Nodes(C).Nodes(cal).SelectedImageIndex = 18
                                Else
                                    A_Day_Expire = True
                                    TV_Calendriers.Nodes(C).Nodes(cal).ImageIndex = 17
                                    TV_Calendriers.Nodes(C).Nodes(cal).SelectedImageIndex = 17
                                End If
                            Else
                                TV_Calendriers.Nodes(C).Nodes(cal).ImageIndex = 5
                                TV_Calendriers.Nodes(C).Nodes(cal).SelectedImageIndex = 5
                            End If
                        End With
                    Next


                End If
                ' Group icon: any expired calendar takes priority, then "none within threshold",
                ' otherwise at least one calendar is nearing.
                If Cal_Have_Expired Then
                    TV_Calendriers.Nodes(C).ImageIndex = 73
                    TV_Calendriers.Nodes(C).SelectedImageIndex = 73
                ElseIf Cal_Have_Dated = False Then
                    TV_Calendriers.Nodes(C).ImageIndex = 74
                    TV_Calendriers.Nodes(C).SelectedImageIndex = 74
                Else
                    TV_Calendriers.Nodes(C).ImageIndex = 72
                    TV_Calendriers.Nodes(C).SelectedImageIndex = 72
                End If

            Next
        End If

        ' Global status: expired takes priority, nearing applies only when nothing has expired,
        ' otherwise OK. The banner panel is made visible in all three cases.
        If A_Day_Expire AndAlso Not J_Day_Expire Then

            Panel_TNCAL.Visible = True
            Set_Picto_Etat(Pic_Status_GZ_Calendar, 4)

            ToolTip2.SetToolTip(Pic_Status_GZ_Calendar, Langue.LG_Cal_Expire(Langue.LG_Sel))
            L_ATNCAL.Text = Langue.LG_Cal_ExpireCrt(Langue.LG_Sel)

            Panel_TNCAL.BackgroundImage = My.Resources.BM_O1
        ElseIf J_Day_Expire Then

            Panel_TNCAL.Visible = True
            Set_Picto_Etat(Pic_Status_GZ_Calendar, 5)

            ToolTip2.SetToolTip(Pic_Status_GZ_Calendar, Langue.LG_Cal_Expired(Langue.LG_Sel))
            Panel_TNCAL.BackgroundImage = My.Resources.BM_R1
            L_ATNCAL.Text = Langue.LG_Cal_Expired(Langue.LG_Sel)
        Else

            Set_Picto_Etat(Pic_Status_GZ_Calendar, 3)

            ToolTip2.SetToolTip(Pic_Status_GZ_Calendar, Langue.LG_Cal_DateOk(Langue.LG_Sel))
            Panel_TNCAL.BackgroundImage = My.Resources.BM_V1
            L_ATNCAL.Text = Langue.LG_Cal_DateOk(Langue.LG_Sel)
            Panel_TNCAL.Visible = True

        End If

        ' The news popup check runs at the end of every expiry refresh.
        PopUpNewsMonitoring()
    End Sub

    Private Sub TV_Calendriers_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV_Calendriers.AfterSelect

        ' While Calendar_Event_EN is false, the handler does nothing and the selection indexes
        ' keep their old values.
        If Calendar_Event_EN = False Then Exit Sub
        ' Saves edits of the previously selected calendar while the indexes still point at it,
        ' before they are reset below.
        If Calendar_Modified Then
            If Cal_sel <> -1 And GroupCal_sel <> -1 Then
                Save_Calendrier(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path)
            End If
        End If


        ' Both indexes are reset, then the tree is scanned. A selected group node sets only
        ' GroupCal_sel, and a selected calendar node sets both. If no node matches, both stay -1.
        GroupCal_sel = -1
        Cal_sel = -1
        If Calendar_Groups_Count > 0 Then
            For R = 0 To Calendar_Groups_Count - 1
                If TV_Calendriers.Nodes(R).IsSelected Then

                    GroupCal_sel = R
                    Exit For
                Else
                    If Calendar_Groups(R).Count > 0 Then
                        For C = 0 To Calendar_Groups(R).Count - 1
                            If TV_Calendriers.Nodes(R).Nodes(C).IsSelected Then

                                GroupCal_sel = R
                                Cal_sel = C
                                ' This leaves only the inner loop. The outer loop keeps running,
                                ' but a TreeView has one selected node, so the indexes are not
                                ' overwritten.
                                Exit For
                            End If
                        Next
                    End If
                End If
            Next
        End If
        ' Only a calendar node loads the editor. A group node or no selection falls through to the
        ' disabling branch.
        If Cal_sel >= 0 Then

            Panel_Info_Cal.Enabled = True
            MonthCalendar1.Enabled = True
            Panel_Cal_Expir.Visible = True

            Dim j, h, h2 As Integer
            ' Clears the whole grid (weeks 0 to 158, days 0 to 6, 96 slots each) so nothing from
            ' the previously shown calendar survives a partial load.
            For j = 0 To 158
                For h = 0 To 6
                    For h2 = 0 To 95
                        Calendar(j, h, h2) = 0
                    Next
                Next
            Next
            If Load_Calendrier(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path) Then
                ' Opens on the week in progress. Previous and next are disabled at the first and
                ' last week indexes, 0 and 158.
                Calendar_WeekSel = Calendar_WeekInProgress
                If Calendar_WeekSel = 0 Then But_Week_Prev.Enabled = False Else But_Week_Prev.Enabled = True
                If Calendar_WeekSel = 158 Then But_Week_Next.Enabled = False Else But_Week_Next.Enabled = True
                Calendar_MouseDown = MouseButtons.None
                MonthCalendar1.MinDate = Calendar_DateDébut
                ' 159 weeks times 7 is 1113 days, so start + 1112 is the last day covered by the
                ' grid.
                MonthCalendar1.MaxDate = Calendar_DateDébut.AddDays(1112)
                ' The date picker goes to the first day of the current week, start + week × 7; for
                ' example, week 10 gives start + 70 days.
                DTP_Calendar_Set(Calendar_DateDébut.AddDays(((Calendar_WeekInProgress) * 7)), False)
                Nb_Jours_fériés = 0

                ' Holidays are reloaded for each calendar. A failed load blanks the filename, so
                ' later selections skip the load.
                If Calendar_Holidays_FileName <> "" Then
                    If Load_jours_Fériés(Calendar_Holidays_FileName) = False Then Calendar_Holidays_FileName = ""
                End If
                Aff_Calendar_info()
                Aff_Week()
                ' When the content is taller than the panel, it scrolls to the middle; for
                ' example, Maximum 1000 and Height 400 give Value 300.
                If Panel_Calendar.VerticalScroll.Maximum > Panel_Calendar.Height Then Panel_Calendar.VerticalScroll.Value = (Panel_Calendar.VerticalScroll.Maximum - Panel_Calendar.Height) / 2

                ' Growing and then shrinking by one pixel leaves the size unchanged but raises the
                ' panel's resize handling.
                Panel_Calendar.Height = Panel_Calendar.Height + 1
                Panel_Calendar.Height = Panel_Calendar.Height - 1

                Trace_Calendar(False)
                Panel_Calendar.Invalidate()


                ' Cleared after loading, so filling the grid is not treated as a user edit to save
                ' on the next selection change.
                Calendar_Modified = False

            Else

                Panel_Week_Edit.Visible = False


                Panel_Calendar_infos.Visible = False
            End If

        Else
            Panel_Week_Edit.Visible = False

            Panel_Calendar_infos.Visible = False
            MonthCalendar1.Enabled = False
            Panel_Info_Cal.Enabled = False
            Panel_Cal_Expir.Visible = False
        End If

        Set_But_Action_Cal()
    End Sub

    Private Sub TV_Calendriers_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TV_Calendriers.NodeMouseClick
        ' Selects the clicked node first, so a right-click also changes the selection and runs
        ' AfterSelect (save and load) before the action panel is prepared.
        Me.TV_Calendriers.SelectedNode = e.Node
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' Same scan as AfterSelect, but it only records whether the selected node is a group
            ' or a calendar.
            Dim Is_Cal_Select, Is_Group_Select As Boolean
            Is_Group_Select = False
            Is_Cal_Select = False
            Dim R, G As Integer
            If Calendar_Groups_Count > 0 Then
                For R = 0 To Calendar_Groups_Count - 1
                    If TV_Calendriers.Nodes(R).IsSelected Then

                        Is_Group_Select = True
                        Exit For
                    Else
                        If Calendar_Groups(R).Count > 0 Then
                            For G = 0 To Calendar_Groups(R).Count - 1
                                If TV_Calendriers.Nodes(R).Nodes(G).IsSelected Then

                                    Is_Cal_Select = True
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                Next
            End If

            For Each CTRL As Control In Panel_OptionsActionsCalTreeView.Controls
                If TypeOf CTRL Is Button Then
                    CTRL.Enabled = True
                    CTRL.BackColor = bleu
                    ' Each button's Tag names the node kind it serves. For a group, only Tags
                    ' containing "group" stay enabled; for a calendar, only those containing
                    ' "calendar". Every button in the panel needs a non-null Tag, or ToString
                    ' throws.
                    If Not CTRL.Tag.ToString.ToLower.Contains("group") And Is_Group_Select = True Then
                        CTRL.Enabled = False
                        CTRL.BackColor = grisclair
                    ElseIf Not CTRL.Tag.ToString.ToLower.Contains("calendar") And Is_Cal_Select = True Then
                        CTRL.Enabled = False
                        CTRL.BackColor = grisclair
                    End If
                End If
            Next


            ' Called after the Tag-based enabling, so whatever it sets takes precedence.
            affectationPrivileges()
            Panel_OptionsActionsCalTreeView.Visible = True

        End If

    End Sub

    Private Sub Pic_Calendar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Calendar.MouseEnter
        ' Hour display is on while the pointer is over the picture. The grid is redrawn and the
        ' panel takes focus, so keyboard and wheel input reach it.
        CalEdit_ShowHour = True
        Trace_Calendar(False)
        Panel_Calendar.Invalidate()
        Panel_Calendar.Focus()
    End Sub

    Private Sub Pic_Calendar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Calendar.MouseLeave
        ' Turns the hour display off again and redraws without it.
        CalEdit_ShowHour = False
        Trace_Calendar(False)
        Panel_Calendar.Invalidate()
    End Sub

    ''' <summary>
    ''' Fills the date labels and the expiry banner for the calendar currently loaded by
    ''' AfterSelect.
    ''' </summary>
    Sub Aff_Calendar_info()

        Dim diff_J As Integer
        Dim date_calendar_end As Date

        ' Dates are shown as day, localized month name, year. LG_Months is indexed from 0, hence
        ' Month - 1.
        L_Calendar_Date_start.Text = CStr(Calendar_DateDébut.Day) & " " & Langue.LG_Months(Langue.LG_Sel, Calendar_DateDébut.Month - 1) & " " & CStr(Calendar_DateDébut.Year)

        L_Calendar_Date_Last_Action.Text = CStr(Calendar_DateLastAction.Day) & " " & Langue.LG_Months(Langue.LG_Sel, Calendar_DateLastAction.Month - 1) & " " & CStr(Calendar_DateLastAction.Year)

        ' The end date uses the same 1112-day span as MonthCalendar1.MaxDate.
        date_calendar_end = Calendar_DateDébut.AddDays(1112)
        L_Calendar_Date_End.Text = CStr(date_calendar_end.Day) & " " & Langue.LG_Months(Langue.LG_Sel, date_calendar_end.Month - 1) & " " & CStr(date_calendar_end.Year)
        L_Calendar_Last_Modif.Text = CStr(Calendar_DateModification.Day) & " " & Langue.LG_Months(Langue.LG_Sel, Calendar_DateModification.Month - 1) & " " & CStr(Calendar_DateModification.Year)

        ' Same days-left formula as Control_Expiration_Date, applied to the loaded calendar's
        ' Calendar_DateLastAction.
        Dim Time_Span_From_Now = New TimeSpan(Calendar_DateLastAction.Ticks - DateTime.Now.Ticks)
        diff_J = Fix(Time_Span_From_Now.TotalDays)
        diff_J += 1

        ' Order of checks: 1 gives the 24-hour message; values up to the threshold give a warning
        ' with the count (threshold 7, value 5 shows 5 days); larger values show a plain count; 0
        ' or less shows expired. The 1-day case is checked first, so it appears even when the
        ' threshold is below 1.
        If diff_J > 0 Then
            If diff_J <= 1 Then
                L_ExpirationLeft.Text = Langue.LG_Cal_Expire24(Langue.LG_Sel)
                L_ExpirationLeft.ForeColor = Color.White
                Panel_Cal_Expir.BackgroundImage = My.Resources.fd_oj
            ElseIf diff_J <= CInt(Num_CalExpirAvert.Value) Then
                L_ExpirationLeft.Text = Langue.LG_Attention(Langue.LG_Sel).ToUpper & " " & String.Format(Langue.LG_Cal_ExpirexDay(Langue.LG_Sel), diff_J)
                L_ExpirationLeft.ForeColor = Color.White
                Panel_Cal_Expir.BackgroundImage = My.Resources.fd_oj
            Else
                L_ExpirationLeft.Text = String.Format(Langue.LG_Cal_ExpirexDay(Langue.LG_Sel), diff_J)
                L_ExpirationLeft.ForeColor = Color.White
                Panel_Cal_Expir.BackgroundImage = My.Resources.fd_cal
            End If
        Else

            L_ExpirationLeft.Text = Langue.LG_Cal_AttExpired(Langue.LG_Sel)
            L_ExpirationLeft.ForeColor = Color.White
            Panel_Cal_Expir.BackgroundImage = My.Resources.fd_rg
        End If
        ' The how-to panel is shown only while the tree has no nodes.
        If TV_Calendriers.Nodes.Count = 0 Then
            Panel_HowToCalendarEdit.Visible = True
        Else
            Panel_HowToCalendarEdit.Visible = False
        End If
    End Sub

End Class
