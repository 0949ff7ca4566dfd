''' <summary>
''' The calendar tab driven from its buttons: create, step between weeks, duplicate a week,
''' export then import, and the list found again after a restart.
''' </summary>
Public Class Calendar_Job_Tests
    ''' <summary>
    ''' Queues the answer to the next Form_NewGZ dialog. The callback writes Nom into
    ''' L_inputname_New and sets DialogResult to OK, which closes a modal form as accepted.
    ''' </summary>
    Public Shared Sub Nommer(ByVal Nom As String)
        Repondre("Form_NewGZ", Sub(D)
                                   CType(D, WindowsApplication1.Form_NewGZ).L_inputname_New.Text = Nom
                                   D.DialogResult = DialogResult.OK
                               End Sub)
    End Sub

    ''' <summary>
    ''' This is the starting point for every test in this class: an admin session on the calendar
    ''' tab with one group, Bureaux, that holds one calendar, Semaine type. Both names are queued
    ''' before the single click on But_Actions_Calendar_New_Group, group first. The path checked
    ''' later, Calendar\Bureaux\Semaine type.cfg, shows that the names are used in that order.
    ''' </summary>
    Private Shared Function Calendrier_Cree() As WindowsApplication1.Form1
        Dim F = Connecter_Admin()
        F.TabControl1.SelectedIndex = WindowsApplication1.Variables_Globales.Onglets.Calendrier
        ' Lets the tab change be processed before the names are queued and the button is clicked.
        Application.DoEvents()
        Nommer("Bureaux")
        Nommer("Semaine type")
        Cliquer(F.But_Actions_Calendar_New_Group)
        Return F
    End Function

    ''' <summary>
    ''' Each Fact hands its _Corps body to Executer, as every test in these files does.
    ''' </summary>
    <Fact>
    Public Sub A_Calendar_Created_In_The_Tab_Is_Listed_Again_After_A_Restart()
        Executer(Sub() A_Calendar_Created_In_The_Tab_Is_Listed_Again_After_A_Restart_Corps())
    End Sub

    Private Sub A_Calendar_Created_In_The_Tab_Is_Listed_Again_After_A_Restart_Corps()
        Dim F = Calendrier_Cree()
        ' The path is built with backslashes and turned to forward slashes before the check. .NET
        ' accepts '/' as a separator on Windows, and it is the only one on Unix-like systems, so
        ' the check holds on both.
        Dim Chemin As String = WindowsApplication1.Fichiers.Folder_Files & "\MySelviVik\Calendar\Bureaux\Semaine type.cfg"
        Assert.True(IO.File.Exists(Chemin.Replace("\", "/")))
        ' Marks week 0, day 2, quarter 40. The drag test below confirms that the indexes run week,
        ' day, quarter. The calendar is then saved to the path stored for it in Calendar_Groups,
        ' so the file behind the rebuilt list carries the mark.
        WindowsApplication1.Variables_Globales.Calendar(0, 2, 40) = 1
        Assert.True(WindowsApplication1.Fichiers.Save_Calendrier(WindowsApplication1.Variables_Globales.Calendar_Groups(0).Calendar_Infos(0).Path))
        ' Create_Calendar_List rebuilds the groups and the tree from the folders on disk, as at
        ' start. Calendar_Tests shows a folder becoming a group and each valid .cfg becoming a
        ' child named without its extension.
        F.Create_Calendar_List()
        Assert.Equal("Semaine type", F.TV_Calendriers.Nodes(0).Nodes(0).Text)
        ' Selecting the group node alone must keep the week editor hidden. Only the calendar node
        ' below it sets Cal_sel to 0 and shows both panels.
        F.TV_Calendriers.SelectedNode = F.TV_Calendriers.Nodes(0)
        Assert.False(F.Panel_Week_Edit.Visible)
        F.TV_Calendriers.SelectedNode = F.TV_Calendriers.Nodes(0).Nodes(0)
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Cal_sel)
        Assert.True(F.Panel_Week_Edit.Visible)
        Assert.True(F.Panel_Calendar_infos.Visible)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar(0, 2, 40))
    End Sub

    <Fact>
    Public Sub The_Week_Buttons_Step_One_Week_And_Stop_At_The_Bounds()
        Executer(Sub() The_Week_Buttons_Step_One_Week_And_Stop_At_The_Bounds_Corps())
    End Sub

    Private Sub The_Week_Buttons_Step_One_Week_And_Stop_At_The_Bounds_Corps()
        Dim F = Calendrier_Cree()
        ' A one-click left press at (2, 2) inside the button, reused for every press and release
        ' below.
        Dim Bouton As New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Calendar_WeekSel)
        ' The week buttons are driven by mouse down and up rather than Click. Each step sends
        ' both, moving Calendar_WeekSel from 0 to 1 and enabling Prev. The way back to 0 disables
        ' it again.
        Evenement(F.But_Week_Next, "OnMouseDown", Bouton)
        Evenement(F.But_Week_Next, "OnMouseUp", Bouton)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar_WeekSel)
        Assert.True(F.But_Week_Prev.Enabled)
        Evenement(F.But_Week_Prev, "OnMouseDown", Bouton)
        Evenement(F.But_Week_Prev, "OnMouseUp", Bouton)
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Calendar_WeekSel)
        Assert.False(F.But_Week_Prev.Enabled)
        ' A lone press on the disabled Prev at week 0 must neither move Calendar_WeekSel below 0
        ' nor leave Timer_CalendarRepeat enabled.
        Evenement(F.But_Week_Prev, "OnMouseDown", Bouton)
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Calendar_WeekSel)
        Assert.False(F.Timer_CalendarRepeat.Enabled)
    End Sub

    <Fact>
    Public Sub A_Week_Is_Duplicated_On_The_Checked_Days_Except_Holidays()
        Executer(Sub() A_Week_Is_Duplicated_On_The_Checked_Days_Except_Holidays_Corps())
    End Sub

    Private Sub A_Week_Is_Duplicated_On_The_Checked_Days_Except_Holidays_Corps()
        Dim F = Calendrier_Cree()
        ' Calendar_DateDébut is the first day of week 0, so Debut plus a day count addresses a
        ' (week, day) cell.
        Dim Debut As Date = WindowsApplication1.Variables_Globales.Calendar_DateDébut
        ' Quarter 40 is set on all seven days of week 0, so every day is a candidate for copying.
        For d As Integer = 0 To 6
            WindowsApplication1.Variables_Globales.Calendar(0, d, 40) = 1
        Next
        WindowsApplication1.Variables_Globales.Nb_Jours_fériés = 1
        ' A single holiday, stored as ticks, at Debut + 8 days: 7 days to reach week 1, plus 1,
        ' which is week 1, day 1.
        WindowsApplication1.Variables_Globales.Jours_Feriés = New Long() {Debut.AddDays(7 + 1).Ticks}
        ' Asks for two copies, with Check_Dim unchecked and Check_NoHolidays checked.
        Repondre("Form_Dupliquer_Calendar", Sub(D)
                                                Dim Dup = CType(D, WindowsApplication1.Form_Dupliquer_Calendar)
                                                Dup.NumericUpDown1.Value = 2
                                                Dup.Check_Dim.Checked = False
                                                Dup.Check_NoHolidays.Checked = True
                                                D.DialogResult = DialogResult.OK
                                            End Sub)
        Cliquer(F.But_Duplicate_Week_Cal)
        ' Trace: week 1 day 0 is copied. Week 1 day 1 is the holiday and stays 0. Week 2 day 1 has
        ' no holiday and is copied. Week 2 day 6 stays 0 because Check_Dim is off. Week 3 lies
        ' past the two copies. Calendar_WeekEnd moves to 2, the last week filled.
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar(1, 0, 40))
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Calendar(1, 1, 40))
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar(2, 1, 40))
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Calendar(2, 6, 40))
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Calendar(3, 0, 40))
        Assert.Equal(2, WindowsApplication1.Variables_Globales.Calendar_WeekEnd)
        Assert.True(WindowsApplication1.Variables_Globales.Calendar_Modified)
        ' Nb_Jours_fériés is shared state, so it is cleared before the next test runs.
        WindowsApplication1.Variables_Globales.Nb_Jours_fériés = 0
    End Sub

    <Fact>
    Public Sub An_Exported_Calendar_Is_Imported_And_Another_File_Is_Refused()
        Executer(Sub() An_Exported_Calendar_Is_Imported_And_Another_File_Is_Refused_Corps())
    End Sub

    Private Sub An_Exported_Calendar_Is_Imported_And_Another_File_Is_Refused_Corps()
        Dim F = Calendrier_Cree()
        ' The export goes to the temporary folder under a .mgzcal name, and its base name becomes
        ' the name of the imported calendar.
        Dim Export As String = IO.Path.Combine(Manager_Start_Tests.Dossier_Temporaire(), "Atelier.mgzcal")
        ' Quarter 50 of week 0, day 3 is marked before the export so the imported copy can be told
        ' apart by its data.
        WindowsApplication1.Variables_Globales.Calendar(0, 3, 50) = 1
        Assert.True(WindowsApplication1.Fichiers.Save_Calendrier(Export))
        ' Import_Calendar adds to the group selected in the tree, so the group node is selected
        ' first.
        F.TV_Calendriers.SelectedNode = F.TV_Calendriers.Nodes(0)
        F.Import_Calendar(Export)
        ' The group grows from 1 to 2 calendars. Atelier becomes the second child and the new
        ' selection (Cal_sel 1), and the marked quarter comes back with it.
        Assert.Equal(2, WindowsApplication1.Variables_Globales.Calendar_Groups(0).Count)
        Assert.Equal("Atelier", F.TV_Calendriers.Nodes(0).Nodes(1).Text)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Cal_sel)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar(0, 3, 50))

        Dim Autre As String = IO.Path.Combine(Manager_Start_Tests.Dossier_Temporaire(), "Autre.mgzcal")
        ' A plain text file under the same extension must be refused. Repondre_Message(OK) answers
        ' the message box it raises, and the group count stays at 2.
        IO.File.WriteAllText(Autre, "pas un calendrier")
        F.TV_Calendriers.SelectedNode = F.TV_Calendriers.Nodes(0)
        Repondre_Message(DialogResult.OK)
        F.Import_Calendar(Autre)
        Assert.Equal(2, WindowsApplication1.Variables_Globales.Calendar_Groups(0).Count)
    End Sub

    <Fact>
    Public Sub A_Calendar_Is_Renamed_Then_Deleted_From_The_Tab_Buttons()
        Executer(Sub() A_Calendar_Is_Renamed_Then_Deleted_From_The_Tab_Buttons_Corps())
    End Sub

    Private Sub A_Calendar_Is_Renamed_Then_Deleted_From_The_Tab_Buttons_Corps()
        Dim F = Calendrier_Cree()
        ' Group folder with forward slashes, used for every file check below.
        Dim Groupe As String = WindowsApplication1.Fichiers.Folder_Files & "/MySelviVik/Calendar/Bureaux/"
        ' Renaming reuses the Form_NewGZ dialog, so Nommer supplies the new name.
        Nommer("Planning")
        Cliquer(F.But_Actions_Renommer)
        ' The rename moves the file on disk and relabels the tree node. The old .cfg must be gone,
        ' not merely copied.
        Assert.True(IO.File.Exists(Groupe & "Planning.cfg"))
        Assert.False(IO.File.Exists(Groupe & "Semaine type.cfg"))
        Assert.Equal("Planning", F.TV_Calendriers.Nodes(0).Nodes(0).Text)

        ' Yes answers the delete confirmation. The file is then removed and the group is left with
        ' 0 calendars.
        Repondre_Message(DialogResult.Yes)
        Cliquer(F.But_Actions_Calendar_Del)
        Assert.False(IO.File.Exists(Groupe & "Planning.cfg"))
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Calendar_Groups(0).Count)
    End Sub

    ''' <summary>
    ''' Types the name in the copy dialog and clicks Add, then Cancel if the dialog stays open.
    ''' Mono keeps the result of the dialog's last showing, which Windows clears.
    ''' </summary>
    Private Shared Sub Copier(ByVal Nom As String)
        Repondre("Form_Copy_Calendar", Sub(D)
                                           Dim Copie = CType(D, WindowsApplication1.Form_Copy_Calendar)
                                           Copie.TextBox1.Text = Nom
                                           ' Resetting DialogResult first means the test on the
                                           ' next line reflects only what this click on Button1
                                           ' set.
                                           Copie.DialogResult = DialogResult.None
                                           Cliquer(Copie.Button1)
                                           If Copie.DialogResult = DialogResult.None Then Cliquer(Copie.Button2)
                                       End Sub)
    End Sub

    <Fact>
    Public Sub A_Calendar_Is_Duplicated_Under_A_Name_Not_Taken()
        Executer(Sub() A_Calendar_Is_Duplicated_Under_A_Name_Not_Taken_Corps())
    End Sub

    Private Sub A_Calendar_Is_Duplicated_Under_A_Name_Not_Taken_Corps()
        Dim F = Calendrier_Cree()
        Dim Groupe As String = WindowsApplication1.Fichiers.Folder_Files & "/MySelviVik/Calendar/Bureaux/"
        ' Gives the calendar in memory a marked quarter before it is duplicated.
        WindowsApplication1.Variables_Globales.Calendar(0, 2, 40) = 1
        Copier("Copie")
        ' Copie is new, so the duplicate is written as Copie.cfg and appears as the second child
        ' of Bureaux.
        Cliquer(F.But_Actions_Calendar_Dupliquer)
        Assert.True(IO.File.Exists(Groupe & "Copie.cfg"))
        Assert.Equal("Copie", F.TV_Calendriers.Nodes(0).Nodes(1).Text)

        ' The existing file's bytes are read first. Asking for the taken name must then leave the
        ' count at 2 and the file byte for byte as it was.
        Dim Premier As Byte() = IO.File.ReadAllBytes(Groupe & "Semaine type.cfg")
        Copier("Semaine type")
        Cliquer(F.But_Actions_Calendar_Dupliquer)
        Assert.Equal(2, WindowsApplication1.Variables_Globales.Calendar_Groups(0).Count)
        Assert.Equal(Premier, IO.File.ReadAllBytes(Groupe & "Semaine type.cfg"))
    End Sub

    <Fact>
    Public Sub Dragging_On_The_Week_Switches_The_Quarters_On()
        Executer(Sub() Dragging_On_The_Week_Switches_The_Quarters_On_Corps())
    End Sub

    Private Sub Dragging_On_The_Week_Switches_The_Quarters_On_Corps()
        Dim F = Calendrier_Cree()
        ' 48 + 73 * 2 + 10 = 204. The test assumes a 48-pixel margin and 73-pixel day columns, so
        ' 204 lands 10 pixels into day 2.
        Dim X As Integer = 48 + 73 * 2 + 10
        ' Rows are 6 pixels per quarter: y = 6 * 40 + 2 = 242 starts on quarter 40, and the drag
        ' ends at 6 * 44 + 2 = 266, on quarter 44.
        Evenement(F.Pic_Calendar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, X, 6 * 40 + 2, 0))
        Evenement(F.Pic_Calendar, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, X, 6 * 44 + 2, 0))
        Evenement(F.Pic_Calendar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, X, 6 * 44 + 2, 0))
        ' Only bit 0 is checked. Quarters 40 to 44 inclusive are set, and 45, one past the drag,
        ' is not.
        For q As Integer = 40 To 44
            Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar(0, 2, q) And 1)
        Next
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Calendar(0, 2, 45) And 1)
        Assert.True(WindowsApplication1.Variables_Globales.Calendar_Modified)
    End Sub
End Class
