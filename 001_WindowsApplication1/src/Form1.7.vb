' Saves and restores the main form's layout, language, data folder and monitoring-panel positions
' under a per-user registry key, and on load fills the user's folders with resources shipped
' beside the executable. Save_Config_Form writes the settings, Save_Config_Version records the
' program version, and Load_Config_Form reads them back. When no data folder is stored,
' Load_Config_Form falls back from the FormV2 key to the older Form key. A version change between
' runs forces the firmware, holidays and component config folders to be copied again.
' PopUpNewsMonitoring sets the icon and visibility of a notification picture from the texts of
' five status labels.
Imports System.Math
Imports System.IO
Imports System.Security.Permissions
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The branches are tested in order, so any label showing an "action needed" text beats a
    ''' "missing" text, which beats an "OK" text; if no branch matches, the picture keeps its
    ''' current state.
    ''' </summary>
    Public Sub PopUpNewsMonitoring()
        ' Each comparison uses the current language's string from the LG_ tables, indexed by
        ' LG_Sel, so it matches only if the labels were filled in that same language.
        If L_ATNSYNC.Text = LG_SyncNec(LG_Sel) Or L_ATNCAL.Text = LG_Cal_Expired(LG_Sel) Or L_ATNCONS.Text = LG_alerteConsoDate2(LG_Sel) Or L_MAJF.Text = LG_Update_MAJ2(LG_Sel) Or L_MAJL.Text = LG_Update_MAJL2(LG_Sel) Then
            Pic_Newsmonitoring.Visible = True
            Pic_Newsmonitoring.Image = My.Resources.B_bullet
        ElseIf L_ATNSYNC.Text = LG_Nomodule(LG_Sel) Or L_ATNCAL.Text = LG_Cal_Nocal(LG_Sel) Or L_ATNCAL.Text = LG_Cal_ExpireCrt(LG_Sel) Or L_ATNCONS.Text = LG_Nocons(LG_Sel) Or L_MAJF.Text = LG_Update_MAJ3(LG_Sel) Or L_MAJL.Text = LG_Nomodule(LG_Sel) Then
            Pic_Newsmonitoring.Visible = True
            Pic_Newsmonitoring.Image = My.Resources.B_bullet_o
        ElseIf L_ATNSYNC.Text = LG_Sync_Ok(LG_Sel) Or L_ATNCAL.Text = LG_Cal_DateOk(LG_Sel) Or L_ATNCONS.Text = LG_alerteConsoDate0(LG_Sel) Or L_MAJF.Text = LG_Update_MAJ1(LG_Sel) Or L_MAJL.Text = LG_Update_MAJL1(LG_Sel) Then
            ' The picture is hidden only when no label matched the first two branches and at least
            ' one label shows its OK text.
            Pic_Newsmonitoring.Visible = False
        End If
    End Sub
    Public Sub Save_Config_Form()

        ' A failure at any step silently ends the save there; values already written stay in the
        ' registry.
        Try

            Dim add As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")

            add.SetValue("Me_Left", Me.Left)
            add.SetValue("Me_Top", Me.Top)
            add.SetValue("Me_Width", Me.Width)
            add.SetValue("Me_Height", Me.Height)
            add.SetValue("langue_Sel", LG_Sel)
            ' A folder chosen this session in New_Folder_Files takes precedence, so the next start
            ' loads that folder.
            If New_Folder_Files <> "" Then
                add.SetValue("Files_Folder", New_Folder_Files)
            Else
                add.SetValue("Files_Folder", Folder_Files)
            End If
            ' Height is stored as a percentage of the splitter distance, e.g. height 400 and
            ' distance 100 give 400; a distance of 0 makes CInt overflow, and the Catch ends the
            ' save here.
            add.SetValue("Split_Conso", CInt((SplitContainer1.Height / SplitContainer1.SplitterDistance) * 100))
            add.SetValue("Filter_Gategory", Check_Conso_Categories.Checked)
            add.SetValue("Themes_Path", Theme_path)

            add.SetValue("PMAJFX", Panel_MAJFIRM.Location.X)
            add.SetValue("PMAJFY", Panel_MAJFIRM.Location.Y)
            add.SetValue("PMAJLX", Panel_MAJLOG.Location.X)
            add.SetValue("PMAJLY", Panel_MAJLOG.Location.Y)
            add.SetValue("PATNCALX", Panel_TNCAL.Location.X)
            add.SetValue("PATNCALY", Panel_TNCAL.Location.Y)
            add.SetValue("PATNSYNCX", Panel_TNSYNC.Location.X)
            add.SetValue("PATNSYNCY", Panel_TNSYNC.Location.Y)
            add.SetValue("PATNCONSX", Panel_TNCONS.Location.X)
            add.SetValue("PATNCONSY", Panel_TNCONS.Location.Y)

            ' These three lines read rather than write: the stored firmware build and update
            ' statuses are refreshed into fields, defaulting to "" and 0 when absent.
            Firmware_Build = add.GetValue("Firmware_Version", "")
            Firmware_Update_Status = add.GetValue("Firmware_Update_Status", 0)
            MGZ_Update_Status = add.GetValue("MGZ_Update_Status", 0)

            add.SetValue("MGZDLCONSOINST", Check_BoxMGZRCInstall.Checked)
            add.SetValue("Date_Dnl_Conso", Conso_date_Last_Donwload)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Load_Config_Form calls this when the stored version differs, so the forced recopy happens
    ''' once per new version.
    ''' </summary>
    Public Sub Save_Config_Version()
        Try

            Dim add As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")

            add.SetValue("MGZ_Version", Version)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Results land in fields and control states rather than in a return value.
    ''' </summary>
    Public Sub Load_Config_Form()

        Dim RegKey As String

        RegKey = "Software\MySelviVik\FormV2"

        Dim add As RegistryKey

        Try

            ' OpenSubKey returns Nothing for a missing key, so GetValue then throws and the Catch
            ' also selects the older key; FormV2 is used only when it holds a non-empty
            ' Files_Folder.
            add = Registry.CurrentUser.OpenSubKey(RegKey)
            If add.GetValue("Files_Folder", "") = "" Then
                RegKey = "Software\MySelviVik\Form"
            End If
        Catch ex As Exception
            RegKey = "Software\MySelviVik\Form"
        End Try



        Dim heightscreen, widthscreen As Integer

        Dim macgz_DOC As String


        ' A single Try covers the whole load. If neither key exists (first start), the empty FormV2
        ' key is read instead, so every value takes its default and the shipped folders are copied.
        Try

            add = Registry.CurrentUser.OpenSubKey(RegKey)
            If add Is Nothing Then add = Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")

            ' The stored position goes into Scr_X and Scr_Y and is not applied here; the defaults
            ' are the form's current position.
            Scr_X = add.GetValue("Me_Left", Me.Left)
            Scr_Y = add.GetValue("Me_Top", Me.Top)
            ' A value of -1 means no stored language; values of 5 or more are also reset, so the
            ' valid range is 0 to 4.
            LG_Sel = add.GetValue("langue_Sel", -1)
            Folder_Files = add.GetValue("Files_Folder", "")
            If Folder_Files = "" Then
                Folder_Files = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            End If
            ' When the value is absent, the default is half the container height.
            SplitConso = add.GetValue("Split_Conso", SplitContainer1.Height >> 1)

            ' The separate Try lets a non-boolean stored value leave the box unchanged without
            ' aborting the rest of the load.
            Try
                Check_Conso_Categories.Checked = add.GetValue("Filter_Gategory", False)
            Catch ex As Exception

            End Try

            Try
                Check_BoxMGZRCInstall.Checked = add.GetValue("MGZDLCONSOINST", False)
            Catch ex As Exception

            End Try

            Theme_path = add.GetValue("Themes_Path", "")
            If LG_Sel >= 5 Then
                LG_Sel = -1
            End If
            If LG_Sel = -1 Then
                Dim LG_Sysdefault As String
                LG_Sysdefault = Globalization.CultureInfo.CurrentCulture.ThreeLetterWindowsLanguageName.ToUpper()
                ' Example: a stored 7 becomes -1, and a "DEU" culture then gives 2; an unlisted
                ' culture gives 1.
                Select Case LG_Sysdefault
                    Case "FRA", "FRE"
                        LG_Sel = 0
                    Case "ENU"
                        LG_Sel = 1
                    Case "DEU"
                        LG_Sel = 2
                    Case "ESP"
                        LG_Sel = 3
                    Case "ITA"
                        LG_Sel = 4
                    Case Else
                        LG_Sel = 1
                End Select
            End If

            ' If the combo box has fewer than LG_Sel + 1 items, this throws and the outer Catch
            ' skips every later step, including size and panel restore.
            CB_Langue.SelectedIndex = LG_Sel


            Dim check_file As Boolean = False
            Dim check_DLL As Boolean = False
            Dim check_Form As Boolean = False
            Dim MGZ_Version As String = ""
            Try
                MGZ_Version = add.GetValue("MGZ_Version", "")
            Catch ex As Exception

            End Try
            Try
                Conso_date_Last_Donwload = add.GetValue("Date_Dnl_Conso", 0)
            Catch ex As Exception

            End Try

            ' An empty or different stored version flags all three recopies and records the
            ' current Version at once, so the next start compares equal.
            If MGZ_Version = "" Or Version <> MGZ_Version Then
                Save_Config_Version()
                check_file = True
                check_DLL = True
                check_Form = True
            End If


            ' Firmware goes under the user-chosen Folder_Files, while Notice, Themes, Holidays and
            ' Config go under the Personal folder.
            If Not IO.Directory.Exists(Folder_Files + "\MySelviVik\Firmware") Then
                check_file = True
            End If

            If check_file = True Then
                If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Firmware") Then
                    Try
                        ' The True argument overwrites files of the same name that are already in
                        ' the target.
                        My.Computer.FileSystem.CopyDirectory(My.Application.Info.DirectoryPath & "\Firmware", Folder_Files + "\MySelviVik\Firmware", True)
                    Catch ex As Exception

                    End Try
                End If
            End If


            macgz_DOC = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\MySelviVik"

            ' Notice and Themes are copied only when their folder is missing, never because of a
            ' version change.
            If Not IO.Directory.Exists(macgz_DOC & "\Notice") Then
                If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Notice") Then
                    Try
                        My.Computer.FileSystem.CopyDirectory(My.Application.Info.DirectoryPath & "\Notice", macgz_DOC & "\Notice", True)
                    Catch ex As Exception

                    End Try
                End If

            End If
            If Not IO.Directory.Exists(macgz_DOC & "\Themes") Then
                If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Themes") Then
                    Try
                        My.Computer.FileSystem.CopyDirectory(My.Application.Info.DirectoryPath & "\Themes", macgz_DOC & "\Themes", True)
                    Catch ex As Exception

                    End Try
                End If

            End If


            If Not IO.Directory.Exists(macgz_DOC & "\Holidays") Or check_DLL = True Then
                If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Holidays") Then
                    Try
                        Dim Files() As String  'Déclare une variable de reception des Fichiers
                        ' Only .txt entries from the shipped Holidays folder are considered.
                        Files = System.IO.Directory.GetFileSystemEntries(My.Application.Info.DirectoryPath & "\Holidays\", "*.txt")
                        If Files.Length > 0 Then
                            Dim cell As String = ""
                            For i As Integer = 0 To Files.Length - 1
                                Try
                                    cell = My.Computer.FileSystem.GetFileInfo(Files(i)).Name 'Stocke dans Cell les Nom des fichiers
                                    ' Existing user files are kept so edits survive, but the
                                    ' template file is always overwritten.
                                    If Not System.IO.File.Exists(macgz_DOC & "\Holidays\" & cell) Or cell.ToUpper = "HOLIDAYSTEMPLATE.TXT" Then
                                        Try
                                            My.Computer.FileSystem.CopyFile(Files(i), macgz_DOC & "\Holidays\" & cell, True)
                                        Catch ex As Exception

                                        End Try
                                    End If

                                    ' When Folder_Files differs from the Personal folder, the same
                                    ' files are also placed in its Holidays folder; when they are
                                    ' equal, the second copy is skipped.
                                    If Folder_Files + "\MySelviVik" <> macgz_DOC Then
                                        If Not System.IO.File.Exists(Folder_Files + "\MySelviVik\Holidays\" & cell) Or cell.ToUpper = "HOLIDAYSTEMPLATE.TXT" Then
                                            Try
                                                My.Computer.FileSystem.CopyFile(Files(i), Folder_Files + "\MySelviVik\Holidays\" & cell, True)
                                            Catch ex As Exception

                                            End Try
                                        End If
                                    End If

                                Catch ex As Exception

                                End Try


                            Next
                        End If

                    Catch ex As Exception

                    End Try
                End If

            End If

            ' The component config folder is copied when missing or after a version change,
            ' replacing files of the same name.
            If Not IO.Directory.Exists(macgz_DOC & "\Config\Comp") Or check_Form = True Then
                If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Config\Comp") Then
                    Try
                        My.Computer.FileSystem.CopyDirectory(My.Application.Info.DirectoryPath & "\Config\Comp", macgz_DOC & "\Config\Comp", True)
                    Catch ex As Exception

                    End Try
                End If

            End If

            ' Size and panel positions are restored last, so any earlier step that reaches the
            ' outer Catch leaves them at their designer values.
            widthscreen = add.GetValue("Me_Width", Me.Width)
            heightscreen = add.GetValue("Me_Height", Me.Height)

            Me.Size = New System.Drawing.Size(widthscreen, heightscreen)


            ' The defaults are the PMAJFIRMX-style fields, used when a panel has never been saved.
            Panel_MAJFIRM.Location = New Point(add.GetValue("PMAJFX", PMAJFIRMX), add.GetValue("PMAJFY", PMAJFIRMY))
            Panel_MAJLOG.Location = New Point(add.GetValue("PMAJLX", PMAJLOGX), add.GetValue("PMAJLY", PMAJLOGY))
            Panel_TNCAL.Location = New Point(add.GetValue("PATNCALX", PATNCALX), add.GetValue("PATNCALY", PATNCALY))
            Panel_TNCONS.Location = New Point(add.GetValue("PATNCONSX", PATNCONSX), add.GetValue("PATNCONSY", PATNCONSY))
            Panel_TNSYNC.Location = New Point(add.GetValue("PATNSYNCX", PATNSYNCX), add.GetValue("PATNSYNCY", PATNSYNCY))

        Catch ex As Exception

        End Try

    End Sub


End Class
