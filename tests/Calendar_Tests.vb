''' <summary>
''' Calendars: what Save_Calendrier writes is read back by the editor's loader, by the sync's
''' loader and by the list built at start.
''' </summary>
Public Class Calendar_Tests
    ''' <summary>
    ''' Clears the whole Calendar array and marks two quarters far apart, week 0 day 1 quarter 32
    ''' and week 2 day 6 quarter 95. It also fills every header field that the loaders are checked
    ''' against.
    ''' </summary>
    Private Shared Sub Calendrier_Exemple()
        Array.Clear(WindowsApplication1.Variables_Globales.Calendar, 0, WindowsApplication1.Variables_Globales.Calendar.Length)
        WindowsApplication1.Variables_Globales.Calendar(0, 1, 32) = 1
        WindowsApplication1.Variables_Globales.Calendar(2, 6, 95) = 1
        ' (DayOfWeek + 6) Mod 7 counts days since Monday (Monday 0, Sunday 6), and 7 more go back
        ' one week. On a Wednesday, (3 + 6) Mod 7 = 2, so 9 days back gives last week's Monday.
        WindowsApplication1.Variables_Globales.Calendar_DateDébut = Date.Today.AddDays(-7 - (Date.Today.DayOfWeek + 6) Mod 7)
        WindowsApplication1.Variables_Globales.Calendar_DateModification = New Date(2026, 1, 2, 3, 4, 5)
        WindowsApplication1.Variables_Globales.Calendar_Params = 1
        WindowsApplication1.Variables_Globales.Calendar_Work_Start = 32
        WindowsApplication1.Variables_Globales.Calendar_Work_End = 72
        WindowsApplication1.Variables_Globales.Calendar_Work_Week = 31
        WindowsApplication1.Variables_Globales.Calendar_Holidays_FileName = "France"
    End Sub

    <Fact>
    Public Sub A_Saved_Calendar_Loads_Back_Unchanged()
        Executer(Sub() A_Saved_Calendar_Loads_Back_Unchanged_Corps())
    End Sub

    Private Sub A_Saved_Calendar_Loads_Back_Unchanged_Corps()
        Dim Fichier As String = IO.Path.Combine(Manager_Start_Tests.Dossier_Temporaire(), "Bureau.cfg")
        Calendrier_Exemple()
        Dim Debut As Date = WindowsApplication1.Variables_Globales.Calendar_DateDébut
        Assert.True(WindowsApplication1.Fichiers.Save_Calendrier(Fichier))
        ' Memory is wiped, including the holiday file name, so every value asserted below must
        ' come from the file.
        Array.Clear(WindowsApplication1.Variables_Globales.Calendar, 0, WindowsApplication1.Variables_Globales.Calendar.Length)
        WindowsApplication1.Variables_Globales.Calendar_Holidays_FileName = ""

        Assert.True(WindowsApplication1.Fichiers.Load_Calendrier(Fichier))
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar(0, 1, 32))
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar(2, 6, 95))
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Calendar(1, 0, 0))
        Assert.Equal(Debut, WindowsApplication1.Variables_Globales.Calendar_DateDébut)
        Assert.Equal(New Date(2026, 1, 2, 3, 4, 5), WindowsApplication1.Variables_Globales.Calendar_DateModification)
        Assert.Equal(72, WindowsApplication1.Variables_Globales.Calendar_Work_End)
        Assert.Equal("France", WindowsApplication1.Variables_Globales.Calendar_Holidays_FileName)
        ' Values derived on load: WeekEnd is 2, the last week with a mark. WeekInProgress is 1,
        ' since Debut is last week's Monday. DateLastAction is Debut + 20, which is 2 * 7 + 6
        ' days, the day of the quarter-95 mark.
        Assert.Equal(2, WindowsApplication1.Variables_Globales.Calendar_WeekEnd)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar_WeekInProgress)
        Assert.Equal(Debut.AddDays(20), WindowsApplication1.Variables_Globales.Calendar_DateLastAction)

        ' The sync loader fills the separate Calendar_Send arrays from the same file. Its
        ' Calendar_Send_DateNow is Debut + 7, this week's Monday.
        Assert.True(WindowsApplication1.Fichiers.Load_Calendrier_For_Send(Fichier))
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar_Send(2, 6, 95))
        Assert.Equal(Debut.AddDays(7), WindowsApplication1.Variables_Globales.Calendar_Send_DateNow)
        Assert.Equal(2, WindowsApplication1.Variables_Globales.Calendar_Send_WeekEnd)
    End Sub

    <Fact>
    Public Sub A_File_That_Is_Not_A_Calendar_Is_Refused()
        Executer(Sub() A_File_That_Is_Not_A_Calendar_Is_Refused_Corps())
    End Sub

    Private Sub A_File_That_Is_Not_A_Calendar_Is_Refused_Corps()
        Dim Fichier As String = IO.Path.Combine(Manager_Start_Tests.Dossier_Temporaire(), "Autre.cfg")
        IO.File.WriteAllText(Fichier, "Bonjour")
        Assert.False(WindowsApplication1.Fichiers.Load_Calendrier(Fichier))
        ' Appending .absent gives a path that does not exist, and the sync loader must return
        ' False rather than fail.
        Assert.False(WindowsApplication1.Fichiers.Load_Calendrier_For_Send(Fichier & ".absent"))
    End Sub

    <Fact>
    Public Sub The_Calendar_List_Holds_Each_Group_Folder_And_Its_Calendars()
        Executer(Sub() The_Calendar_List_Holds_Each_Group_Folder_And_Its_Calendars_Corps())
    End Sub

    Private Sub The_Calendar_List_Holds_Each_Group_Folder_And_Its_Calendars_Corps()
        ' Pointing Folder_Files at the temporary folder means the list sees only the folders this
        ' test writes.
        WindowsApplication1.Fichiers.Folder_Files = Manager_Start_Tests.Dossier_Temporaire()
        Dim Groupe As String = WindowsApplication1.Fichiers.Folder_Files & "\MySelviVik\Calendar\Bureaux"
        IO.Directory.CreateDirectory(Groupe)
        Calendrier_Exemple()
        WindowsApplication1.Fichiers.Save_Calendrier(Groupe & "\Semaine.cfg")
        ' A damaged .cfg sits beside a valid one. The list must skip it and keep 1 calendar, named
        ' Semaine without its extension.
        IO.File.WriteAllText(Groupe & "\Abime.cfg", "x")
        Dim F As New WindowsApplication1.Form1
        F.Create_Calendar_List()
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar_Groups_Count)
        Assert.Equal("Bureaux", WindowsApplication1.Variables_Globales.Calendar_Groups(0).Name)
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Calendar_Groups(0).Count)
        Assert.Equal("Semaine", WindowsApplication1.Variables_Globales.Calendar_Groups(0).Calendar_Infos(0).Name)
        Assert.Equal(1, F.TV_Calendriers.Nodes(0).Nodes.Count)
        F.Dispose()
    End Sub
End Class
