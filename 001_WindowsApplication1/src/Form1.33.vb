Imports System.Globalization

''' <summary>
''' Calendar tab: the list of calendars on disk, and the state of the week shown.
''' </summary>
Partial Public Class Form1

    ''' <summary>
    ''' Builds Calendar_Groups and TV_Calendriers from the folders of MySelviVik\Calendar: one group
    ''' per folder, one calendar per readable .cfg. The array and the tree stay index for index.
    ''' </summary>
    Public Sub Create_Calendar_List()
        Dim Racine As String = Folder_Files & "\MySelviVik\Calendar\"
        Dim date_Deb As Long
        Dim Week_Count As Integer
        Dim Params As Byte
        Dim Nod_Group, Nod_Cal As TreeNode

        Calendar_Event_EN = False
        TV_Calendriers.Nodes.Clear()
        Calendar_Groups_Count = 0
        Calendar_Groups = Nothing
        Try
            If Not IO.Directory.Exists(Racine) Then IO.Directory.CreateDirectory(Racine)
            For Each Dossier As String In IO.Directory.GetDirectories(Racine)
                Calendar_Groups_Count += 1
                ReDim Preserve Calendar_Groups(0 To Calendar_Groups_Count - 1)
                Calendar_Groups(Calendar_Groups_Count - 1).Name = IO.Path.GetFileName(Dossier)
                Calendar_Groups(Calendar_Groups_Count - 1).Path = Folder_Files & "\MySelviVik\Calendar\" & IO.Path.GetFileName(Dossier)
                Calendar_Groups(Calendar_Groups_Count - 1).Count = 0
                Nod_Group = New TreeNode(Calendar_Groups(Calendar_Groups_Count - 1).Name)
                Nod_Group.ImageIndex = 74
                Nod_Group.SelectedImageIndex = 74
                TV_Calendriers.Nodes.Add(Nod_Group)
                For Each Fichier As String In IO.Directory.GetFiles(Dossier, "*.cfg")
                    If Load_Calendrier_Info(Fichier, date_Deb, Week_Count, Params) Then
                        With Calendar_Groups(Calendar_Groups_Count - 1)
                            .Count += 1
                            ReDim Preserve .Calendar_Infos(0 To .Count - 1)
                            .Calendar_Infos(.Count - 1).Path = .Path & "\" & IO.Path.GetFileName(Fichier)
                            .Calendar_Infos(.Count - 1).Name = IO.Path.GetFileNameWithoutExtension(Fichier)
                            .Calendar_Infos(.Count - 1).Date_Début = New DateTime(date_Deb)
                            .Calendar_Infos(.Count - 1).Date_LastAction = .Calendar_Infos(.Count - 1).Date_Début.AddDays(7 * (Week_Count - 1) + 6)
                            .Calendar_Infos(.Count - 1).params = Params
                            Nod_Cal = New TreeNode(.Calendar_Infos(.Count - 1).Name)
                        End With
                        Nod_Cal.ImageIndex = 5
                        Nod_Cal.SelectedImageIndex = 5
                        Nod_Group.Nodes.Add(Nod_Cal)
                    End If
                Next
            Next
        Catch ex As Exception
        End Try
        GroupCal_sel = -1
        Cal_sel = -1
        Calendar_Event_EN = True
    End Sub

    ''' <summary>
    ''' Moves the calendar pickers to Jour without raising their events; Rafraichir redraws the week.
    ''' </summary>
    Public Sub DTP_Calendar_Set(ByVal Jour As Date, ByVal Rafraichir As Boolean)
        DTP_Calendar_Event_EN = False
        Try
            DTP_Calendar.Value = Jour
            MonthCalendar1.SetDate(Jour)
        Catch ex As Exception
        End Try
        DTP_Calendar_Event_EN = True
        If Rafraichir Then Aff_Week()
    End Sub

    ''' <summary>
    ''' Sets what Trace_Calendar reads for the week Calendar_WeekSel: today's column and quarter,
    ''' the holidays of each day, the day numbers and the week number, then redraws.
    ''' </summary>
    Public Sub Aff_Week()
        Dim Debut As Date = Calendar_DateDébut.Date.AddDays(7 * Calendar_WeekSel)
        Dim Jours() As Label = {L_WD_1, L_WD_2, L_WD_3, L_WD_4, L_WD_5, L_WD_6, L_WD_7}

        ThisDay_JS = (Date.Now.Date - Debut).Days
        If ThisDay_JS < 0 Or ThisDay_JS > 6 Then ThisDay_JS = -1
        ThisDay_QH = Date.Now.Hour * 4 + Date.Now.Minute \ 15
        For d As Integer = 0 To 6
            Cal_WeekDayFérié(d) = False
            For h As Integer = 0 To Nb_Jours_fériés - 1
                If Jours_Feriés(h) = Debut.AddDays(d).Ticks Then Cal_WeekDayFérié(d) = True
            Next
            Jours(d).Text = Debut.AddDays(d).Day.ToString
        Next
        L_WeekofYear.Text = CultureInfo.CurrentCulture.Calendar.GetWeekOfYear(Debut, CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday).ToString
        Trace_Calendar(False)
        Panel_Calendar.Invalidate()
        ' The week and its dates are shown while a calendar is displayed.
        Panel_Week_Edit.Visible = Cal_sel >= 0
        Panel_Calendar_infos.Visible = Cal_sel >= 0
    End Sub
End Class
