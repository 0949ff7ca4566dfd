''' <summary>
''' The comparator report: the texts it is handed fill the shipped template, and closing a
''' window frees its place among the ten.
''' </summary>
Public Class Comparator_Tests
    <Fact>
    Public Sub The_Report_Shows_The_Figures_And_A_Closed_Window_Frees_Its_Place()
        Executer(Sub() The_Report_Shows_The_Figures_And_A_Closed_Window_Frees_Its_Place_Corps())
    End Sub

    Private Sub The_Report_Shows_The_Figures_And_A_Closed_Window_Frees_Its_Place_Corps()
        ' The report page is produced from Comparateur.html in the user's config folder. The
        ' template is copied there from beside the application assembly, and overwrite is on so
        ' the copy succeeds when the file already exists.
        Dim Dossier As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/MySelviVik/Config/Comp/"
        IO.Directory.CreateDirectory(Dossier)
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(WindowsApplication1.Form1).Assembly.Location), "Config/Comp/Comparateur.html"), Dossier & "Comparateur.html", True)
        ' With Compare_Win_Count at 1 and Html_index 1, the window writes Comparateur_1.html.
        WindowsApplication1.Variables_Globales.Compare_Win_Count = 1
        Dim C As New WindowsApplication1.Form_Comparateur
        C.Html_index = 1
        C.Str_Reseau = "Maison & Jardin"
        C.Str_Conso1 = "12.345"
        C.Str_Conso2 = "10.000"
        C.Str_Evolution = "-19.00"
        C.Str_Categories = "Chauffage<br>Eclairage"
        C.Str_Logo = ""
        C.Show()
        Dim Page As String = IO.File.ReadAllText(Dossier & "Comparateur_1.html", Text.Encoding.Default)
        ' The ampersand in the network name is escaped, Str_Conso1 gets " kWh" appended, the <br>
        ' in the categories passes through as markup, and no %Str_ placeholder may remain.
        Assert.Contains("Maison &amp; Jardin", Page)
        Assert.Contains("12.345 kWh", Page)
        Assert.Contains("Chauffage<br>Eclairage", Page)
        Assert.DoesNotContain("%Str_", Page)
        ' Closing the window frees its place, bringing the count back to 0, and deletes its page.
        C.Close()
        Assert.Equal(0, WindowsApplication1.Variables_Globales.Compare_Win_Count)
        Assert.False(IO.File.Exists(Dossier & "Comparateur_1.html"))
    End Sub
End Class
