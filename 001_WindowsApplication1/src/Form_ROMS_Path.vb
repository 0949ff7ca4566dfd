' Lists the available ROM files, shows the stored firmware build date, and lets the user start an
' external downloader and wait for its answer. The form talks to DnlRom.exe through one registry
' key under the current user. It clears Firmware_Message, starts the program, then polls that
' value while pumping UI events until it is non-empty or cancelled. Dnl_run and Dnl_Annuler are
' shared by the search, cancel and quit handlers to start and stop that wait. After each attempt
' the list is rebuilt and the update status flags are written back to the registry.
Imports Microsoft.Win32
Public Class Form_ROMS_Path
    ''' <summary>
    ''' True while the wait loop in Exec_DnlRom runs, so a second click on the search button asks to
    ''' cancel instead of starting another download.
    ''' </summary>
    Dim Dnl_run As Boolean
    ''' <summary>
    ''' Raised by cancel, quit or a second search click, and checked on every polling pass to end
    ''' the wait and skip handling the result.
    ''' </summary>
    Dim Dnl_Annuler As Boolean

    Private Sub Form_ROMS_Path_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        KeyPreview = True
        But_SearchWeb.Text = LG_Dnl_Search_Update_File(LG_Sel)

        Label3.Text = LG_Update_Mode(LG_Sel)
        RadioButton1.Text = LG_Update_Mode1(LG_Sel)
        Label1.Text = LG_Update_InfoMode1(LG_Sel)
        RadioButton2.Text = LG_Update_Mode2(LG_Sel)
        Label2.Text = LG_Update_InfoMode2(LG_Sel)

        RadioButton1.Checked = True
        RadioButton2.Checked = False

        L_Title.Text = LG_MAJ_Title(LG_Sel)
        But_Program.Text = LG_Update(LG_Sel)
        But_Cancel.Text = LG_Cancel(LG_Sel)
        L_NumberFiles.Text = ""
        L_Conso_StatutCom.Text = LG_SelFirmUpd(LG_Sel)
        ' Stays disabled unless Aff_Firmware_Version finds at least one firmware entry.
        But_Program.Enabled = False

        ' Open_UpdInf runs first so that Firmware_Count and Firmware are filled before the list is
        ' built.
        Open_UpdInf()
        Aff_Firmware_Version()

        Dnl_run = False
        Dnl_Annuler = False
    End Sub

    Sub Aff_Firmware_Version()
        ListBox1.Items.Clear()

        If Firmware_Count > 0 Then
            If Firmware_Count = 1 Then
                L_NumberFiles.Text = LG_ROM_File_Sel(LG_Sel)
            Else
                L_NumberFiles.Text = String.Format(LG_ROM_Files_Sel(LG_Sel), Firmware_Count)
            End If
            But_Program.Enabled = True

            Dim rkey As RegistryKey
            Dim e As Exception
            Try
                rkey = Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
                Firmware_Build = rkey.GetValue("Firmware_Version", "")
                rkey.Close()
            Catch ex As Exception : e = ex
            End Try

            ' The build is read as four year digits, two month digits and two day digits, so
            ' "12345678" passes day "78", month "56" and year "1234" to the localized format. Any
            ' other length leaves the label without a date.
            If Firmware_Build.Length = 8 Then
                L_NumberFiles.Text &= " (" + String.Format(Lg_Format_Date(LG_Sel), Firmware_Build.Substring(6, 2), Firmware_Build.Substring(4, 2), Firmware_Build.Substring(0, 4)) + ")"
            End If

            For S As Integer = 0 To Firmware_Count - 1
                ListBox1.Items.Add(Firmware(S).Name & "  V" & Firmware(S).Version)
            Next
        Else
            L_NumberFiles.Text = LG_ROM_NoFiles_Sel(LG_Sel)
            But_Program.Enabled = False
        End If

    End Sub

    Private Sub Form_ROM_Path_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' When the form is shown with ShowDialog, setting DialogResult closes it.
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub But_SearchWeb_Click(sender As Object, e As EventArgs) Handles But_SearchWeb.Click
        If Not Dnl_run Then
            Dnl_run = True
            Dnl_Annuler = False
            Exec_DnlRom()
        Else
            Dnl_Annuler = True
        End If

    End Sub

    Sub Exec_DnlRom()
        Dim S As String
        Dim rkey As RegistryKey
        Try
            rkey = Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
            ' Clearing the message first means the loop below only reacts to a value written after
            ' this run starts.
            rkey.SetValue("Firmware_Message", "")
            rkey.Close()
        Catch ex As Exception
        End Try

        L_NumberFiles.Text = LG_Dnl_Update_File(LG_Sel)
        ' Repaints the label at once, because the loop below only yields through DoEvents.
        L_NumberFiles.Refresh()

        S = ""
        Try
            ' Shell returns without waiting for the program, so only its registry message marks
            ' completion.
            Shell(My.Application.Info.DirectoryPath & "\DnlRom.exe", AppWinStyle.NormalFocus)
            rkey = Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
            Do
                S = rkey.GetValue("Firmware_Message", "")
                ' Any non-empty message ends the wait. DoEvents lets cancel clicks set Dnl_Annuler
                ' while the loop runs.
                If Not S = "" Or Dnl_Annuler Then Exit Do
                Application.DoEvents()
            Loop
            rkey.Close()
        Catch ex As Exception

        End Try

        ' A cancelled wait skips reading S, but the refresh and status save below still run.
        If Not Dnl_Annuler Then
            ' A message matching none of these cases leaves both status flags unchanged.
            If S = "NO_UPDATE" Then
                MsgBox(LG_Dnl_No_Update(LG_Sel), MsgBoxStyle.Information, "MySelviVik")
                Firmware_Update_Status = 0
                MGZ_Update_Status = 0

            ElseIf S = "FIRWARE_IGNORE" Then
                Firmware_Update_Status = 1

            ElseIf S = "MGZ_UPDATE" Then
                MGZ_Update_Status = 1

            ElseIf S = "NO_INTERNET" Then

                MsgBox(LG_Dnl_No_Internet(LG_Sel), MsgBoxStyle.Exclamation, "MySelviVik")
            End If

        End If
        ' Reloads file info so the list shows anything the downloader fetched.
        Open_UpdInf()

        Aff_Firmware_Version()
        Form1.Control_GZ_Firmware()
        Form1.Control_Update()
        Try
            rkey = Registry.CurrentUser.CreateSubKey("Software\MySelviVik\FormV2")
            rkey.SetValue("Firmware_Update_Status", Firmware_Update_Status)
            rkey.SetValue("MGZ_Update_Status", MGZ_Update_Status)
            rkey.Close()
        Catch ex As Exception
        End Try

        Me.Select()
        BringToFront()
        ' Cleared last, so the next search click starts a new download.
        Dnl_run = False
    End Sub

    Private Sub But_Cancel_Click(sender As Object, e As EventArgs) Handles But_Cancel.Click
        ' Only raises the cancel flag. It does not close the form.
        If Dnl_run Then Dnl_Annuler = True
    End Sub

    Private Sub But_Quit_Click(sender As Object, e As EventArgs) Handles But_Quit.Click
        If Dnl_run Then Dnl_Annuler = True
    End Sub
End Class
