''' <summary>
''' Members of Variables_Globales that only the download tool uses; the rest of the module is
''' 001's Variables_Globales.vb, compiled here as a link.
''' </summary>
Partial Module Variables_Globales
    Public Folder_Files As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    Public CFG_Start_App_EN As Boolean = True
    ''' <summary>
    ''' Last full download; 0 ticks means never.
    ''' </summary>
    Public Date_Download As Date
    ''' <summary>
    ''' -1 = no retry pending, otherwise the seconds left before the retry pass.
    ''' </summary>
    Public Retry_Download_Timer As Integer = -1
    Public Start_Download As Boolean = False
    Public Save_Version_Delay As Integer = 0
    ''' <summary>
    ''' Writable HKCU Run key, opened by Load_Config_Form.
    ''' </summary>
    Public o_ClefRegistre As Microsoft.Win32.RegistryKey
    Public str_ExAuto As String
    Public LG_Sel As Integer
End Module
