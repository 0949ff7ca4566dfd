' Edits the calendar preferences kept in shared globals: working hours, the working-days bitmask,
' one flag bit in Calendar_Params and the holidays file in use. Load copies the globals into the
' controls while Form_instancied is False, so the change handlers that fire during that fill
' return at once. After that, each handler writes its control back into its global and sets
' Calendar_Modified. Holiday lists are the .txt files in the Holidays folder under Folder_Files.
' Fichiers_Holidays holds their bare names one index below the combo, whose item 0 means no file,
' and files can be imported by copy or opened in Notepad.
Imports System.IO
Public Class Form_Prefs_Calendar

    ''' <summary>
    ''' Stays False while Load or the import fills controls; every handler that tests it then
    ''' returns at once, so code-driven changes neither overwrite globals nor set Calendar_Modified.
    ''' </summary>
    Dim Form_instancied As Boolean


    ''' <summary>
    ''' Holiday file names without extension; entry i matches combo item i+1 because item 0 is the
    ''' "none" entry. It stays Nothing when the Holidays folder is missing at load.
    ''' </summary>
    Dim Fichiers_Holidays() As String

    Private Sub Form_Prefs_Calendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Form_instancied = False
        ' With KeyPreview on, the form's KeyDown handler sees Escape even when a child control has
        ' focus.
        Me.KeyPreview = True

        ' Lines the form's right edge up with Form1's inner right edge, since the width becomes
        ' Panel_Header's, and places it 55 pixels below Form1's caption.
        Me.Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width


        '################################################ language #################################################""
        L_Title.Text = Intercaler_Espaces(LG_Cal_Prefs_Title(LG_Sel))
        L_GestCal.Text = "  " & LG_GestCal(LG_Sel)
        L_Holidays.Text = LG_holidays(LG_Sel)
        But_List_Holidays.Text = LG_But_Import(LG_Sel)
        But_Modele_Calendrier.Text = LG_But_Modele_Calendrier(LG_Sel)
        CheckBox_Expir_Repeat_cal.Text = LG_Check_Expir_Repeat_cal(LG_Sel)
        L_Pref_Heures.Text = "  " & LG_Pref_Heures(LG_Sel)
        L_prefs_Holidays.Text = "  " & LG_Pref_Holidays(LG_Sel)
        L_Start_Heure.Text = LG_Start_Heure(LG_Sel)
        L_End_Heure.Text = LG_End_Heure(LG_Sel)
        L_WeekWork.Text = LG_WeekWork(LG_Sel)
        Check_Lun.Text = LG_ShortDayOfWeek(LG_Sel, 1)
        Check_Mar.Text = LG_ShortDayOfWeek(LG_Sel, 2)
        Check_Mer.Text = LG_ShortDayOfWeek(LG_Sel, 3)
        Check_Jeu.Text = LG_ShortDayOfWeek(LG_Sel, 4)
        Check_Ven.Text = LG_ShortDayOfWeek(LG_Sel, 5)
        Check_Sam.Text = LG_ShortDayOfWeek(LG_Sel, 6)
        Check_Dim.Text = LG_ShortDayOfWeek(LG_Sel, 0)
        But_Ok.Text = LG_Ok(LG_Sel)

        ToolTip1.SetToolTip(But_Edit_Holidays, Lg_ib_Edit_Holidays(LG_Sel))
        ToolTip1.SetToolTip(But_List_Holidays, Lg_ib_Import_Holidays(LG_Sel))
        ToolTip1.SetToolTip(infogestcal, LG_Info_Expir_Repeat_cal(LG_Sel))
        ToolTip1.SetToolTip(InfoFeries, LG_Info_Ferie(LG_Sel))
        '################################################ language #################################################""


        Num_Work_Start.Value = Calendar_Work_Start
        Num_Work_End.Value = Calendar_Work_End

        ' Calendar_Work_Week is a 7-bit mask: 1 goes with the box labelled by day index 1,
        ' doubling up to 32 for index 6, and 64 goes with index 0. For example, 17 checks only
        ' Check_Lun and Check_Ven.
        If ((Calendar_Work_Week And 1) <> 0) Then
            Check_Lun.Checked = True
        Else
            Check_Lun.Checked = False
        End If
        If (Calendar_Work_Week And 2) <> 0 Then
            Check_Mar.Checked = True
        Else
            Check_Mar.Checked = False
        End If
        If (Calendar_Work_Week And 4) <> 0 Then
            Check_Mer.Checked = True
        Else
            Check_Mer.Checked = False
        End If

        If (Calendar_Work_Week And 8) <> 0 Then
            Check_Jeu.Checked = True
        Else
            Check_Jeu.Checked = False
        End If
        If (Calendar_Work_Week And 16) <> 0 Then
            Check_Ven.Checked = True
        Else
            Check_Ven.Checked = False
        End If

        If (Calendar_Work_Week And 32) <> 0 Then
            Check_Sam.Checked = True
        Else
            Check_Sam.Checked = False
        End If
        If (Calendar_Work_Week And 64) <> 0 Then
            Check_Dim.Checked = True
        Else
            Check_Dim.Checked = False
        End If

        ' Only bit 1 of Calendar_Params belongs to this form; its other bits are read and written
        ' back unchanged.
        If (Calendar_Params And 1) <> 0 Then
            CheckBox_Expir_Repeat_cal.Checked = True
        Else
            CheckBox_Expir_Repeat_cal.Checked = False
        End If


        ' Each numeric step is 9,000,000,000 ticks of 100 ns, which is 15 minutes, so the value
        ' counts quarter hours: 34 shows 8h30 and 1 shows 0h15. {1,2} pads minutes to two
        ' characters and Replace turns the pad space into 0, so 0 minutes shows as 00. Hours are
        ' not padded, and TimeSpan.Hours drops whole days, so 96 shows 0h00.
        Dim Start_heur_ts As New TimeSpan(9000000000L * Calendar_Work_Start)
        L_Work_Start.Text = String.Format("{0}h{1,2}", Start_heur_ts.Hours, Start_heur_ts.Minutes).Replace(" ", "0")

        Dim End_heur_ts As New TimeSpan(9000000000L * Calendar_Work_End)
        L_Work_End.Text = String.Format("{0}h{1,2}", End_heur_ts.Hours, End_heur_ts.Minutes).Replace(" ", "0")

        Combo_Holidays.Items.Clear()
        Fichiers_Holidays = Nothing

        ' The "none" entry takes index 0, so file names start at combo index 1, and editing stays
        ' disabled until a real file is selected.
        Combo_Holidays.Items.Add(Lg_Aucune(LG_Sel))
        But_Edit_Holidays.Enabled = False

        If Directory.Exists(Folder_Files & "\MySelviVik\Holidays\") Then

            ' This returns full paths; the loop below overwrites each one with its bare name.
            Fichiers_Holidays = Directory.GetFileSystemEntries(Folder_Files & "\MySelviVik\Holidays\", "*.txt")

            Dim Indx_Current_Holidays_File As Integer = 0


            If Fichiers_Holidays.Length > 0 Then
                Dim File_Name As String = ""

                For i As Integer = 0 To Fichiers_Holidays.Length - 1

                    Try
                        File_Name = Supprimer_Extension_Fichier(My.Computer.FileSystem.GetFileInfo(Fichiers_Holidays(i)).Name)
                        ' The template is matched case-insensitively and is not offered as a
                        ' holidays list; only But_Modele_Calendrier opens it.
                        If File_Name.ToUpper = "HOLIDAYSTEMPLATE" Then Continue For
                        Fichiers_Holidays(i) = File_Name
                        Combo_Holidays.Items.Add(File_Name)

                        ' The +1 skips the "none" item: if the saved name matches the first file,
                        ' index 1 is selected.
                        If Calendar_Holidays_FileName = Fichiers_Holidays(i) Then Indx_Current_Holidays_File = i + 1

                    Catch ex As Exception

                    End Try

                Next


                ' Because Form_instancied is still False, this selection neither reloads the file
                ' nor sets Calendar_Modified.
                Combo_Holidays.SelectedIndex = Indx_Current_Holidays_File


            End If


            If Indx_Current_Holidays_File = 0 Then
                But_Edit_Holidays.Enabled = False
            Else
                But_Edit_Holidays.Enabled = True
            End If
        End If


        ' From here on, control changes count as user edits.
        Form_instancied = True
    End Sub



    Private Sub Num_Work_Start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_Work_Start.ValueChanged
        If Form_instancied = False Then Exit Sub
        ' Uses the same quarter-hour scale and label format as Load, e.g. 36 shows 9h00.
        Calendar_Work_Start = CInt(Num_Work_Start.Value)
        Dim Start_heur_ts As New TimeSpan(9000000000L * Calendar_Work_Start)
        L_Work_Start.Text = String.Format("{0}h{1,2}", Start_heur_ts.Hours, Start_heur_ts.Minutes).Replace(" ", "0")

        Calendar_Modified = True
    End Sub
    Private Sub Num_Work_End_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_Work_End.ValueChanged
        If Form_instancied = False Then Exit Sub
        Calendar_Work_End = CInt(Num_Work_End.Value)
        Dim End_heur_ts As New TimeSpan(9000000000L * Calendar_Work_End)
        L_Work_End.Text = String.Format("{0}h{1,2}", End_heur_ts.Hours, End_heur_ts.Minutes).Replace(" ", "0")

        Calendar_Modified = True
    End Sub


    ''' <summary>
    ''' One handler serves all seven boxes. It rebuilds the whole mask from the boxes' current
    ''' states instead of toggling the sender's bit; for example, Check_Mar and Check_Sam checked
    ''' give 2 Or 32 = 34.
    ''' </summary>
    Private Sub Check_Dim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    Check_Dim.CheckedChanged, Check_Sam.CheckedChanged, Check_Ven.CheckedChanged, Check_Jeu.CheckedChanged,
     Check_Mer.CheckedChanged, Check_Mar.CheckedChanged, Check_Lun.CheckedChanged


        If Form_instancied = False Then Exit Sub

        Calendar_Work_Week = 0


        If Check_Lun.Checked Then
            Calendar_Work_Week = (Calendar_Work_Week Or 1)
        End If
        If Check_Mar.Checked Then
            Calendar_Work_Week = (Calendar_Work_Week Or 2)
        End If
        If Check_Mer.Checked Then
            Calendar_Work_Week = (Calendar_Work_Week Or 4)
        End If
        If Check_Jeu.Checked Then
            Calendar_Work_Week = (Calendar_Work_Week Or 8)
        End If
        If Check_Ven.Checked Then
            Calendar_Work_Week = (Calendar_Work_Week Or 16)
        End If
        If Check_Sam.Checked Then
            Calendar_Work_Week = (Calendar_Work_Week Or 32)
        End If
        If Check_Dim.Checked Then
            Calendar_Work_Week = (Calendar_Work_Week Or 64)
        End If

        ' Passes Calendar_Params, not the week mask, to Form1; the expiry box handler makes the
        ' same call.
        Form1.Gz_Calendar_params_Modified(Calendar_Params)

        Calendar_Modified = True

    End Sub

    Private Sub CheckBox_Expir_Repeat_cal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Expir_Repeat_cal.CheckedChanged
        If Form_instancied = False Then Exit Sub

        If CheckBox_Expir_Repeat_cal.Checked Then
            Calendar_Params = (Calendar_Params Or 1)
        Else
            ' And Not 1 clears bit 1 only, so 5 becomes 4.
            Calendar_Params = (Calendar_Params And Not 1)
        End If
        Form1.Gz_Calendar_params_Modified(Calendar_Params)

        Calendar_Modified = True
    End Sub

    Private Sub But_List_Holidays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_List_Holidays.Click

        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Fichiers Text|*.txt"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Title = LG_But_Import(LG_Sel)

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If File.Exists(OpenFileDialog1.FileName) Then
                'Copy
                Try
                    Dim RR = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName)
                    Dim File_Name As String = RR.Name
                    Dim fichier_import As String =
                    Folder_Files & "\MySelviVik\Holidays\" & File_Name

                    If Not Directory.Exists(Folder_Files & "\MySelviVik\Holidays\") Then
                        Try
                            Directory.CreateDirectory(Folder_Files & "\MySelviVik\" & "\Holidays\")
                        Catch ex As Exception

                        End Try
                    End If

                    ' The copy overwrites any same-named file in the Holidays folder. If it fails,
                    ' the empty Catch swallows the error before the name or the selection changes.
                    File.Copy(OpenFileDialog1.FileName, fichier_import, True)
                    Calendar_Holidays_FileName = Supprimer_Extension_Fichier(File_Name)

                    Dim Ind_Holiday As Integer = 0

                    If Combo_Holidays.Items.Count > 1 Then

                        For i As Integer = 1 To Combo_Holidays.Items.Count - 1

                            ' Looks for the imported name using the same mapping as Load: combo
                            ' item i matches array entry i-1.
                            If Fichiers_Holidays(i - 1) = Calendar_Holidays_FileName Then
                                Ind_Holiday = i
                                Exit For
                            End If

                        Next

                    End If


                    ' A new name is added to the combo and the array together, so the one-off
                    ' mapping holds for later selections. The array is created empty first when
                    ' the folder was missing at Load.
                    If Ind_Holiday = 0 Then
                        Combo_Holidays.Items.Add(Calendar_Holidays_FileName)
                        Ind_Holiday = Combo_Holidays.Items.Count - 1
                        If Fichiers_Holidays Is Nothing Then Fichiers_Holidays = New String() {}
                        ReDim Preserve Fichiers_Holidays(Fichiers_Holidays.Length)
                        Fichiers_Holidays(Fichiers_Holidays.Length - 1) = Calendar_Holidays_FileName
                    End If
                    Combo_Holidays.Refresh()
                    Load_jours_Fériés(Calendar_Holidays_FileName)
                    ' The file was just loaded and its name already set, so the
                    ' SelectedIndexChanged handler is suppressed for this selection.
                    Form_instancied = False
                    Combo_Holidays.SelectedIndex = Ind_Holiday


                    If Ind_Holiday > 0 Then
                        But_Edit_Holidays.Enabled = True
                    End If

                    Form_instancied = True
                    Calendar_Modified = True


                Catch ex As Exception
                End Try
            End If

        End If

    End Sub

    Private Sub Combo_Holidays_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Holidays.SelectedIndexChanged
        If Form_instancied = False Then Exit Sub
        ' Index 0 clears the holidays file name. Any other index takes the name from array entry
        ' index-1 and loads it. Every selection, including choosing "none" again, sets
        ' Calendar_Modified.
        If Combo_Holidays.SelectedIndex > 0 Then
            But_Edit_Holidays.Enabled = True
            Calendar_Holidays_FileName =
            Fichiers_Holidays(Combo_Holidays.SelectedIndex - 1)
            Load_jours_Fériés(Calendar_Holidays_FileName)
        Else
            Calendar_Holidays_FileName = ""
            But_Edit_Holidays.Enabled = False
        End If
        Calendar_Modified = True
    End Sub

    Private Sub But_Edit_Holidays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Edit_Holidays.Click
        ' The path is rebuilt from the item text plus .txt inside the Holidays folder. Notepad
        ' from the system folder gets it in quotes so spaces survive, and launch errors are
        ' ignored.
        If Combo_Holidays.SelectedIndex >= 0 Then
            Try
                Dim App As String = System.Environment.GetFolderPath(Environment.SpecialFolder.System) & "\notepad.exe"
                Dim file As String = Folder_Files &
                 "\MySelviVik\Holidays\" & Combo_Holidays.SelectedItem & ".txt"
                Shell(App & " """ & file & """",
                AppWinStyle.NormalFocus)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub But_Edit_Holidays_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Edit_Holidays.GotFocus
        ' Focus moves straight on to the combo, so the edit button never keeps it, not even after
        ' a click.
        Combo_Holidays.Select()
    End Sub

    Private Sub Form_Prefs_Calendar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' When the form is shown with ShowDialog, setting DialogResult closes it. Globals the
            ' handlers already wrote stay changed.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub But_Modele_Calendrier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Modele_Calendrier.Click
        'Edit Modele
        Try
            Dim App As String = System.Environment.GetFolderPath(Environment.SpecialFolder.System) & "\notepad.exe"
            ' Opens the template that Load leaves out of the combo; the file's existence is not
            ' checked before Notepad gets the path.
            Dim file As String = Folder_Files & "\MySelviVik\Holidays\HolidaysTemplate.txt"
            Shell(App & " """ & file & """",
                                        AppWinStyle.NormalFocus)
        Catch ex As Exception
        End Try
    End Sub

End Class
