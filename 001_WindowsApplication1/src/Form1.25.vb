' Handles the main form's tab strip and several of its buttons. Export writes one binary file per
' group to a USB key, and import reloads consumption data from the key and recomputes the
' consumption views. The picture "tabs" swap between three images: index 0 for idle, 1 for hover
' and 2 for the selected tab. Clicking one changes TabControl1.SelectedIndex, which raises
' SelectedIndexChanged, and that handler does the per-page refresh. A one-minute timer redraws the
' title clock. The user add/edit entries run modal dialogs through Form_Mask and then save the
' user list.
Imports System.IO
Imports System.IO.Ports
Imports System.Security.Principal
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one .gz3 file per group on the USB key and clears the key's old .gz3/.gz4 files
    ''' first. Six bytes are written per kept entry. Priz_Data is reused for every group, and Data
    ''' restarts at 0 for each group, so no bytes from one group leak into another group's file.
    ''' </summary>
    Private Sub PréparerUneCléEnVueDuneRécupérationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PréparerUneCléEnVueDuneRécupérationToolStripMenuItem.Click, But_Export_Res_Usb_Collect.Click
        Dim Res As Integer, Grp As Integer, Gz As Integer, No_Gz3 As Boolean, Priz_Data(499) As Byte, TmpStr As String, FilNam As String, Data As Integer
        Dim Path As String

        MsgBox(LG_ExplicationExpusb(LG_Sel), MsgBoxStyle.Information, LG_ExpDonnesReseauPrRecupConso(LG_Sel))

        ' No_Gz3 becomes True once any file has been written, and it alone decides whether the
        ' final success message appears.
        No_Gz3 = False

        Menu_Actions_Consos.Refresh()
        ' Fichiers.CleUSB_presente("MGZ") returns an empty string while no matching key is found.
        ' The loop keeps asking the user to insert one, and Cancel leaves the handler before
        ' anything on disk is touched.
        Do
            Path = Fichiers.CleUSB_presente("MGZ")
            If Path = "" Then
                Dim ret As MsgBoxResult

                ret = MsgBox(LG_Sync_Insert_USBKey(LG_Sel), MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
                If ret = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                ' Short pause before probing again, so the key has a moment to mount after the
                ' user presses OK.
                Thread.Sleep(200)
            End If
        Loop Until Path <> ""

        ' Old .gz3/.gz4 files are removed because the writes below open files in Append mode, so a
        ' leftover file would otherwise keep stale records at its start.
        If IO.Directory.Exists(Path) Then
            For Each foundFile As String In IO.Directory.GetFiles(Path)
                Dim Len As Integer = foundFile.Length
                ' GetFiles returns full paths, so the length test counts the directory too; the
                ' extension test compares only the last four characters, case-insensitively.
                If Len > 12 Then
                    If (foundFile.Substring(Len - 4, 4).ToUpper = ".GZ3") Or (foundFile.Substring(Len - 4, 4).ToUpper = ".GZ4") Then
                        Try
                            ' A failed delete is swallowed, and that file is then appended to
                            ' rather than replaced.
                            System.IO.File.Delete(foundFile)
                        Catch ex As Exception

                        End Try
                    End If
                End If

            Next foundFile
        End If

        If RGZ_Count > 0 Then
            For Res = 0 To RGZ_Count - 1
                If RGZ(Res).Groups_Count > 0 Then
                    For Grp = 0 To RGZ(Res).Groups_Count - 1
                        If RGZ(Res).Groups(Grp).Priz_Count > 0 Then
                            ' The file name comes only from the group's first entry, even if that
                            ' entry is skipped below. Example: MAC &H1234ABCD formats as "
                            ' 1234ABCD", the spaces become zeros giving "00001234ABCD", and
                            ' characters 4..11 give "1234ABCD.gz3".
                            TmpStr = String.Format("{0,12:X}", RGZ(Res).Groups(Grp).Priz(0).MAC).Replace(" ", "0")
                            FilNam = TmpStr.Substring(4, 8) + ".gz3"
                            Data = 0
                            For Gz = 0 To RGZ(Res).Groups(Grp).Priz_Count - 1
                                ' Entries with a zero MAC are left out, as are entries whose
                                ' Param1 has bit value 2 set.
                                If RGZ(Res).Groups(Grp).Priz(Gz).MAC <> CULng(0) Then
                                    If (RGZ(Res).Groups(Grp).Priz(Gz).Param1 And 2) = 0 Then
                                        'Ajout de la Gz au fichier gz3
                                        Priz_Data(Data + 0) = RGZ(Res).Groups(Grp).Priz(Gz).MAC And 255
                                        ' The MAC goes out low byte first, and only its low 32
                                        ' bits are kept. Example: &H1234ABCD is written as CD AB
                                        ' 34 12, followed by RepeaterRF1_ind and RepeaterRF2_ind.
                                        Priz_Data(Data + 1) = (RGZ(Res).Groups(Grp).Priz(Gz).MAC >> 8) And 255
                                        Priz_Data(Data + 2) = (RGZ(Res).Groups(Grp).Priz(Gz).MAC >> 16) And 255
                                        Priz_Data(Data + 3) = (RGZ(Res).Groups(Grp).Priz(Gz).MAC >> 24) And 255
                                        Priz_Data(Data + 4) = RGZ(Res).Groups(Grp).Priz(Gz).RepeaterRF1_ind
                                        Priz_Data(Data + 5) = RGZ(Res).Groups(Grp).Priz(Gz).RepeaterRF2_ind
                                        Data += 6
                                    End If
                                End If
                            Next Gz
                            ' A group with no kept entries produces no file at all.
                            If Data > 0 Then
                                Try
                                    ' Path and file name are joined by plain concatenation, so
                                    ' Path must already end with a directory separator. Append
                                    ' creates the file when it is missing. Two groups whose first
                                    ' MACs share the same low eight hex digits end up in the same
                                    ' file.
                                    Using fs As FileStream = New FileStream(Path + FilNam, FileMode.Append)
                                        Dim bw As BinaryWriter = New BinaryWriter(fs)
                                        bw.Write(Priz_Data, 0, Data)
                                        bw.Close()
                                    End Using
                                    No_Gz3 = True
                                Catch ex As Exception
                                    ' A write failure is reported and the loop goes on with the
                                    ' remaining groups; No_Gz3 stays unchanged for that group.
                                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                                End Try
                            End If
                        End If
                    Next Grp
                End If
            Next Res
        End If
        If No_Gz3 Then
            MsgBox(LG_USB_Key_Ok(LG_Sel), MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Import runs in a fixed order: load from the key, recompute the per-entry consumption, check
    ''' alerts and dates, and only then redraw the text and tree icons, so the display reflects the
    ''' new data.
    ''' </summary>
    Private Sub RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RécupérerLesConsomationÀPartirDuneCléUSBToolStripMenuItem.Click, But_Import_Res_Usb_Collect.Click
        MsgBox(LG_ExplicationImpusb(LG_Sel), MsgBoxStyle.Information, LG_ImpDonnesReseauPrRecupConso(LG_Sel))
        Menu_Actions_Consos.Refresh()
        Form_Download_Conso.Load_Conso_USB_Key()
        Calcul_Conso_GZ()
        Control_Alerte_Conso()
        Control_Date_Consommations()
        AFF_Infos_RGZ_Conso()
        TV_Reseau_Conso_Set_Pictos()
    End Sub

    ''' <summary>
    ''' The test reads TabControl1.SelectedTab, which is the page being left, not e.TabPage. While
    ''' TP_Reseau is disabled, leaving any page other than TP_Accueil or TP_Aide is cancelled.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As System.Object, _
                                        ByVal e As System.Windows.forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        If TabControl1.selectedTab.Name <> TP_Accueil.Name Then
            If TabControl1.selectedTab.Name <> TP_Aide.Name Then
                If Not TP_Reseau.Enabled Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs after every page change, including the ones caused by the picture-tab clicks below. It
    ''' first saves a pending calendar edit, then hides context panels, then sets the strip images
    ''' for the new page and runs that page's refresh.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If Calendar_Modified Then
            ' Both selection indexes must be valid before Calendar_Groups is indexed; -1 means
            ' nothing is selected.
            If (Cal_sel <> -1) AndAlso (GroupCal_sel <> -1) Then
                Save_Calendrier(Calendar_Groups(GroupCal_sel).Calendar_Infos(Cal_sel).Path)
            End If
        End If
        Panel_Click_Droit_Res_Level3.Visible = False
        Panel_OptionsActionsCalTreeView.Visible = False

        ' Each page branch sets its own picture to image 2 and every other picture to image 0.
        ' This wipes any hover image (1) left on the previous picture.
        If TabControl1.selectedTab.Name = TP_Accueil.Name Then
            Pic_Tab_Accueil.Image = PicTab1_Bitmap(2)
            Pic_Tab_Reseau.Image = PicTab2_Bitmap(0)
            Pic_Tab_Calendrier.Image = PicTab3_Bitmap(0)
            Pic_Tab_Conso.Image = PicTab4_Bitmap(0)
            Pic_Tab_Prefs.Image = PicTab7_Bitmap(0)
            Pic_Tab_Aide.Image = PicTab8_Bitmap(0)
            Pic_Newsmonitoring.BackColor = Color.FromArgb(CType(169, Byte), CType(212, Byte), CType(45, Byte))
        End If
        If TabControl1.selectedTab.Name = TP_Reseau.Name Then
            'Si TP_Reseau est sélectionné

            Pic_Tab_Accueil.Image = PicTab1_Bitmap(0)
            Pic_Tab_Reseau.Image = PicTab2_Bitmap(2)
            Pic_Tab_Calendrier.Image = PicTab3_Bitmap(0)
            Pic_Tab_Conso.Image = PicTab4_Bitmap(0)
            Pic_Tab_Prefs.Image = PicTab7_Bitmap(0)
            Pic_Tab_Aide.Image = PicTab8_Bitmap(0)

            ' The network tree is rebuilt before its icons are set, because TV_Reseau_Set_Pictos
            ' works on the nodes that exist at that moment.
            Form_Sel_Calendar.Creat_TreeView()
            TV_Reseau_Set_Pictos()
            Pic_Newsmonitoring.BackColor = Color.Transparent
        End If
        If TabControl1.selectedTab.Name = TP_Calendrier.Name Then
            'Si TP_Calendrier est sélectionné
            Pic_Tab_Accueil.Image = PicTab1_Bitmap(0)
            Pic_Tab_Reseau.Image = PicTab2_Bitmap(0)
            Pic_Tab_Calendrier.Image = PicTab3_Bitmap(2)
            Pic_Tab_Conso.Image = PicTab4_Bitmap(0)
            Pic_Tab_Prefs.Image = PicTab7_Bitmap(0)
            Pic_Tab_Aide.Image = PicTab8_Bitmap(0)
            ' The calendar details and week are drawn only when both a group and a calendar are
            ' selected.
            If GroupCal_sel >= 0 AndAlso Cal_sel >= 0 Then
                Aff_Calendar_info()
                Aff_Week()
            End If
            Pic_Newsmonitoring.BackColor = Color.Transparent

            AdaptAffichageCalendriers()
            ' Timer_Cal_DDay runs only while the calendar page is shown; selecting any other page
            ' stops it through the Else branch.
            Timer_Cal_DDay.Start()
        Else
            Timer_Cal_DDay.Stop()
        End If

        If TabControl1.selectedTab.Name = TP_Conso.Name Then
            'Si TP_Conso est sélectionné
            Pic_Tab_Accueil.Image = PicTab1_Bitmap(0)
            Pic_Tab_Reseau.Image = PicTab2_Bitmap(0)
            Pic_Tab_Calendrier.Image = PicTab3_Bitmap(0)
            Pic_Tab_Conso.Image = PicTab4_Bitmap(2)
            Pic_Tab_Prefs.Image = PicTab7_Bitmap(0)
            Pic_Tab_Aide.Image = PicTab8_Bitmap(0)

            Init_Scr_Consos()
            Control_Alerte_Conso()
            Control_Date_Consommations()
            TV_Categories.CollapseAll()
            ' The tree has three levels. A checked third-level node expands its parent and
            ' grandparent, and a checked second-level node expands its parent, so every checked
            ' item is visible after CollapseAll.
            For Each Node_Answer_res As TreeNode In TV_Categories.Nodes
                For Each Node_Answer_grp As TreeNode In Node_Answer_res.Nodes
                    For Each Node_SelectedGzs As TreeNode In Node_Answer_grp.Nodes
                        If Node_SelectedGzs.Checked Then
                            Node_SelectedGzs.Parent.Expand()
                            Node_SelectedGzs.Parent.Parent.Expand()
                        End If
                    Next
                    If Node_Answer_grp.Checked Then
                        Node_Answer_grp.Parent.Expand()
                    End If
                Next
            Next
            Pic_Newsmonitoring.BackColor = Color.Transparent
        End If
        If TabControl1.selectedTab.Name = TP_Prefs.Name Then
            'Si TP_Prefs est sélectionné
            Pic_Tab_Accueil.Image = PicTab1_Bitmap(0)
            Pic_Tab_Reseau.Image = PicTab2_Bitmap(0)
            Pic_Tab_Calendrier.Image = PicTab3_Bitmap(0)
            Pic_Tab_Conso.Image = PicTab4_Bitmap(0)
            Pic_Tab_Prefs.Image = PicTab7_Bitmap(2)
            Pic_Tab_Aide.Image = PicTab8_Bitmap(0)
            Create_List_themes()

            Pic_Newsmonitoring.BackColor = Color.Transparent
        End If
        If TabControl1.selectedTab.Name = TP_Aide.Name Then
            'Si TP_Aide est sélectionné
            Pic_Tab_Accueil.Image = PicTab1_Bitmap(0)
            Pic_Tab_Reseau.Image = PicTab2_Bitmap(0)
            Pic_Tab_Calendrier.Image = PicTab3_Bitmap(0)
            Pic_Tab_Conso.Image = PicTab4_Bitmap(0)
            Pic_Tab_Prefs.Image = PicTab7_Bitmap(0)
            Pic_Tab_Aide.Image = PicTab8_Bitmap(2)

            Pic_Newsmonitoring.BackColor = Color.Transparent
        End If
        If TabControl1.selectedTab.Name = TP_Chgt_Utilisateur.Name Then
            'Si TP_Chgt_Utilisateur est sélectionné

            Pic_Tab_Accueil.Image = PicTab1_Bitmap(0)
            Pic_Tab_Reseau.Image = PicTab2_Bitmap(0)
            Pic_Tab_Calendrier.Image = PicTab3_Bitmap(0)
            Pic_Tab_Conso.Image = PicTab4_Bitmap(0)
            Pic_Tab_Prefs.Image = PicTab7_Bitmap(0)
            Pic_Tab_Aide.Image = PicTab8_Bitmap(0)

            Pic_Newsmonitoring.BackColor = Color.Transparent
        End If
        ' Runs on every page change, whichever page was chosen.
        Control_Expiration_Date()
        ' Firmware_Update_Message acts as a latch. It is set before the box is shown, so the
        ' warning for status 2 appears only once however many page changes follow.
        If (Firmware_Update_Status = 2) AndAlso (Firmware_Update_Message = False) Then
            Firmware_Update_Message = True
            MsgBox(LG_Pairing_Req_Update2(LG_Sel), MsgBoxStyle.Exclamation)

        End If
    End Sub

    ''' <summary>
    ''' Also bound to Pic_Newsmonitoring. CheckIfNewInstall and PopUpNewsMonitoring run even when
    ''' the home page is already selected.
    ''' </summary>
    Private Sub Pic_Tab1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Pic_Tab_Accueil.MouseClick, Pic_Newsmonitoring.MouseClick
        If TabControl1.SelectedTab.Name <> TP_Accueil.Name Then
            ' SelectedIndex values are fixed positions (0 home, 1 network, 2 calendar, 3
            ' consumption, 4 preferences, 5 help, 6 user change), while the checks compare page
            ' names. Reordering the TabControl pages breaks this mapping.
            TabControl1.SelectedIndex = 0
        End If
        CheckIfNewInstall()
        PopUpNewsMonitoring()

    End Sub

    ''' <summary>
    ''' The hover image is applied only to an unselected tab, so the selected image 2 is never
    ''' replaced while hovering.
    ''' </summary>
    Private Sub Pic_Tab1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Accueil.MouseEnter, Pic_Newsmonitoring.MouseEnter
        If TabControl1.SelectedTab.Name <> TP_Accueil.Name Then
            Pic_Tab_Accueil.Image = PicTab1_Bitmap(1)
            Pic_Newsmonitoring.BackColor = Color.FromArgb(CType(27, Byte), CType(35, Byte), CType(42, Byte))
        End If
    End Sub

    Private Sub Pic_Tab1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Accueil.MouseLeave, Pic_Newsmonitoring.MouseLeave
        If TabControl1.SelectedTab.Name <> TP_Accueil.Name Then
            Pic_Tab_Accueil.Image = PicTab1_Bitmap(0)
            Pic_Newsmonitoring.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex raises SelectedIndexChanged synchronously, so the network tree is
    ''' already rebuilt when TopNode is scrolled to the selected node.
    ''' </summary>
    Private Sub Pic_Tab2_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Pic_Tab_Reseau.MouseClick
        If TabControl1.SelectedTab.Name <> TP_Reseau.Name Then
            TabControl1.SelectedIndex = 1
            TP_Reseau.Refresh()
            TV_Reseau.Refresh()

            TV_Reseau.Select()
            TV_Reseau.TopNode = TV_Reseau.SelectedNode
        End If
        CheckIfNewInstall()
    End Sub

    Private Sub Pic_Tab2_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Reseau.MouseEnter, Pic_Status_GZ_Config.MouseEnter
        If TabControl1.SelectedTab.Name <> TP_Reseau.Name Then
            Pic_Tab_Reseau.Image = PicTab2_Bitmap(1)
        End If
    End Sub

    Private Sub Pic_Tab2_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Reseau.MouseLeave, Pic_Status_GZ_Config.MouseLeave
        If TabControl1.SelectedTab.Name <> TP_Reseau.Name Then
            Pic_Tab_Reseau.Image = PicTab2_Bitmap(0)
        End If
    End Sub

    ''' <summary>
    ''' Panel_HowToCalendarEdit's visibility follows AfficherInfoClicCal, and it is set only when
    ''' arriving from another page.
    ''' </summary>
    Private Sub Pic_Tab3_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Pic_Tab_Calendrier.MouseClick, L_ATNCAL.MouseClick
        If TabControl1.SelectedTab.Name <> TP_Calendrier.Name Then
            If AfficherInfoClicCal Then
                Panel_HowToCalendarEdit.Visible = True
            Else
                Panel_HowToCalendarEdit.Visible = False
            End If
            TabControl1.SelectedIndex = 2
            TV_Calendriers.Select()
            TV_Calendriers.TopNode = TV_Calendriers.SelectedNode
        End If
        ' The info panel is enabled only when the selected calendar node has a parent, meaning it
        ' is not a top-level node; with an empty tree it stays disabled.
        If TV_Calendriers.Nodes.Count = 0 Then
            Panel_Info_Cal.Enabled = False
        ElseIf TV_Calendriers.SelectedNode.Parent Is Nothing Then
            Panel_Info_Cal.Enabled = False
        Else
            Panel_Info_Cal.Enabled = True
        End If
        CheckIfNewInstall()
    End Sub

    Private Sub Pic_Tab3_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Calendrier.MouseEnter, Pic_Status_GZ_Calendar.MouseEnter
        If TabControl1.SelectedTab.Name <> TP_Calendrier.Name Then
            Pic_Tab_Calendrier.Image = PicTab3_Bitmap(1)
        End If
    End Sub

    Private Sub Pic_Tab3_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Calendrier.MouseLeave, Pic_Status_GZ_Calendar.MouseLeave
        If TabControl1.SelectedTab.Name <> TP_Calendrier.Name Then
            Pic_Tab_Calendrier.Image = PicTab3_Bitmap(0)
        End If
    End Sub

    Private Sub Pic_Tab4_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Pic_Tab_Conso.MouseClick, L_ComparateurAcc.MouseClick, Pic_Balance.MouseClick
        If TabControl1.SelectedTab.Name <> TP_Conso.Name Then
            TabControl1.SelectedIndex = 3
            TV_GZ_Conso.Select()
            TV_GZ_Conso.TopNode = TV_GZ_Conso.SelectedNode
        End If
        CheckIfNewInstall()
    End Sub

    Private Sub Pic_Tab4_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Conso.MouseEnter, Pic_Status_GZ_Conso.MouseEnter
        If TabControl1.SelectedTab.Name <> TP_Conso.Name Then
            Pic_Tab_Conso.Image = PicTab4_Bitmap(1)
        End If
    End Sub

    Private Sub Pic_Tab4_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Conso.MouseLeave, Pic_Status_GZ_Conso.MouseLeave
        If TabControl1.SelectedTab.Name <> TP_Conso.Name Then
            Pic_Tab_Conso.Image = PicTab4_Bitmap(0)
        End If
    End Sub

    ''' <summary>
    ''' The preferences module view is refreshed by calling ParamAll_modulesSelectionChanged
    ''' directly, passing this click's sender and arguments.
    ''' </summary>
    Private Sub Pic_Tab7_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Pic_Tab_Prefs.MouseClick
        If TabControl1.SelectedTab.Name <> TP_Prefs.Name Then
            TabControl1.SelectedIndex = 4
            ParamAll_modulesSelectionChanged(sender, e)
        End If
        CheckIfNewInstall()
    End Sub

    Private Sub Pic_Tab7_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Prefs.MouseEnter
        If TabControl1.SelectedTab.Name <> TP_Prefs.Name Then
            Pic_Tab_Prefs.Image = PicTab7_Bitmap(1)
        End If
    End Sub

    Private Sub Pic_Tab7_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Prefs.MouseLeave
        If TabControl1.SelectedTab.Name <> TP_Prefs.Name Then
            Pic_Tab_Prefs.Image = PicTab7_Bitmap(0)
        End If
    End Sub

    Private Sub Pic_Tab8_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Pic_Tab_Aide.MouseClick
        If TabControl1.SelectedTab.Name <> TP_Aide.Name Then
            TabControl1.SelectedIndex = 5
        End If
        CheckIfNewInstall()
    End Sub

    Private Sub Pic_Tab8_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Aide.MouseEnter
        If TabControl1.SelectedTab.Name <> TP_Aide.Name Then
            Pic_Tab_Aide.Image = PicTab8_Bitmap(1)
        End If
    End Sub

    Private Sub Pic_Tab8_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Pic_Tab_Aide.MouseLeave
        If TabControl1.SelectedTab.Name <> TP_Aide.Name Then
            Pic_Tab_Aide.Image = PicTab8_Bitmap(0)
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the user-change page, which has no picture tab of its own.
    ''' </summary>
    Private Sub Pic_Tab9_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles L_Title_Name.Click
        If TabControl1.SelectedTab.Name <> TP_Chgt_Utilisateur.Name Then
            TabControl1.SelectedIndex = 6
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the title name, date and time from User_Loged and the language-specific formats.
    ''' Spaces from width padding become zeros, and underscores become spaces. Example: if the
    ''' format pads day 5 to width 2, " 5" becomes "05".
    ''' </summary>
    Public Sub Aff_Nom_et_Date()

        L_Title_Name.Text = User_Loged

        L_Title_Date2.Text = String.Format(Lg_Format_Date(LG_Sel), Date.Now.Day, Date.Now.Month, Date.Now.Year).Replace(" ", "0").Replace("_", " ")

        L_Title_Hour2.Text = String.Format(Lg_Format_Time(LG_Sel), Date.Now.Hour, Date.Now.Minute).Replace(" ", "0").Replace("_", " ")

        Panel_Title.Visible = True
    End Sub

    ''' <summary>
    ''' The timer only notices minute changes. The title is redrawn just when the minute differs
    ''' from Minute_Hold, and nothing happens while Panel_Title is hidden.
    ''' </summary>
    Private Sub Timer_1mn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_1mn.Tick
        Dim Maintenant As Date = Date.Now

        If (Panel_Title.Visible = True) AndAlso (Minute_Hold <> Maintenant.Minute) Then
            Minute_Hold = Maintenant.Minute
            Aff_Nom_et_Date()
            ' Only the day of the month is compared. Example: a change from day 5 to day 6
            ' triggers Refresh_Conso once, then Day_Hold holds 6.
            If (Maintenant.Day <> Day_Hold) Then
                Day_Hold = Maintenant.Day
                Refresh_Conso()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same recompute, alert and date sequence as the consumption-page branch of
    ''' SelectedIndexChanged, but leaves the category tree untouched.
    ''' </summary>
    Public Sub Refresh_Conso()
        Init_Scr_Consos()
        Control_Alerte_Conso()
        Control_Date_Consommations()
    End Sub

    ''' <summary>
    ''' Walks every group entry and clears its upload-request flags, Default_Status and every
    ''' Calendar_Update element, then redraws the network icons from the cleared state.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Res As Integer, Grp As Integer, Gz As Integer
        If RGZ_Count > 0 Then
            For Res = 0 To RGZ_Count - 1
                If RGZ(Res).Groups_Count > 0 Then
                    For Grp = 0 To RGZ(Res).Groups_Count - 1
                        If RGZ(Res).Groups(Grp).Priz_Count > 0 Then
                            For Gz = 0 To RGZ(Res).Groups(Grp).Priz_Count - 1
                                RGZ(Res).Groups(Grp).Priz(Gz).Require_Upload_Cfg = False
                                RGZ(Res).Groups(Grp).Priz(Gz).Require_Upload_Calendar = False
                                RGZ(Res).Groups(Grp).Priz(0).Require_Upload_InfoGZ = False
                                RGZ(Res).Groups(Grp).Priz(Gz).Default_Status = 0
                                For k = 0 To RGZ(Res).Groups(Grp).Priz(Gz).Calendar_Update.Length - 1
                                    RGZ(Res).Groups(Grp).Priz(Gz).Calendar_Update(k) = False
                                Next
                            Next Gz
                        End If
                    Next Grp
                End If
            Next Res
            TV_Reseau_Set_Pictos()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as clicking the network picture tab.
    ''' </summary>
    Private Sub Pic_Status_GZ_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Status_GZ_Config.Click
        If TabControl1.SelectedTab.Name <> TP_Reseau.Name Then
            TabControl1.SelectedIndex = 1
            TP_Reseau.Refresh()
            TV_Reseau.Refresh()

            TV_Reseau.Select()
            TV_Reseau.TopNode = TV_Reseau.SelectedNode
        End If

        CheckIfNewInstall()
    End Sub
    ''' <summary>
    ''' Like the calendar picture-tab click, except it does not focus TV_Calendriers or scroll it.
    ''' </summary>
    Private Sub Pic_Status_GZ_Calendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Status_GZ_Calendar.Click
        If TabControl1.SelectedTab.Name <> TP_Calendrier.Name Then
            If AfficherInfoClicCal Then
                Panel_HowToCalendarEdit.Visible = True
            Else
                Panel_HowToCalendarEdit.Visible = False
            End If
            TabControl1.SelectedIndex = 2
        End If
        If TV_Calendriers.Nodes.Count = 0 Then
            Panel_Info_Cal.Enabled = False
        ElseIf TV_Calendriers.SelectedNode.Parent Is Nothing Then
            Panel_Info_Cal.Enabled = False
        Else
            Panel_Info_Cal.Enabled = True
        End If
        CheckIfNewInstall()
    End Sub
    Private Sub Pic_Status_GZ_Conso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Status_GZ_Conso.Click
        If TabControl1.SelectedTab.Name <> TP_Conso.Name Then
            TabControl1.SelectedIndex = 3
        End If

        CheckIfNewInstall()
    End Sub

    ''' <summary>
    ''' Works only while the network tab picture is visible. The three Form_Send2GZ settings are
    ''' written before the modal Form_Mask dialog opens, and Aff_Priz_Infos runs after it closes, so
    ''' the display shows any changes the dialog made.
    ''' </summary>
    Private Sub Pic_Status_GZ_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Status_GZ_Update.Click, L_ATNSYNC.Click
        If Pic_Tab_Reseau.Visible Then
            If TabControl1.SelectedTab.Name <> TP_Reseau.Name Then
                TabControl1.SelectedIndex = 1
            End If
            Form_Send2GZ.Sync_Res = -1
            Form_Send2GZ.Sync_Group = -1
            Form_Send2GZ.Com_Type = ("LAN")
            Form_Mask.Set_WinMask(Me, Form_Send2GZ)
            Form_Mask.ShowDialog()
            Aff_Priz_Infos()
        End If
        CheckIfNewInstall()
    End Sub

    Private Sub Pic_But_Chg_Password_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Pic_But_Chg_Password.MouseClick
        Edit_User()
    End Sub

    Private Sub L_But_Add_User_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_But_Add_User.Click
        add_user()
    End Sub

    ''' <summary>
    ''' Requires valid credentials from T_Login and T_PassWord. When a user is selected, that user
    ''' must have Privilege 1; with User_Selected below 0 the add goes ahead. Save_Users runs after
    ''' the dialog closes, whatever the dialog did.
    ''' </summary>
    Sub add_user()
        If Control_User(T_Login.Text, T_PassWord.Text) Then
            If (User_Selected >= 0) Then
                If Users(User_Selected).Privilege <> 1 Then
                    Exit Sub
                End If
            End If
            Aff_Nom_et_Date()
            Form_Add_User.Mode = "ADDUSER"
            Form_Mask.Set_WinMask(Me, Form_Add_User)
            Form_Mask.ShowDialog()
            Save_Users()
        End If
    End Sub

    Private Sub Pic_But_Add_User_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Pic_But_Add_User.MouseClick
        add_user()
    End Sub

    Private Sub L_But_Chg_PassWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_But_Chg_PassWord.Click
        Edit_User()
    End Sub

    ''' <summary>
    ''' Only a selected user with Privilege 1 can open the edit dialog. Afterwards the session is
    ''' logged out if the selection is gone (below 0), or if a user at an index above 0 no longer
    ''' has Privilege 1; the user at index 0 is not checked.
    ''' </summary>
    Sub Edit_User()
        If Control_User(T_Login.Text, T_PassWord.Text) Then
            Aff_Nom_et_Date()
            If (User_Selected >= 0) Then
                If Users(User_Selected).Privilege = 1 Then
                    Form_Add_User.Mode = "EDITUSER"
                    Form_Mask.Set_WinMask(Me, Form_Add_User)
                    Form_Mask.ShowDialog()
                    Save_Users()

                    If User_Selected < 0 Then
                        UnlogUser(True)
                    ElseIf (User_Selected > 0) AndAlso (Users(User_Selected).Privilege <> 1) Then
                        UnlogUser(True)
                    End If

                End If
            End If
        End If
    End Sub
End Class
