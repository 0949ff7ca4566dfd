' Runs the settings pages of the main form. Two accordion panels resize against a third panel
' whose height absorbs theirs. Several buttons open modal dialogs through Form_Mask. Helper
' functions pick free RF IDs, channels and order numbers by scanning the shared RGZ → Groups →
' Priz structure. Changing summer time or mains voltage flags every Priz for configuration upload.
' Themes are read from a Themes folder under the user's Documents, and the language and
' automatic-download choices are stored in shared preference variables. Most handlers return at
' once while Reseau_Event_EN is False, so controls can be filled from code without their change
' handlers firing.
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.IO
Imports WindowsApplication1.Variables_Globales
Imports WindowsApplication1.Langue
Imports WindowsApplication1.API_Serial
Imports WindowsApplication1.Com_Module
Imports WindowsApplication1.Fichiers


Partial  Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Déclarations des variables"

#End Region

    ''' <summary>
    ''' Switches the group panel between 44 px (collapsed) and 120 px (expanded) and moves the 76 px
    ''' difference onto Panel_GZ_Properties, so the combined height stays the same. Any height other
    ''' than 44 counts as expanded and collapses to 44. The properties panel is then placed 3 px
    ''' below the group panel.
    ''' </summary>
    Private Sub But_Group_Params_Plus_Click(sender As System.Object, e As System.EventArgs) Handles But_Group_Params_Plus.Click
        If Me.Panel_GZ_Group_Properties.Height = 44 Then
            Me.Panel_GZ_Group_Properties.Height = 120
            Me.But_Group_Params_Plus.Image = My.Resources.p_fleche_accordeon_t_g
            Me.Panel_GZ_Properties.Height -= 76
        Else
            Me.Panel_GZ_Group_Properties.Height = 44
            Me.But_Group_Params_Plus.Image = My.Resources.p_fleche_accordeon_b_g
            Me.Panel_GZ_Properties.Height += 76
        End If

        Me.Panel_GZ_Properties.Top = Me.Panel_GZ_Group_Properties.Top + Me.Panel_GZ_Group_Properties.Height + 3
    End Sub

    ''' <summary>
    ''' Works like the group accordion but for the network panel, and the remote-mode picture
    ''' toggles it too. Both lower panels are moved afterwards, because the group panel's Top
    ''' depends on the network panel and the properties panel's Top depends on the group panel, in
    ''' that order.
    ''' </summary>
    Private Sub But_Reseau_Params_Plus_Click(sender As System.Object, e As System.EventArgs) Handles But_Reseau_Params_Plus.Click, Pic_ModeDistantActif.Click
        If Me.Panel_GZ_Reseau_Properties.Height = 44 Then
            Me.Panel_GZ_Reseau_Properties.Height = 120
            Me.But_Reseau_Params_Plus.Image = My.Resources.p_fleche_accordeon_t_g
            Me.Panel_GZ_Properties.Height -= 76
        Else
            Me.Panel_GZ_Reseau_Properties.Height = 44
            Me.But_Reseau_Params_Plus.Image = My.Resources.p_fleche_accordeon_b_g
            Me.Panel_GZ_Properties.Height += 76
        End If

        Me.Panel_GZ_Group_Properties.Top = Me.Panel_GZ_Reseau_Properties.Top + Me.Panel_GZ_Reseau_Properties.Height + 3
        Me.Panel_GZ_Properties.Top = Me.Panel_GZ_Group_Properties.Top + Me.Panel_GZ_Group_Properties.Height + 3
    End Sub

    Private Sub But_SetDate_Click(sender As System.Object, e As System.EventArgs) Handles But_SetDate.Click
        Form_Mask.Set_WinMask(Me, Form_Set_Date)
        Form_Mask.ShowDialog()
    End Sub

    ''' <summary>
    ''' Four controls open the same mode dialog. The tree icons are refreshed only when the dialog
    ''' returns OK, but the mode display is refreshed whatever the result.
    ''' </summary>
    Private Sub But_Forcer_MA_Temp_Click(sender As System.Object, e As System.EventArgs) Handles But_Forcer_MA_Temp.Click, L_GZ_Info_Mode.Click, But_ModeGrfk.Click, But_GZ_Mode.Click
        Form_Mask.Set_WinMask(Me, Form_MA_Tempo)
        If Form_Mask.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TV_Reseau_Set_Pictos()
            Aff_GZ_Mode()
        End If
        Aff_GZ_Mode()
    End Sub

    ''' <summary>
    ''' Checks for the ftdibus.sys driver under the system Drivers folder; any exception from
    ''' File.Exists is ignored and the driver counts as missing. If the user agrees, the installer
    ''' is started from the application's Driver folder. Process.Start does not wait, so the pairing
    ''' dialog opens while the installer may still be running.
    ''' </summary>
    Private Sub But_GZ_ReadMac_Click(sender As System.Object, e As System.EventArgs) Handles But_GZ_ReadMac.Click, But_AppairIfModuleUnk.Click
        Dim FichierDriver As String
        Dim FichierDriver_existe As Boolean = False

        FichierDriver = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\Drivers\" & "ftdibus" & ".sys"
        Try
            If File.Exists(FichierDriver) Then FichierDriver_existe = True
        Catch ex As Exception
        End Try

        If FichierDriver_existe = False Then
            If MsgBox(LG_PiloteUSB(LG_Sel), MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
                Try
                    Dim installation_lancement As New Process
                    installation_lancement.StartInfo.FileName = My.Application.Info.DirectoryPath & "\Driver\" & "CDM20824_Setup.exe"
                    installation_lancement.Start()
                Catch ex As Exception
                End Try
            End If
        End If

        ' An RF_ID of 0 counts as unassigned, so the selected group gets a new one before pairing
        ' starts. ResGZ_sel and GroupGZ_sel must point at an existing network and group.
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_ID = 0 Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_ID = Generate_RF_ID()
        End If

        Form_AssocierGZ.Is_Accessory = False
        Form_Mask.Set_WinMask(Me, Form_AssocierGZ)
        Form_Mask.ShowDialog()
    End Sub

    ''' <summary>
    ''' Draws random IDs until one matches no RF_ID in any group of any network, so the result is
    ''' unique across the whole RGZ array. Randomize reseeds from the timer on every attempt, and
    ''' each collision jumps back to the label for a new draw.
    ''' </summary>
    Public Function Generate_RF_ID() As Integer
        Dim new_RF_ID As Integer
        Dim RF_connu As Boolean
Generation_new:
        RF_connu = False
        Randomize()
        ' Rnd is in [0,1), so CInt gives 0 to 64535 (banker's rounding) and the ID ranges from
        ' 1000 to 65535. For example, Rnd = 0.5 gives 32267.5, which CInt rounds to 32268, so the
        ' ID is 33268.
        new_RF_ID = CInt(Rnd() * 64535.0) + 1000

        If RGZ_Count > 0 Then
            Dim i As Integer
            Dim j As Integer
            For i = 0 To RGZ_Count - 1
                If RGZ(i).Groups_Count > 0 Then
                    For j = 0 To RGZ(i).Groups_Count - 1
                        If RGZ(i).Groups(j).RF_ID = new_RF_ID Then
                            RF_connu = True
                            GoTo Generation_new
                        End If
                    Next
                End If
            Next
        End If
        Return new_RF_ID
    End Function

    ''' <summary>
    ''' Picks the least-used RF channel among 11 to 26 in the selected network, with ties going to
    ''' the highest channel. It returns 26 when no network is selected or the network has no groups.
    ''' </summary>
    Public Function Generate_RF_Channel() As Integer
        Dim new_RF_Channel As Integer
        Dim i1 As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim Tab_canaux(15) As Integer

        Randomize()
        new_RF_Channel = 26

        If ResGZ_sel >= 0 Then
            If RGZ(ResGZ_sel).Groups_Count > 0 Then

                For i1 = 0 To RGZ(ResGZ_sel).Groups_Count - 1
                    ' Channels 11 to 26 map to slots 0 to 15 of Tab_canaux, which counts how many
                    ' groups use each channel.
                    i2 = RGZ(ResGZ_sel).Groups(i1).RF_Canal - 11
                    If i2 >= 0 And i2 < 26 Then
                        Tab_canaux(i2) += 1
                    End If
                Next

                ' Tries usage counts 0, 1, 2, … and scans the slots from channel 26 down,
                ' returning the first channel with that count. The loop ends because the smallest
                ' count is always reached. Example: if only channels 26 and 25 are used, once
                ' each, channel 24 is the first with count 0 and is returned.
                i3 = 0
                Do
                    For i2 = 15 To 0 Step -1
                        If Tab_canaux(i2) = i3 Then
                            Return (i2 + 11)
                        End If
                    Next
                    i3 += 1
                Loop
            End If
        End If

        Return new_RF_Channel
    End Function

    ''' <summary>
    ''' Returns the lowest order number, starting at 1, not yet used by Priz 1 to Priz_Count-1 of
    ''' group G in network R. Priz(0) is never compared. With Priz_Count of 0 or 1 the answer is 1.
    ''' Example: if Priz(1) and Priz(2) hold 1 and 3, then 1 is taken and 2 is free, so 2 is
    ''' returned. If 1 to 101 are all taken, the loop ends and 102 is returned.
    ''' </summary>
    Public Function Generate_Num_Order(ByVal R As Integer, ByVal G As Integer) As Byte
        Dim NewNumOrder As Byte
        Dim i As Integer
        Dim Numero_deja_utilise As Boolean

        NewNumOrder = 1

        If RGZ(R).Groups(G).Priz_Count > 1 Then
            Do
                Numero_deja_utilise = False
                For i = 1 To RGZ(R).Groups(G).Priz_Count - 1
                    If NewNumOrder = RGZ(R).Groups(G).Priz(i).Order_Num Then
                        Numero_deja_utilise = True
                        Exit For
                    End If
                Next
                If Numero_deja_utilise = False Then Return NewNumOrder
                NewNumOrder += 1
            Loop Until NewNumOrder > 101
        End If
        Return NewNumOrder
    End Function

    ''' <summary>
    ''' The folder dialog opens at the current data folder. A chosen path ending in "\MySelvivik"
    ''' (any case) is cut back to its parent, e.g. "C:\Data\MySelvivik" becomes "C:\Data".
    ''' </summary>
    Private Sub But_Chg_Folder_Files_Click(sender As System.Object, e As System.EventArgs) Handles But_Chg_Folder_Files.Click
        FolderBrowserDialog1.SelectedPath = Fichiers.Folder_Files
        FolderBrowserDialog1.Description = LG_FileEmplacement(LG_Sel)
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim New_Folder_Files As String
            Dim test As String

            New_Folder_Files = FolderBrowserDialog1.SelectedPath

            ' Only paths of at least 11 characters are compared to the suffix.
            If New_Folder_Files.Length > 10 Then
                test = New_Folder_Files.Substring(New_Folder_Files.Length - 11, 11).ToUpper
                If New_Folder_Files.Substring(New_Folder_Files.Length - 11, 11).ToUpper = "\MYSELVIVIK" Then
                    New_Folder_Files = New_Folder_Files.Substring(0, New_Folder_Files.Length - 11)
                End If
            End If

            ' A new, non-empty folder is shown and stored in Fichiers.New_Folder_Files, then the
            ' form closes. Cutting the suffix can leave an empty string, for example when the path
            ' is exactly "\MySelvivik"; an empty path is dropped without a message.
            If Fichiers.Folder_Files <> New_Folder_Files Then
                If New_Folder_Files = "" Then
                    Exit Sub
                End If
                L_Folder_Files.Text = New_Folder_Files
                L_Folder_Files.Refresh()
                MsgBox(LG_Req_FilefolderRestart(LG_Sel), MsgBoxStyle.Information)
                Fichiers.New_Folder_Files = New_Folder_Files
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bit 0 of RGZ_params is cleared when the box is checked and set when it is unchecked. Every
    ''' Priz of every group is then flagged for a configuration upload, and each group's first Priz
    ''' is flagged for the InfoGZ upload.
    ''' </summary>
    Private Sub CB_Heure_été_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CB_Heure_été.CheckedChanged
        If Me.Reseau_Event_EN = False Then Exit Sub

        If Me.CB_Heure_été.Checked = True Then
            RGZ_params = RGZ_params And (&HFFFFFFFE)
        Else
            RGZ_params = RGZ_params Or (&H1)
        End If

        If RGZ_Count > 0 Then
            Dim i As Integer
            Dim j As Integer
            Dim k As Integer
            For i = 0 To RGZ_Count - 1
                If RGZ(i).Groups_Count > 0 Then
                    For j = 0 To RGZ(i).Groups_Count - 1
                        If RGZ(i).Groups(j).Priz_Count > 0 Then
                            For k = 0 To RGZ(i).Groups(j).Priz_Count - 1
                                RGZ(i).Groups(j).Priz(k).Require_Upload_Cfg = True
                                RGZ(i).Groups(j).Priz(0).Require_Upload_InfoGZ = True
                            Next
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Marks every Priz in all networks and groups as needing a configuration upload, and each
    ''' group's Priz(0) as needing an InfoGZ upload. Groups with no Priz are skipped.
    ''' </summary>
    Private Sub Flag_Require_Upload_InfoGZ()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        If RGZ_Count > 0 Then
            For i = 0 To RGZ_Count - 1
                If RGZ(i).Groups_Count > 0 Then
                    For j = 0 To RGZ(i).Groups_Count - 1
                        If RGZ(i).Groups(j).Priz_Count > 0 Then
                            For k = 0 To RGZ(i).Groups(j).Priz_Count - 1
                                RGZ(i).Groups(j).Priz(k).Require_Upload_Cfg = True
                                RGZ(i).Groups(j).Priz(0).Require_Upload_InfoGZ = True
                            Next
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The last entry of U_res is the custom voltage. Selecting it shows the numeric box and copies
    ''' its value into that last slot; any other choice hides the box. All devices are then flagged
    ''' for upload, and the selected index is kept in RGZ_Params_Tension_Ind.
    ''' </summary>
    Private Sub CB_TensionReseau_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_TensionReseau.SelectedIndexChanged
        If Me.Reseau_Event_EN = False Then Exit Sub

        If Me.CB_TensionReseau.SelectedIndex = U_res.Length - 1 Then
            Num_U_Res.Visible = True
            Panel_Tension_Perso.Visible = True
            U_res(Me.CB_TensionReseau.SelectedIndex) = CInt(Num_U_Res.Value)
        Else
            Num_U_Res.Visible = False
            Panel_Tension_Perso.Visible = False
        End If

        Flag_Require_Upload_InfoGZ()
        TV_Reseau_Set_Pictos()
        RGZ_Params_Tension_Ind = Me.CB_TensionReseau.SelectedIndex

        Exit Sub
    End Sub

    ''' <summary>
    ''' Writes into the U_res slot of the current selection, which is the custom last slot while the
    ''' box is visible, then flags all devices for upload and refreshes the tree icons.
    ''' </summary>
    Private Sub Num_U_Res_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Num_U_Res.ValueChanged
        If Me.Reseau_Event_EN = False Then Exit Sub
        U_res(Me.CB_TensionReseau.SelectedIndex) = CInt(Num_U_Res.Value)
        Flag_Require_Upload_InfoGZ()
        TV_Reseau_Set_Pictos()
        Exit Sub
    End Sub

#Region "Themes"

    ''' <summary>
    ''' Item 0 is always the assembly name, the built-in theme. Only subfolders of Themes that hold
    ''' at least one .jpg are added, and j counts the folders added, so j + 1 is that folder's
    ''' position in the combo. Theme_path is matched against the full folder path without regard to
    ''' case. If nothing matches, item 0 is selected. Setting SelectedIndex raises
    ''' SelectedIndexChanged, which saves the choice unless Reseau_Event_EN is False.
    ''' </summary>
    Public Sub Create_List_themes()
        Dim newtheme As Integer
        newtheme = 0
        CB_Themes.Items.Clear()
        CB_Themes.Items.Add(My.Application.Info.AssemblyName)

        If System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Application.Info.AssemblyName & "\Themes\") = True Then
            Dim i As Integer
            Dim j As Integer
            Dim list_themes() As String
            Dim list_themes_pics() As String
            Dim nom_theme As String
            list_themes = Directory.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Application.Info.AssemblyName & "\Themes\")
            If list_themes.Length > 0 Then
                j = 0
                For i = 0 To list_themes.Length - 1
                    list_themes_pics = Directory.GetFileSystemEntries(list_themes(i), "*.jpg")
                    If list_themes_pics.Count > 0 Then
                        nom_theme = My.Computer.FileSystem.GetDirectoryInfo(list_themes(i)).Name
                        CB_Themes.Items.Add(nom_theme)
                        If Theme_path.ToUpper = list_themes(i).ToUpper Then
                            newtheme = j + 1
                        End If
                        j += 1
                    End If
                Next
            End If
        End If

        CB_Themes.SelectedIndex = newtheme
    End Sub

    Private Sub Combo_Themes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_Themes.SelectedIndexChanged
        If Me.Reseau_Event_EN = False Then Exit Sub
        ' Builds the path as Themes\ plus the displayed name, the same form Create_List_themes
        ' compares against. Item 0 gives Themes\<assembly name>; if that folder does not exist,
        ' Aff_Theme keeps its built-in pictures.
        Theme_path = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Application.Info.AssemblyName & "\Themes\" & CB_Themes.SelectedItem
        Save_Config_Form()
        Aff_Theme()
    End Sub

    ''' <summary>
    ''' Creates the Themes folder if needed; creation errors are ignored, and the second Exists
    ''' check decides what happens next. If Save_Info_Themes returns False nothing more is done.
    ''' Otherwise Explorer opens on the folder through Shell, and style 1 opens it normal and
    ''' focused.
    ''' </summary>
    Private Sub But_Create_Theme_Click(sender As System.Object, e As System.EventArgs) Handles But_Create_Theme.Click
        If System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Application.Info.AssemblyName & "\Themes\") = False Then
            Try
                IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Application.Info.AssemblyName & "\Themes")
            Catch ex As Exception
            End Try
        End If

        If System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Application.Info.AssemblyName & "\Themes\") = True Then
            If Save_Info_Themes() = False Then Exit Sub
            Try
                Shell("Explorer.exe """ & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Application.Info.AssemblyName & "\Themes""", 1)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list and drops it open so new theme folders can be chosen at once.
    ''' </summary>
    Private Sub But_RefreshThemes_Click(sender As System.Object, e As System.EventArgs) Handles But_RefreshThemes.Click
        Create_List_themes()
        CB_Themes.Focus()
        CB_Themes.DroppedDown = True
    End Sub

    ''' <summary>
    ''' The default background is Pics\homeN_&lt;language&gt;.jpg with N from 1 to 3, since
    ''' Fix(Rnd*3) is 0, 1 or 2. If the theme folder exists and holds .jpg files, one of them is
    ''' picked at random instead. Example: with 4 files, Rnd = 0.8 gives Fix(3.2) = 3, the fourth
    ''' file. The paths under Pics are relative to the current directory. Any exception stops the
    ''' rest of the method without a message.
    ''' </summary>
    Public Sub Aff_Theme()
        Dim valrnd As Single
        Dim pic_theme As String
        Dim x_theme As Integer
        Dim list_themes_pics() As String
        Dim pic_theme_user As Integer
        Try
            Randomize()
            valrnd = CType(Fix(Rnd() * 3.0), Single)
            x_theme = CInt(valrnd) + 1
            pic_theme = "Pics\" & "home" & x_theme.ToString & "_" & LG_LG(LG_Sel) & ".jpg"

            logo_accueil = ""
            If System.IO.Directory.Exists(Variables_Globales.Theme_path) = True Then
                list_themes_pics = Directory.GetFileSystemEntries(Variables_Globales.Theme_path, "*.jpg")

                If list_themes_pics.Count > 0 Then
                    pic_theme_user = 0
                    If list_themes_pics.Count > 1 Then
                        valrnd = Rnd() * Convert.ToSingle(list_themes_pics.Count)
                        pic_theme_user = CType(Fix(valrnd), Integer)
                    End If
                    pic_theme = list_themes_pics(pic_theme_user)
                End If

                If System.IO.File.Exists(Variables_Globales.Theme_path & "\" & "logo.png") = True Then
                    logo_accueil = Variables_Globales.Theme_path & "\" & "logo.png"
                End If
            End If

            ' Has its own Try so that a missing or unreadable logo only hides the logo and does
            ' not stop the background from loading.
            Try
                If System.IO.File.Exists(logo_accueil) = True Then
                    Pic_Logo_Client.Image = Image.FromFile(logo_accueil)
                    Pic_Logo_Client.Visible = True
                Else
                    Pic_Logo_Client.Visible = False
                End If
            Catch ex As Exception
            End Try

            ' The same picture is loaded twice, once with the box sized to the home tab and once
            ' sized to the big home panel, so TP_Accueil and Panel_BigAccueil each get their own
            ' Image instance.
            Pic_Accueil.Size = TP_Accueil.Size
            Pic_Accueil.BackgroundImage = Image.FromFile(pic_theme)
            Pic_Accueil.Image = Image.FromFile("Pics\homeFx_" & LG_LG(LG_Sel) & ".png")
            TP_Accueil.BackgroundImage = Pic_Accueil.BackgroundImage
            Pic_Accueil.Size = Panel_BigAccueil.Size
            Pic_Accueil.BackgroundImage = Image.FromFile(pic_theme)
            Pic_Accueil.Image = Image.FromFile("Pics\homeFx_" & LG_LG(LG_Sel) & ".png")
            Panel_BigAccueil.BackgroundImage = Pic_Accueil.BackgroundImage
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Langue"

    ''' <summary>
    ''' Turns off the Reseau_Event_EN guard while Set_Langue and the refresh calls refill controls,
    ''' so their change handlers do not fire, then turns it back on.
    ''' </summary>
    Private Sub Combo_Langue_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_Langue.SelectedIndexChanged
        If Me.Reseau_Event_EN = False Then Exit Sub
        Me.Reseau_Event_EN = False
        LG_Sel = CB_Langue.SelectedIndex
        Set_Langue()
        Control_Expiration_Date()
        Control_Alerte_Conso()
        Control_Date_Consommations()
        Set_Buttons_GZ_TreeView()
        TV_Reseau_Set_Pictos()
        Aff_Priz_Infos()
        Pic_Tab_Prefs.Image = PicTab7_Bitmap(2)
        Pic_Tab_Accueil.Image = PicTab1_Bitmap(0)
        Me.Reseau_Event_EN = True
    End Sub

#End Region

#Region "Mise à jour automatique"

    Private Sub CB_AutoDnl_Period_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_AutoDnl_Period.SelectedIndexChanged
        If Me.Reseau_Event_EN = False Then Exit Sub
        Prefs_AutoDownload = CB_AutoDnl_Period.SelectedIndex
        Aff_Param_AutoDnl()
    End Sub

    ''' <summary>
    ''' Prefs_AutoDownload decides which schedule controls appear. 5 and 6 show the day of month
    ''' (1–31, default 15) plus the hour and differ only in the day label. 3 shows only the hour, 4
    ''' shows weekday plus hour, and 0–2 hide everything. Other values leave the controls as they
    ''' are. An hour outside 0–23 is reset to 8.
    ''' </summary>
    Public Sub Aff_Param_AutoDnl()
        Select Case Prefs_AutoDownload
            Case 5
                L_AutoDnl_Jour.Text = LG_AutoDwlJourMois(LG_Sel)
                L_AutoDnl_Jour.Visible = True
                Num_AutoDnl_Jour.Visible = True
                Panel_ParamMonth.Visible = True
                L_AutoDnl_Heure.Visible = True
                Num_AutoDnl_Heure.Visible = True
                CB_AutoDnl_JourSemaine.Visible = False
                Panel_Jour_Semaine.Visible = False
                T_Num_AutoDnl_Heure.Visible = True
                Panel_ParamHeure.Visible = True

                L_AutoDnl_Heure.Text = LG_AutoDwlHeureJour(LG_Sel)
                Num_AutoDnl_Jour.Minimum = 1
                Num_AutoDnl_Jour.Maximum = 31

                If Prefs_AutoDownloadJour < 1 Or Prefs_AutoDownloadJour > 31 Then Prefs_AutoDownloadJour = 15

                Num_AutoDnl_Jour.Value = CType(Prefs_AutoDownloadJour, Decimal)

                If Prefs_AutoDownloadHeure < 0 Or Prefs_AutoDownloadHeure > 23 Then Prefs_AutoDownloadHeure = 8

                Num_AutoDnl_Heure.Value = CType(Prefs_AutoDownloadHeure, Decimal)
                ' "{0,2}" pads to two characters with a leading space, and the space becomes "0",
                ' so 7 shows as "07" and 15 as "15".
                T_Num_AutoDnl_Heure.Text = (String.Format("{0,2}", CInt(Num_AutoDnl_Heure.Value))).Replace(" ", "0")

            Case 6
                Num_AutoDnl_Heure.Visible = True
                T_Num_AutoDnl_Heure.Visible = True
                L_AutoDnl_Heure.Visible = True

                L_AutoDnl_Jour.Visible = True
                Num_AutoDnl_Jour.Visible = True
                Panel_ParamMonth.Visible = True
                CB_AutoDnl_JourSemaine.Visible = False
                Panel_Jour_Semaine.Visible = False
                Panel_ParamHeure.Visible = True

                L_AutoDnl_Jour.Text = LG_AutoDwlN(LG_Sel)
                L_AutoDnl_Heure.Text = LG_AutoDwlHeureJour(LG_Sel)

                Num_AutoDnl_Jour.Minimum = 1
                Num_AutoDnl_Jour.Maximum = 31

                If Prefs_AutoDownloadJour < 1 Or Prefs_AutoDownloadJour > 31 Then Prefs_AutoDownloadJour = 15

                Num_AutoDnl_Jour.Value = CType(Prefs_AutoDownloadJour, Decimal)

                If Prefs_AutoDownloadHeure < 0 Or Prefs_AutoDownloadHeure > 23 Then Prefs_AutoDownloadHeure = 8

                Num_AutoDnl_Heure.Value = CType(Prefs_AutoDownloadHeure, Decimal)
                T_Num_AutoDnl_Heure.Text = (String.Format("{0,2}", CInt(Num_AutoDnl_Heure.Value))).Replace(" ", "0")

            Case 3
                Num_AutoDnl_Heure.Visible = True
                T_Num_AutoDnl_Heure.Visible = True
                Panel_ParamHeure.Visible = True
                L_AutoDnl_Heure.Visible = True
                L_AutoDnl_Jour.Visible = False
                Num_AutoDnl_Jour.Visible = False
                Panel_ParamMonth.Visible = False
                CB_AutoDnl_JourSemaine.Visible = False
                Panel_Jour_Semaine.Visible = False

                L_AutoDnl_Heure.Text = LG_AutoDwlHeureJour(LG_Sel)

                If Prefs_AutoDownloadHeure < 0 Or Prefs_AutoDownloadHeure > 23 Then Prefs_AutoDownloadHeure = 8

                Num_AutoDnl_Heure.Value = CType(Prefs_AutoDownloadHeure, Decimal)
                T_Num_AutoDnl_Heure.Text = (String.Format("{0,2}", CInt(Num_AutoDnl_Heure.Value))).Replace(" ", "0")

            Case 4
                Num_AutoDnl_Heure.Visible = True
                T_Num_AutoDnl_Heure.Visible = True
                Panel_ParamHeure.Visible = True
                L_AutoDnl_Heure.Visible = True
                L_AutoDnl_Jour.Visible = True
                Num_AutoDnl_Jour.Visible = False
                Panel_ParamMonth.Visible = False
                CB_AutoDnl_JourSemaine.Visible = True
                Panel_Jour_Semaine.Visible = True

                L_AutoDnl_Jour.Text = LG_AutoDwlJourSemaine(LG_Sel)
                L_AutoDnl_Heure.Text = LG_AutoDwlHeureJour(LG_Sel)

                If Prefs_AutoDownloadHeure < 0 Or Prefs_AutoDownloadHeure > 23 Then Prefs_AutoDownloadHeure = 8

                Num_AutoDnl_Heure.Value = CType(Prefs_AutoDownloadHeure, Decimal)
                T_Num_AutoDnl_Heure.Text = (String.Format("{0,2}", CInt(Num_AutoDnl_Heure.Value))).Replace(" ", "0")

                ' Stored weekday 1 to 6 maps to combo index 0 to 5, and stored 0 maps to index 6,
                ' the reverse of CB_AutoDnl_JourSemaine_SelectedIndexChanged. Example: stored 0
                ' gives -1, which wraps to 6; values above 7 give index 0.
                Dim j_semaine As Integer = Prefs_AutoDownloadJour - 1
                If j_semaine < 0 Then j_semaine = 6
                If j_semaine > 6 Then j_semaine = 0
                CB_AutoDnl_JourSemaine.SelectedIndex = j_semaine

            Case 0, 1, 2
                L_AutoDnl_Jour.Visible = False
                L_AutoDnl_Heure.Visible = False
                Num_AutoDnl_Heure.Visible = False
                T_Num_AutoDnl_Heure.Visible = False
                Panel_ParamHeure.Visible = False
                Num_AutoDnl_Jour.Visible = False
                Panel_ParamMonth.Visible = False
                CB_AutoDnl_JourSemaine.Visible = False
                Panel_Jour_Semaine.Visible = False

        End Select
    End Sub

    Private Sub Num_AutoDnl_Param_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Num_AutoDnl_Jour.ValueChanged
        If Me.Reseau_Event_EN = False Then Exit Sub
        ' Stores the day of month, or the value used by schedule type 6, as an integer.
        Prefs_AutoDownloadJour = CType(Num_AutoDnl_Jour.Value, Integer)
        Exit Sub
    End Sub

    Private Sub Num_AutoDnl_Heure_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Num_AutoDnl_Heure.ValueChanged
        If Me.Reseau_Event_EN = False Then Exit Sub
        ' Keeps the two-digit text box in step with the numeric control.
        Prefs_AutoDownloadHeure = CType(Num_AutoDnl_Heure.Value, Integer)
        T_Num_AutoDnl_Heure.Text = (String.Format("{0,2}", CInt(Num_AutoDnl_Heure.Value))).Replace(" ", "0")
        Exit Sub
    End Sub

    Private Sub CB_AutoDnl_JourSemaine_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_AutoDnl_JourSemaine.SelectedIndexChanged
        If Me.Reseau_Event_EN = False Then Exit Sub
        ' Index 6 gives 7, which is stored as 0; indexes 0 to 5 are stored as 1 to 6.
        Prefs_AutoDownloadJour = CB_AutoDnl_JourSemaine.SelectedIndex + 1
        If Prefs_AutoDownloadJour = 7 Then Prefs_AutoDownloadJour = 0
        Exit Sub
    End Sub

    Private Sub T_Num_AutoDnl_Heure_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles T_Num_AutoDnl_Heure.KeyPress
        ' Every character outside "0" to "9" is marked handled and not typed, Enter included.
        ' Enter is checked separately, so it still runs the hour validation.
        If e.KeyChar < "0" Or e.KeyChar > "9" Then e.Handled = True
        If e.KeyChar = Chr(Keys.Enter) Then AutoDownloadValidHour()
    End Sub

    Private Sub T_Num_AutoDnl_Heure_LostFocus(sender As System.Object, e As System.EventArgs) Handles T_Num_AutoDnl_Heure.LostFocus
        ' Leaving the box validates the typed hour, the same as pressing Enter.
        AutoDownloadValidHour()
    End Sub

    ''' <summary>
    ''' An empty box, or one holding anything but digits (pasted text), becomes 12, and values above
    ''' 23, however many digits they have, are capped at 23 before the numeric control is updated.
    ''' </summary>
    Public Sub AutoDownloadValidHour()
        Dim V_H As Integer
        If T_Num_AutoDnl_Heure.Text = "" Or T_Num_AutoDnl_Heure.Text Like "*[!0-9]*" Then T_Num_AutoDnl_Heure.Text = "12"
        If Not Integer.TryParse(T_Num_AutoDnl_Heure.Text, V_H) Then V_H = 23
        If V_H > 23 Then V_H = 23
        ' Setting the value raises Num_AutoDnl_Heure_ValueChanged when the value changes and
        ' events are enabled. That handler stores the preference and writes the padded text, which
        ' the next line then replaces with the plain number. Example: 7 first shows as "07" and
        ' then as "7".
        Num_AutoDnl_Heure.Value = CType(V_H, Decimal)
        T_Num_AutoDnl_Heure.Text = V_H.ToString
    End Sub

#End Region

End Class
