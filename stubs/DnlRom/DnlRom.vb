' STAND-IN: a plain stand-in for the updater DnlRom.exe, which fetches firmware and program
' updates from the web. Here the files come from a local folder named by the registry value
' DnlRom_Source of HKCU\Software\MySelviVik\FormV2. The updinf list and the .rom files found there
' are copied into <data folder>\MySelviVik\Firmware, and the answer the manager waits for is
' written to Firmware_Message:
'   NO_INTERNET     the source folder is not set or cannot be reached
'   MGZ_UPDATE      the source holds a program installer (*.exe)
'   FIRWARE_IGNORE  the source holds no firmware list
'   NO_UPDATE       the firmware was brought and nothing else is pending
' Build it beside the manager: it is started as My.Application.Info.DirectoryPath\DnlRom.exe.
Imports Microsoft.Win32

Public Module DnlRom
    Public Function Main() As Integer
        Dim Cle As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
        Dim Source As String = CStr(Cle.GetValue("DnlRom_Source", ""))
        Dim Dossier As String = CStr(Cle.GetValue("Files_Folder", ""))
        If Dossier = "" Then Dossier = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Dim Reponse As String
        If Source = "" OrElse Not IO.Directory.Exists(Source) Then
            Reponse = "NO_INTERNET"
        ElseIf IO.Directory.GetFiles(Source, "*.exe").Length > 0 Then
            Reponse = "MGZ_UPDATE"
        ElseIf Not IO.File.Exists(IO.Path.Combine(Source, "updinf")) Then
            Reponse = "FIRWARE_IGNORE"
        Else
            Dim Cible As String = IO.Path.Combine(Dossier, "MySelviVik", "Firmware")
            IO.Directory.CreateDirectory(Cible)
            For Each Fichier As String In IO.Directory.GetFiles(Source)
                If IO.Path.GetFileName(Fichier) = "updinf" Or IO.Path.GetExtension(Fichier).ToLower = ".rom" Then
                    IO.File.Copy(Fichier, IO.Path.Combine(Cible, IO.Path.GetFileName(Fichier)), True)
                End If
            Next
            Cle.SetValue("Firmware_Version", Date.Today.ToString("yyyyMMdd"))
            Reponse = "NO_UPDATE"
        End If
        Cle.SetValue("Firmware_Message", Reponse)
        Return 0
    End Function
End Module
