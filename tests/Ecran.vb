Imports System.Reflection

''' <summary>
''' Test helpers that drive the manager as a user would: a logged-in main window, clicks, and
''' answers to the modal dialogs (and message boxes) that a click opens.
''' </summary>
Public Module Ecran
    Private ReadOnly Reponses As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private WithEvents Minuteur As New Timer With {.Interval = 50}

    Public Function Connecter_Admin() As WindowsApplication1.Form1
        Dim Cle = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
        Cle.SetValue("langue_Sel", 0)
        Cle.SetValue("Files_Folder", Manager_Start_Tests.Dossier_Temporaire())
        WindowsApplication1.Variables_Globales.Nb_Users = 0
        WindowsApplication1.Variables_Globales.RGZ_Count = 0
        WindowsApplication1.Variables_Globales.Calendar_Groups_Count = 0
        Dim F As WindowsApplication1.Form1 = WindowsApplication1.My.MyProject.Forms.Form1
        F.Show()
        WindowsApplication1.Fichiers.Folder_Files = CStr(Cle.GetValue("Files_Folder"))
        F.Create_TV_Reseau()
        F.Create_Calendar_List()
        F.UnlogUser(True)
        F.T_Login.Text = "admin"
        F.T_PassWord.Text = "admin"
        Evenement(F.T_PassWord, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
        Return F
    End Function

    Public Sub Evenement(ByVal Controle As Control, ByVal Methode As String, ByVal Args As EventArgs)
        GetType(Control).GetMethod(Methode, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {Args.GetType()}, Nothing).Invoke(Controle, New Object() {Args})
    End Sub

    Public Sub Cliquer(ByVal Controle As Object)
        Controle.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(EventArgs)}, Nothing).Invoke(Controle, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Answers the next dialog whose type name is Nom once it is shown.
    ''' </summary>
    Public Sub Repondre(ByVal Nom As String, ByVal Action As Action(Of Form))
        Reponses.Enqueue(New KeyValuePair(Of String, Action(Of Form))(Nom, Action))
        Minuteur.Start()
    End Sub

    ''' <summary>
    ''' Closes the next message box with the given answer.
    ''' </summary>
    Public Sub Repondre_Message(ByVal Reponse As DialogResult)
        Repondre("MessageBoxForm", Sub(M) M.DialogResult = Reponse)
    End Sub

    Private Sub Minuteur_Tick(sender As Object, e As EventArgs) Handles Minuteur.Tick
        If Reponses.Count = 0 Then
            Minuteur.Stop()
            Exit Sub
        End If
        For Each Fenetre As Form In Application.OpenForms
            If Fenetre.GetType().Name = Reponses.Peek().Key AndAlso Fenetre.Visible AndAlso Fenetre.Modal Then
                Reponses.Dequeue().Value.Invoke(Fenetre)
                Exit Sub
            End If
        Next
    End Sub
End Module
