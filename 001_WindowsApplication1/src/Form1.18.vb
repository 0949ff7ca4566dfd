' Creates, duplicates and renames calendar groups and calendars, keeping three things in step. On
' disk, a group is a folder under Folder_Files\MySelviVik\Calendar and a calendar is a .cfg file
' inside it. In memory they are Calendar_Groups and its Calendar_Infos arrays. In the
' TV_Calendriers tree, root node i is group i and its child c is calendar c. Each action first
' saves the open calendar if Calendar_Modified is set, then changes GroupCal_sel and Cal_sel.
' Renames also rewrite the matching Priz references held under RGZ.
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Globalization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prompts for a group name, creates its folder, appends it to Calendar_Groups and as a new
    ''' root tree node, and selects it. On success it goes straight on to ask for a first calendar
    ''' in that group.
    ''' </summary>
    Private Sub NewGroupCalendarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Calendar_Add_Group.Click, But_Actions_Calendar_New_Group.Click, But_Ajout_Groupe_Calendrier.Click
        '--------------------------------------------
        'Create a New Calendar Group
        '-------------------------------------------
        Dim t As Integer
        Dim Str As String
        Dim Temp_TreeView1 As TreeNode
        Dim Group_Created As Boolean = False

        ' Form_NewGZ is shared by several prompts, so its texts and hint are reset before each
        ' use.
        Form_NewGZ.L_Commentaire_New.Text = ""
        Panel_OptionsActionsCalTreeView.Visible = False
        Form_NewGZ.L_Title_New.Text = Intercaler_Espaces(LG_Title_NewCalendarGroup(LG_Sel))
        Form_NewGZ.Label1_New.Text = LG_NewCalendarGroup(LG_Sel)
        Form_NewGZ.But_Add_New.Text = LG_Add(LG_Sel)
        Form_NewGZ.But_Quit_New.Text = LG_Cancel(LG_Sel)
        Form_Mask.Set_WinMask(Me, Form_NewGZ)

' Each pass clears the input and shows the dialog again. Pressing OK with an empty name shows the
' hint and loops, so the code below always gets a non-empty name.
LOOP_CREAT_CALENDAR_GROUP:
        'Param TextBox
        Form_NewGZ.L_inputname_New.Text = ""
        Form_NewGZ.L_inputname_New.MaxLength = 30
        t = Form_Mask.ShowDialog
        ' ShowDialog returns a DialogResult, where 2 is Cancel and 1 is OK. Any result other than
        ' OK leaves without changing anything.
        If t = 2 Then
            Exit Sub
        ElseIf t <> 1 Then
            Exit Sub
        Else
            If Form_NewGZ.L_inputname_New.Text = "" Then
                Form_NewGZ.L_Commentaire_New.Text = LG_Commentaire(LG_Sel)
                Form_NewGZ.L_Commentaire_New.Refresh()
                GoTo LOOP_CREAT_CALENDAR_GROUP
            End If
        End If
        Form_NewGZ.L_Commentaire_New.Text = ""

        ' The open calendar is flushed to its own file first, because Cal_sel is reset below and
        ' create_calendar then overwrites the shared Calendar data.
        If Calendar_Modified AndAlso Cal_sel <> -1 AndAlso GroupCal_sel <> -1 Then
            Fichiers.Save_Calendrier(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path)
        End If

        Str = Form_NewGZ.L_inputname_New.Text
        ' Characters Windows forbids in file names are mapped to allowed ones, e.g. "A/B?" becomes
        ' "A_B_" and "<x>" becomes "{x}". Two different inputs can therefore map to the same
        ' folder name.
        Str = Str.Replace("/", "_").Replace("\", "_").Replace(":", "_").Replace("*", "_").Replace("?", "_").Replace(Chr(34), "'").Replace("|", "_").Replace("<", "{").Replace(">", "}")
        ' Duplicates are detected only by an existing folder of that name, not by searching
        ' Calendar_Groups.
        If Not IO.Directory.Exists(Folder_Files & "\MySelviVik\Calendar\" & Str) Then
            'create Record
            Try
                IO.Directory.CreateDirectory(Folder_Files & "\MySelviVik\Calendar\" & Str)

                Calendar_Groups_Count += 1
                ' The array grows by one and keeps its entries, e.g. Count 2 becomes 3 with
                ' indexes 0 to 2. The new group sits at index 2 with no calendars.
                ReDim Preserve Calendar_Groups(0 To Calendar_Groups_Count - 1)
                Calendar_Groups(Calendar_Groups_Count - 1).Count = 0
                Calendar_Groups(Calendar_Groups_Count - 1).Name = Str
                Calendar_Groups(Calendar_Groups_Count - 1).Path = Folder_Files & "\MySelviVik\Calendar\" & Str

                ' Cal_sel = -1 marks that a group, not a calendar, is selected.
                Cal_sel = -1

                'Create TREEVIEW NODE
                Temp_TreeView1 = New TreeNode(Str)
                Temp_TreeView1.ImageIndex = 74
                Temp_TreeView1.SelectedImageIndex = 74

                ' The node is appended last, so its index equals the new array index
                ' Calendar_Groups_Count - 1, which the selection two lines below relies on.
                TV_Calendriers.Nodes.Add(Temp_TreeView1)

                GroupCal_sel = Calendar_Groups_Count - 1
                TV_Calendriers.SelectedNode = TV_Calendriers.Nodes(GroupCal_sel)
                Group_Created = True

            Catch ex As Exception
                ' If CreateDirectory throws, the count, array and tree have not been touched yet
                ' and Group_Created stays False.
                MsgBox(ex.Message, MsgBoxStyle.Critical, LG_Attention(LG_Sel))
            End Try
        Else
            Beep()
            ' The name is already taken on disk: beep, show a message, create nothing.
            MsgBox(LG_Cal_GroupGoublon(LG_Sel), MsgBoxStyle.Critical, LG_Attention(LG_Sel))

        End If
        ' These refreshes run after success, a failed create or a duplicate, but not after Cancel,
        ' which has already exited.
        Set_But_Action_Cal()
        AdaptAffichageCalendriers()
        Panel_Info_Cal.Enabled = False
        CheckIfNewInstall()
        ' This is reached only when the group was created, and it asks for a
        ' calendar in the group at GroupCal_sel.
        If Group_Created Then create_calendar()
    End Sub

    ''' <summary>
    ''' Prompts for a calendar name and adds it to the group at GroupCal_sel, which must index an
    ''' existing group. It resets the shared Calendar data to an empty calendar starting on this
    ''' week's Monday, then saves it at once as a new .cfg file and shows it.
    ''' </summary>
    Private Sub create_calendar()
        '-------------------------------------------
        'Create a New Calendar
        '------------------------------------------------------------
        Dim t As Integer
        Dim Last_cal_sel As Integer
        Dim Diff As Integer
        Dim LastDay As Date
        Dim Temp_TreeView1 As TreeNode
        Dim i, j, k As Integer
        Dim str As String

        Form_NewGZ.L_Commentaire_New.Text = ""
        Panel_OptionsActionsCalTreeView.Visible = False
        Last_cal_sel = Cal_sel
        Form_NewGZ.L_Title_New.Text = Intercaler_Espaces(LG_Title_NewCalendar(LG_Sel))
        Form_NewGZ.Label1_New.Text = LG_NewCalendar(LG_Sel)
        Form_NewGZ.But_Add_New.Text = LG_Add(LG_Sel)
        Form_NewGZ.But_Quit_New.Text = LG_Cancel(LG_Sel)
        Form_Mask.Set_WinMask(Me, Form_NewGZ)

LOOP_CREAT_CALENDAR:
        'Param TextBox
        Form_NewGZ.L_inputname_New.Text = ""
        Form_NewGZ.L_inputname_New.MaxLength = 30
        t = Form_Mask.ShowDialog
        ' MsgBoxResult.Cancel and Ok have the same values, 2 and 1, as the DialogResult returned,
        ' so this test matches the one in the group handler.
        If t = MsgBoxResult.Cancel Then
            Exit Sub
        ElseIf t <> MsgBoxResult.Ok Then
            Exit Sub
        Else
            If Form_NewGZ.L_inputname_New.Text = "" Then
                Form_NewGZ.L_Commentaire_New.Text = LG_Commentaire(LG_Sel)
                Form_NewGZ.L_Commentaire_New.Refresh()
                GoTo LOOP_CREAT_CALENDAR
            End If
        End If

        Form_NewGZ.L_Commentaire_New.Text = ""
        ' The previous calendar is saved before its in-memory data is cleared below.
        If Calendar_Modified AndAlso Cal_sel <> -1 AndAlso GroupCal_sel <> -1 Then
            Fichiers.Save_Calendrier(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path)
        End If
        str = Form_NewGZ.L_inputname_New.Text
        str = str.Replace("/", "_").Replace("\", "_").Replace(":", "_").Replace("*", "_").Replace("?", "_").Replace(Chr(34), "'").Replace("|", "_").Replace("<", "{").Replace(">", "}")
        ' A name is a duplicate when a .cfg file of that name already exists in the group folder.
        If Not IO.File.Exists(Calendar_Groups(GroupCal_sel).Path & "\" & str & ".cfg") Then
            'create Record
            Calendar_Name = str
            ' Calendar_Event_EN stays False while the tree selection and controls change, and
            ' becomes True only once the new calendar is fully set up and saved.
            Calendar_Event_EN = False
            'Create TREEVIEW NODE
            Temp_TreeView1 = New TreeNode(Calendar_Name)
            Temp_TreeView1.ImageIndex = 5
            Temp_TreeView1.SelectedImageIndex = 5
            ' The child node is appended last, so its index matches Cal_sel as set from the new
            ' Count.
            TV_Calendriers.Nodes(GroupCal_sel).Nodes.Add(Temp_TreeView1)

            Calendar_Groups(GroupCal_sel).Count += 1
            ReDim Preserve Calendar_Groups(GroupCal_sel).Calendar_Infos(0 To Calendar_Groups(GroupCal_sel).Count - 1)
            Cal_sel = Calendar_Groups(GroupCal_sel).Count - 1
            Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path = Calendar_Groups(GroupCal_sel).Path & "\" & Calendar_Name & ".cfg"
            Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name = Calendar_Name
            Calendar_Name = Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path

            TV_Calendriers.SelectedNode = TV_Calendriers.Nodes(GroupCal_sel).Nodes(Cal_sel)

            'Clear Calendar
            Calendar_WeekSel = 0
            ' Clears all 159 weeks × 7 days × 96 slots of the shared grid so nothing from the
            ' previous calendar carries over.
            For i = 0 To 158
                For j = 0 To 6
                    For k = 0 To 95
                        Calendar(i, j, k) = 0
                    Next
                Next
            Next

            LastDay = Date.Now
            ' DayOfWeek counts Sunday as 0, so Diff is the number of days back to Monday.
            ' Wednesday (3) gives 2, and Sunday gives -1, which is changed to 6. The start date is
            ' then that Monday at midnight.
            Diff = LastDay.DayOfWeek - 1
            If Diff < 0 Then
                Diff = 6
            End If
            Calendar_DateDébut = New DateTime(LastDay.Year, LastDay.Month, LastDay.Day).Subtract(New TimeSpan(Diff, 0, 0, 0))
            Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Date_Début = Calendar_DateDébut
            ' The last action date is the Sunday that ends the first week, six days after the
            ' start.
            Calendar_DateLastAction = Calendar_DateDébut.AddDays(6)
            Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Date_LastAction = Calendar_DateLastAction

            Calendar_WeekSel = 0
            Calendar_WeekEnd = 0
            Calendar_WeekInProgress = 0
            Calendar_MouseDown = MouseButtons.None
            Calendar_Modified = True
            Calendar_DateModification = Date.Now

            But_Week_Prev.Enabled = False

            ' Default settings of a new calendar; Save_Calendrier below writes them into the new
            ' file.
            Calendar_Work_Start = 32
            Calendar_Work_End = 72
            Calendar_Work_Week = 31
            Calendar_Params = 0
            Calendar_Holidays_FileName = ""

            MonthCalendar1.MinDate = Calendar_DateDébut
            ' 1112 = 159 × 7 - 1, so the picker covers exactly the days of week indexes 0 to 158
            ' held in Calendar.
            MonthCalendar1.MaxDate = Calendar_DateDébut.AddDays(1112)

            DTP_Calendar_Set(LastDay, False)
            ' Saving right away creates the .cfg file, so a later attempt with the same name is
            ' caught by the File.Exists check.
            Save_Calendrier(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path)
            Aff_Calendar_info()
            Aff_Week()
            If Panel_Calendar.VerticalScroll.Maximum > Panel_Calendar.Height Then
                ' Scrolls to the middle of the range, e.g. Maximum 1000 and Height 400 give Value
                ' 300.
                Panel_Calendar.VerticalScroll.Value = CInt((Panel_Calendar.VerticalScroll.Maximum - Panel_Calendar.Height) / 2)
            End If
            ' Raising the height by one and back leaves it unchanged but fires the panel's resize
            ' events twice, which re-runs any layout bound to them.
            Panel_Calendar.Height = Panel_Calendar.Height + 1
            Panel_Calendar.Height = Panel_Calendar.Height - 1
            Trace_Calendar(False)
            Panel_Calendar.Invalidate()
            Control_Expiration_Date()
            Calendar_Event_EN = True
        Else
            Beep()
            ' A calendar file with this name already exists in the group: beep, warn, create
            ' nothing.
            MsgBox(LG_Cal_Goublon(LG_Sel), MsgBoxStyle.Critical, LG_Attention(LG_Sel))

        End If
        Set_But_Action_Cal()
        AdaptAffichageCalendriers()
        CheckIfNewInstall()
    End Sub

    Private Sub Actions_Calendar_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Calendar_Add.Click, But_Actions_Calendar_New_Cal.Click, But_Ajout_Calendrier.Click
        create_calendar()
    End Sub

    ''' <summary>
    ''' Duplicates the open calendar into the group picked in Form_Copy_Calendar. The shared
    ''' Calendar data and start and last-action dates are left as they are and saved under the new
    ''' file path, which is what makes the copy.
    ''' </summary>
    Private Sub Actions_Calendar_Add_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Calendar_Copy.Click, But_Actions_Calendar_Dupliquer.Click
        'Duplicate 
        Dim s As String
        Dim Index As Integer
        Dim newCalendar As TreeNode

        Panel_OptionsActionsCalTreeView.Visible = False
        Form_Copy_Calendar.L_Title.Text = Intercaler_Espaces(LG_Title_DupliquerCalendar(LG_Sel))
        Form_Copy_Calendar.Label1.Text = LG_DupliquerCalendar(LG_Sel)
        Form_Copy_Calendar.Button1.Text = LG_Add(LG_Sel)
        Form_Copy_Calendar.Button2.Text = LG_Cancel(LG_Sel)
        Form_Copy_Calendar.TextBox1.Text = ""
        Form_Copy_Calendar.TextBox1.MaxLength = 30
        Form_Mask.Set_WinMask(Me, Form_Copy_Calendar)
        If Form_Mask.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Form_Copy_Calendar.TextBox1.Text <> "" Then
                ' The source calendar is flushed to its own file before Cal_sel moves to the copy.
                If Calendar_Modified AndAlso Cal_sel <> -1 AndAlso GroupCal_sel <> -1 Then
                    Fichiers.Save_Calendrier(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path)
                End If
                s = Form_Copy_Calendar.TextBox1.Text
                s = s.Replace("/", "_").Replace("\", "_").Replace(":", "_").Replace("*", "_").Replace("?", "_").Replace(Chr(34), "'").Replace("|", "_").Replace("<", "{").Replace(">", "}")
                Calendar_Event_EN = False

                ' Index is the target group chosen in the dialog and may differ from GroupCal_sel.
                Index = Form_Copy_Calendar.index

                'Create TREEVIEW NODE
                newCalendar = New TreeNode(s)
                newCalendar.SelectedImageIndex = 5
                newCalendar.ImageIndex = 5
                TV_Calendriers.Nodes(Index).Nodes.Add(newCalendar)
                Calendar_Groups(Index).Count += 1
                ReDim Preserve Calendar_Groups(Index).Calendar_Infos(0 To Calendar_Groups(Index).Count - 1)
                Cal_sel = Calendar_Groups(Index).Count - 1
                Calendar_Groups(Index).Calendar_Infos(Cal_sel).Path = Calendar_Groups(Index).Path & "\" & s & ".cfg"
                Calendar_Groups(Index).Calendar_Infos(Cal_sel).Name = s
                ' The dates come from the globals of the calendar still loaded, so the copy keeps
                ' the source's period.
                Calendar_Groups(Index).Calendar_Infos(Cal_sel).Date_Début = Calendar_DateDébut
                Calendar_Groups(Index).Calendar_Infos(Cal_sel).Date_LastAction = Calendar_DateLastAction
                Calendar_Name = Calendar_Groups(Index).Calendar_Infos(Cal_sel).Path
                TV_Calendriers.SelectedNode = TV_Calendriers.Nodes(Index).Nodes(Cal_sel)

                Calendar_MouseDown = MouseButtons.None
                Calendar_Modified = True
                Calendar_DateModification = Date.Now
                ' Writes the unchanged in-memory calendar to the new path; this save creates the
                ' duplicate file.
                Fichiers.Save_Calendrier(Calendar_Groups(Index).Calendar_Infos(Cal_sel).Path)

                ' GroupCal_sel is switched to the target group before the display calls, so they
                ' read the copy and not the source group.
                GroupCal_sel = Index
                Aff_Calendar_info()
                Aff_Week()
                If Panel_Calendar.VerticalScroll.Maximum > Panel_Calendar.Height Then
                    Panel_Calendar.VerticalScroll.Value = CInt((Panel_Calendar.VerticalScroll.Maximum - Panel_Calendar.Height) / 2)
                End If
                GroupCal_sel = Index
                Panel_Calendar.Height = Panel_Calendar.Height + 1
                Panel_Calendar.Height = Panel_Calendar.Height - 1

                Trace_Calendar(False)
                Panel_Calendar.Invalidate()
                Set_But_Action_Cal()
                Calendar_Event_EN = True
            End If
        End If
        ' Runs whether the dialog was confirmed or cancelled.
        Control_Expiration_Date()
    End Sub


    ''' <summary>
    ''' Renames the selected calendar when Cal_sel &gt;= 0, or else the selected group. The file or
    ''' folder is renamed first and the in-memory names and tree text only afterwards, so a failed
    ''' rename leaves them as they were.
    ''' </summary>
    Private Sub Actions_Calendar_Rename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_Calendar_Rename.Click, But_Actions_Renommer.Click
        Dim New_Name As String
        Dim Old_name As String
        Dim Old_PathName As String
        Dim New_pathname As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim New_GZ_Name As String

        Panel_OptionsActionsCalTreeView.Visible = False

        ' Nothing is selected, so there is nothing to rename.
        If GroupCal_sel < 0 Then Exit Sub

        If Cal_sel >= 0 Then 'Rename Calendar
            Form_NewGZ.L_Title_New.Text = Intercaler_Espaces(LG_Title_RenameCalendar(LG_Sel))
            Form_NewGZ.Label1_New.Text = LG_Req_Rename_Calendar(LG_Sel)
            Form_NewGZ.But_Add_New.Text = LG_Ok(LG_Sel)
            Form_NewGZ.But_Quit_New.Text = LG_Cancel(LG_Sel)
            Form_NewGZ.L_inputname_New.MaxLength = 30
            Form_NewGZ.L_inputname_New.Text = Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name
            Form_NewGZ.L_inputname_New.SelectAll()
            Form_Mask.Set_WinMask(Me, Form_NewGZ)
            If Form_Mask.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Form_NewGZ.L_inputname_New.Text <> "" Then
                    New_Name = Form_NewGZ.L_inputname_New.Text
                    New_Name = New_Name.Replace("/", "_").Replace("\", "_").Replace(":", "_").Replace("*", "_").Replace("?", "_").Replace(Chr(34), "'").Replace("|", "_").Replace("<", "{").Replace(">", "}")
                    Old_name = Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name
                    Old_PathName = Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path
                    ' An unchanged name does nothing, so the file is not moved onto itself.
                    If New_Name <> Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name AndAlso New_Name <> "" Then
                        Try
                            New_pathname = Folder_Files & "\MySelviVik\Calendar\" & Calendar_Groups(GroupCal_sel).Name & "\" & New_Name & ".cfg"
                            ' File.Move comes first. If it throws, for example because the target
                            ' file exists, the catch shows the error and the name, path and Priz
                            ' references keep their old values.
                            IO.File.Move(Old_PathName, New_pathname)
                            Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name = New_Name
                            Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path = New_pathname
                            Calendar_Name = New_pathname

                            'mettre ajour prizler
                            If RGZ_Count > 0 Then
                                ' Walks every Priz of every group of every RGZ entry. A calendar
                                ' name alone is not unique, since two groups may each hold a
                                ' calendar of the same name.
                                For i = 0 To RGZ_Count - 1
                                    If RGZ(i).Groups_Count > 0 Then
                                        For j = 0 To RGZ(i).Groups_Count - 1
                                            If RGZ(i).Groups(j).Priz_Count > 0 Then
                                                For k = 0 To RGZ(i).Groups(j).Priz_Count - 1
                                                    ' The match is on the calendar name and the
                                                    ' socket's Calendar_Group.
                                                    If RGZ(i).Groups(j).Priz(k).Calendar_Name = Old_name AndAlso RGZ(i).Groups(j).Priz(k).Calendar_Group = Calendar_Groups(GroupCal_sel).Name Then
                                                        RGZ(i).Groups(j).Priz(k).Calendar_Name = Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name
                                                    End If
                                                Next
                                            End If
                                        Next
                                    End If
                                Next
                            End If
                            ' Form_Sel_Calendar rebuilds its own tree so that it shows the new
                            ' name too.
                            TV_Calendriers.Nodes(GroupCal_sel).Nodes(Cal_sel).Text = Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Name
                            Form_Sel_Calendar.Creat_TreeView()
                            Aff_Priz_Infos()
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical, LG_Attention(LG_Sel))
                        End Try
                    End If
                End If
            End If
        Else 'Rename CalendarGroup
            Form_NewGZ.L_Title_New.Text = Intercaler_Espaces(LG_Title_RenameGroupCalendar(LG_Sel))
            Form_NewGZ.Label1_New.Text = LG_Req_Rename_Group_Calendar(LG_Sel)
            Form_NewGZ.But_Add_New.Text = LG_Ok(LG_Sel)
            Form_NewGZ.But_Quit_New.Text = LG_Cancel(LG_Sel)
            Form_NewGZ.L_inputname_New.MaxLength = 30
            Form_NewGZ.L_inputname_New.Text = Calendar_Groups(GroupCal_sel).Name
            Form_NewGZ.L_inputname_New.SelectAll()
            Form_Mask.Set_WinMask(Me, Form_NewGZ)
            If Form_Mask.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Form_NewGZ.L_inputname_New.Text <> "" Then
                    New_GZ_Name = Form_NewGZ.L_inputname_New.Text
                    New_GZ_Name = New_GZ_Name.Replace("/", "_").Replace("\", "_").Replace(":", "_").Replace("*", "_").Replace("?", "_").Replace(Chr(34), "'").Replace("|", "_").Replace("<", "{").Replace(">", "}")
                    ' With Cal_sel < 0 the selected node is taken to be the group node, so its
                    ' text is the current group name.
                    If New_GZ_Name <> TV_Calendriers.SelectedNode.Text AndAlso New_GZ_Name <> "" Then
                        ' An existing folder with the new name blocks the rename with a beep only.
                        If Not IO.Directory.Exists(Folder_Files & "\MySelviVik\Calendar\" & New_GZ_Name) Then
                            If Rename_Calendar(TV_Calendriers.SelectedNode.Text, New_GZ_Name) Then
                                TV_Calendriers.SelectedNode.Text = New_GZ_Name
                                Form_Sel_Calendar.Creat_TreeView()
                                Aff_Priz_Infos()
                            End If
                        Else
                            Beep()
                        End If
                    End If
                End If
            End If
        End If
        ' Runs after every branch once a group was selected, including cancel and no-op cases.
        Set_But_Action_Cal()
    End Sub

    ''' <summary>
    ''' Renames the group named CalendarGroupName: its folder, its Name and Path, the Path of each
    ''' of its calendars, and every Priz.Calendar_Group that referred to it. Returns True only when
    ''' the first group with that name was found, its folder existed and the rename went through.
    ''' </summary>
    Public Function Rename_Calendar(ByVal CalendarGroupName As String, ByVal NewName As String) As Boolean
        Dim PAth As String
        Dim P As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer

        If Calendar_Groups_Count > 0 Then
            For i = 0 To Calendar_Groups_Count - 1
                If Calendar_Groups(i).Name = CalendarGroupName Then
                    'Renamer le fichier spécifique
                    P = Calendar_Groups(i).Name
                    PAth = Folder_Files & "\MySelviVik\Calendar\"
                    ' A group whose folder is missing is not renamed and the loop goes on; only a
                    ' later group of the same name could still match.
                    If IO.Directory.Exists(PAth & P) Then
                        Try
                            ' Microsoft.VisualBasic Rename moves the folder before any field is
                            ' changed, so if it throws the function returns False with the
                            ' in-memory data untouched.
                            Rename(PAth & P, PAth & NewName)
                            Calendar_Groups(i).Name = NewName
                            Calendar_Groups(i).Path = PAth & NewName

                            If Calendar_Groups(i).Count > 0 Then
                                For l = 0 To Calendar_Groups(i).Count - 1
                                    ' Each path is rebuilt from the new folder. For example, a
                                    ' calendar "Week" in a group renamed to "B" gets the path
                                    ' ...\Calendar\B\Week.cfg.
                                    Calendar_Groups(i).Calendar_Infos(l).Path = Calendar_Groups(i).Path + "\" + Calendar_Groups(i).Calendar_Infos(l).Name + ".cfg"
                                Next
                            End If

                            If RGZ_Count > 0 Then
                                For j = 0 To RGZ_Count - 1
                                    If RGZ(j).Groups_Count > 0 Then
                                        For k = 0 To RGZ(j).Groups_Count - 1
                                            If RGZ(j).Groups(k).Priz_Count > 0 Then
                                                For l = 0 To RGZ(j).Groups(k).Priz_Count - 1
                                                    ' Compared with the old group name passed in, which
                                                    ' Calendar_Groups(i).Name no longer holds after the
                                                    ' assignment above.
                                                    If RGZ(j).Groups(k).Priz(l).Calendar_Group = CalendarGroupName Then
                                                        RGZ(j).Groups(k).Priz(l).Calendar_Group = NewName
                                                    End If
                                                Next
                                            End If
                                        Next
                                    End If
                                Next
                            End If
                            Return True
                        Catch ex As Exception
                            Return False
                        End Try
                    End If
                End If
            Next
        End If
        ' Reached when no group has that name or its folder is absent.
        Return False
    End Function
End Class
