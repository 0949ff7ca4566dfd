''' <summary>
''' Settings of the download tool: data folder and start with Windows. L_Err is filled by Form1
''' before ShowDialog with the schedule read from Preferences.cfg, or the error.
''' </summary>
Public Class Form_Params
    Private Sub Form_Params_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = LG_Menu_Params(Variables_Globales.LG_Sel)
        L_Folder.Text = LG_Params_Folder(Variables_Globales.LG_Sel)
        But_Parcourir.Text = LG_Parcourir(Variables_Globales.LG_Sel)
        Check_Start_App.Text = LG_Params_Start_App(Variables_Globales.LG_Sel)
        But_Ok.Text = LG_Ok(Variables_Globales.LG_Sel)
        But_Cancel.Text = LG_Cancel(Variables_Globales.LG_Sel)
        T_Folder.Text = Variables_Globales.Folder_Files
        Check_Start_App.Checked = Variables_Globales.CFG_Start_App_EN
        ' 0 ticks means no download has been done yet.
        If Variables_Globales.Date_Download.Ticks = 0 Then
            L_Last_Download.Text = LG_Params_Last_Download(Variables_Globales.LG_Sel) & LG_Jamais(Variables_Globales.LG_Sel)
        Else
            L_Last_Download.Text = LG_Params_Last_Download(Variables_Globales.LG_Sel) & Variables_Globales.Date_Download.ToString("dd/MM/yyyy HH:mm")
        End If
    End Sub

    Private Sub But_Parcourir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Parcourir.Click
        ' The browser opens at the folder currently typed, not at the saved one.
        FolderBrowserDialog1.SelectedPath = T_Folder.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            T_Folder.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub But_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Ok.Click
        ' The globals are set first because Save_Config_Reg writes from them.
        Variables_Globales.Folder_Files = T_Folder.Text
        Variables_Globales.CFG_Start_App_EN = Check_Start_App.Checked
        Form1.Save_Config_Reg()
        ' Preferences.cfg is read again so that L_Err shows the current schedule, or the error if
        ' the file cannot be read.
        If Load_Config_Prefs() = False Then
            L_Err.Text = LG_ErrConfigFile(Variables_Globales.LG_Sel)
        Else
            ' Prefs_AutoDownload selects the column of LG_AutoDwlPeriodList for the current
            ' language. For example, with English, 2 gives "every hour".
            L_Err.Text = LG_AutoDwlPeriod(Variables_Globales.LG_Sel) + " " + LG_AutoDwlPeriodList(Variables_Globales.LG_Sel, Variables_Globales.Prefs_AutoDownload)
        End If
        Me.Close()
    End Sub
End Class
