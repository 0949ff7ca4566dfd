''' <summary>
''' Part 001 starts to its login screen in each language (the language tables are filled before
''' the first window is built).
''' </summary>
Public Class Manager_Start_Tests
    <Theory>
    <InlineData(0, "Mot de passe")>
    <InlineData(1, "Password")>
    <InlineData(2, "Passwort")>
    <InlineData(3, "Contraseña")>
    <InlineData(4, "Password")>
    Public Sub The_Manager_Starts_To_Its_Login_Screen_In_Each_Language(ByVal Langue As Integer, ByVal Texte_Mot_De_Passe As String)
        ' Indexes 1 and 4 both expect "Password". Each language is started in a fresh Form1.
        Executer(Sub() The_Manager_Starts_To_Its_Login_Screen_In_Each_Language_Corps(Langue, Texte_Mot_De_Passe))
    End Sub

    Private Sub The_Manager_Starts_To_Its_Login_Screen_In_Each_Language_Corps(ByVal Langue As Integer, ByVal Texte_Mot_De_Passe As String)
        ' Writes the language index and a new empty files folder under the settings key. The Form1
        ' built next starts in that language without touching earlier data.
        Dim Cle = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
        Cle.SetValue("langue_Sel", Langue)
        Cle.SetValue("Files_Folder", Dossier_Temporaire())
        Dim F As New WindowsApplication1.Form1
        F.Show()
        Application.DoEvents()
        Assert.Equal(Langue, WindowsApplication1.Langue.LG_Sel)
        Assert.Equal(Texte_Mot_De_Passe, F.L_PassWord.Text)
        Assert.True(F.Panel_BigAccueil.Visible)
        F.Dispose()
    End Sub

    ''' <summary>
    ''' Each call creates and returns a new empty folder with a random name under the system temp
    ''' path. Network_Tests uses it too.
    ''' </summary>
    Public Shared Function Dossier_Temporaire() As String
        Dim Dossier As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(Dossier)
        Return Dossier
    End Function
End Class
