Imports System.Reflection

''' <summary>
''' Test helpers that drive the manager as a user would: a logged-in main window, clicks, and
''' answers to the modal dialogs (and message boxes) that a click opens.
''' </summary>
Public Module Ecran
    Private Fil As Threading.Thread
    Private Porte As Control

    ''' <summary>
    ''' Runs a test body on the one thread that owns every window: Mono sends a window's events to
    ''' the thread that made it, and xunit may run each test on another thread.
    ''' </summary>
    Public Sub Executer(ByVal Corps As Action)
        If Fil Is Nothing Then
            Dim Pret As New Threading.ManualResetEvent(False)
            Fil = New Threading.Thread(Sub()
                                           Porte = New Control()
                                           Porte.CreateControl()
                                           Pret.Set()
                                           Application.Run()
                                       End Sub)
            Fil.IsBackground = True
            Fil.SetApartmentState(Threading.ApartmentState.STA)
            Fil.Start()
            Pret.WaitOne()
        End If
        Dim Erreur As Exception = Nothing
        Porte.Invoke(Sub()
                         Try
                             Corps()
                         Catch ex As Exception
                             Erreur = ex
                         End Try
                     End Sub)
        If Erreur IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Erreur).Throw()
    End Sub

    Public Function Connecter_Admin() As WindowsApplication1.Form1
        Dim Cle = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
        Cle.SetValue("langue_Sel", 0)
        Cle.SetValue("Files_Folder", Manager_Start_Tests.Dossier_Temporaire())
        WindowsApplication1.Variables_Globales.Nb_Users = 0
        WindowsApplication1.Variables_Globales.RGZ_Count = 0
        WindowsApplication1.Variables_Globales.Calendar_Groups_Count = 0
        WindowsApplication1.Variables_Globales.Firmware_Update_Status = 0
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
        Controle.GetType().GetMethod(Methode, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {Args.GetType()}, Nothing).Invoke(Controle, New Object() {Args})
    End Sub

    Public Sub Cliquer(ByVal Controle As Object)
        Controle.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(EventArgs)}, Nothing).Invoke(Controle, New Object() {EventArgs.Empty})
    End Sub

    Private ReadOnly Reponses As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private Minuteur As Timer
    Private Derniere As Form

    ''' <summary>
    ''' Answers, in order, the dialogs whose type names are queued, each once it is shown. One
    ''' timer on the window thread runs for good: Mono's timer loop does not let a timer stop
    ''' inside its own tick.
    ''' </summary>
    Public Sub Repondre(ByVal Nom As String, ByVal Action As Action(Of Form))
        Reponses.Enqueue(New KeyValuePair(Of String, Action(Of Form))(Nom, Action))
        If Minuteur Is Nothing Then
            Minuteur = New Timer With {.Interval = 50}
            AddHandler Minuteur.Tick, AddressOf Minuteur_Tick
            Minuteur.Start()
        End If
    End Sub

    ''' <summary>
    ''' A dialog answered is not answered again until it has closed: the default instances are
    ''' shown again and again.
    ''' </summary>
    Private Sub Derniere_Fermee(sender As Object, e As FormClosedEventArgs)
        RemoveHandler Derniere.FormClosed, AddressOf Derniere_Fermee
        Derniere = Nothing
    End Sub

    Private Sub Minuteur_Tick(sender As Object, e As EventArgs)
        If Reponses.Count = 0 Then Exit Sub
        If Derniere IsNot Nothing Then Exit Sub
        For Each Fenetre As Form In Application.OpenForms
            If Fenetre.GetType().Name = Reponses.Peek().Key AndAlso Fenetre.Visible AndAlso Fenetre.Modal Then
                Derniere = Fenetre
                AddHandler Fenetre.FormClosed, AddressOf Derniere_Fermee
                Reponses.Dequeue().Value.Invoke(Fenetre)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes the next message box with the given answer.
    ''' </summary>
    Public Sub Repondre_Message(ByVal Reponse As DialogResult)
        Repondre("MessageBoxForm", Sub(M) M.DialogResult = Reponse)
    End Sub
End Module
