Partial Class Form1
    ''' <summary>
    ''' Reads back what Save_Config_Reg writes, and the manager's folder and language from the same
    ''' key. Each value is read on its own, so one bad value loses only itself.
    ''' </summary>
    Sub Load_Config_Form()
        Dim cle As Microsoft.Win32.RegistryKey = Nothing
        Try
            ' This key is opened read-only. When it is missing, cle stays Nothing and only the
            ' defaults below apply.
            cle = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\MySelviVik\FormV2")
        Catch ex As Exception
        End Try
        If cle IsNot Nothing Then
            Try
                ' When the value is absent, starting with Windows stays enabled.
                Variables_Globales.CFG_Start_App_EN = CBool(cle.GetValue("GZDC_CFG_Start_App_EN", True))
            Catch ex As Exception
            End Try
            Try
                Variables_Globales.Folder_Files = cle.GetValue("GZDC_CFG_Folder", "")
                ' When the tool has no folder of its own, it takes the manager's Files_Folder.
                If Variables_Globales.Folder_Files = "" Then Variables_Globales.Folder_Files = cle.GetValue("Files_Folder", "")
            Catch ex As Exception
            End Try
            Try
                ' A missing value gives 0 ticks, which Form_Params shows as never.
                Variables_Globales.Date_Download = New Date(CLng(cle.GetValue("GZDC_CFG_Date_Download", 0)))
            Catch ex As Exception
            End Try
            Try
                ' -1 means no retry pending.
                Variables_Globales.Retry_Download_Timer = CInt(cle.GetValue("GZDC_CFG_Start_Download", -1))
            Catch ex As Exception
            End Try
            Try
                Variables_Globales.LG_Sel = CInt(cle.GetValue("langue_Sel", -1))
            Catch ex As Exception
                ' An unreadable value falls through to the culture choice below.
                Variables_Globales.LG_Sel = -1
            End Try
        Else
            Variables_Globales.LG_Sel = -1
        End If
        If Variables_Globales.Folder_Files = "" Then
            Variables_Globales.Folder_Files = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        End If
        ' Only indexes 0..4 exist in Langue's arrays. Any other value is replaced from the Windows
        ' language: French 0, German 2, Spanish 3, Italian 4, and English 1 otherwise.
        If Variables_Globales.LG_Sel < 0 Or Variables_Globales.LG_Sel >= 5 Then
            Select Case Globalization.CultureInfo.CurrentCulture.ThreeLetterWindowsLanguageName.ToUpper()
                Case "FRA", "FRE"
                    Variables_Globales.LG_Sel = 0
                Case "DEU"
                    Variables_Globales.LG_Sel = 2
                Case "ESP"
                    Variables_Globales.LG_Sel = 3
                Case "ITA"
                    Variables_Globales.LG_Sel = 4
                Case Else
                    Variables_Globales.LG_Sel = 1
            End Select
        End If
        Try
            ' CreateSubKey opens the Run key writable, creating it if needed, so the
            ' start-with-Windows setting can later be written there.
            Variables_Globales.o_ClefRegistre = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        Catch ex As Exception
        End Try
        ' The quotes keep an executable path that contains spaces valid as a Run command.
        Variables_Globales.str_ExAuto = """" & Application.ExecutablePath & """"
    End Sub
End Class
