' Event handlers on the main form that copy edits from its controls into the selected GZ entry,
' RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel), and also rename a network, delete a location
' and assign calendars at GZ, location, group or network scope. Most handlers first check that
' every selection index is at least 0 and that Reseau_Event_EN is set, so filling controls from
' code does not write values back. After a change they set Require_Upload flags: Cfg and Calendar
' on the edited GZ, and InfoGZ on Priz(0) of its group. They then call TV_Reseau_Set_Pictos to
' refresh the tree icons. Set_GZ_Calendar is shared by both calendar handlers and applies a
' Form_Sel_Calendar result to one GZ.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Check_Alerte_kWh_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Alerte_kWh.CheckedChanged
        ' A negative index means that level of the tree has no selection, and Reseau_Event_EN is
        ' False while controls are being filled from code, so either case leaves the data
        ' untouched.
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        If Reseau_Event_EN = False Then Exit Sub
        ' The alert checkbox and the kWh threshold below only change local state; unlike the other
        ' handlers they set no upload flag and do not refresh the pictos.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Conso_Alerte_En = Check_Alerte_kWh.Checked
        AFF_GZ_Alerte_Conso()
    End Sub

    Private Sub Num_Alerte_KWh_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Num_Alerte_kWh.ValueChanged
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        If Reseau_Event_EN = False Then Exit Sub
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Conso_Alerte_kWh = Num_Alerte_kWh.Value
    End Sub
    Private Sub T_GZ_Name_TextChanged(sender As System.Object, e As System.EventArgs) Handles T_GZ_Name.TextChanged
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        If Reseau_Event_EN = False Then Exit Sub
        ' TextChanged fires on every keystroke, so the name, the GZ list, the conso tree rebuild
        ' request and the upload flags are all updated once per character typed.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Name = T_GZ_Name.Text
        Refresh_GZ_list_GZ_On_Group()
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Modified = True
        Req_Rebuild_TV_conso = True
        ' The InfoGZ flag is always set on Priz(0) of the group, not on the edited GZ.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub
    Private Sub MT_GZ_MAC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MT_GZ_MAC.KeyPress
        ' The typed key is upper-cased, and only 0-9 and A-F get through; every other key is
        ' replaced by a null char and marked Handled, so the mask receives nothing for it.
        e.KeyChar = UCase(e.KeyChar)
        Select Case e.KeyChar
            Case "A" To "F"
            Case "0" To "9"
            Case Else
                e.KeyChar = vbNullChar
                e.Handled = True
        End Select
    End Sub

    Private Sub MT_GZ_MAC_TextChanged(sender As System.Object, e As System.EventArgs) Handles MT_GZ_MAC.TextChanged
        Dim s As String
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        If Reseau_Event_EN = False Then Exit Sub
        ' Separators are stripped before parsing; for example "00:1A:2B" becomes "001A2B", which
        ' parses as hex 0x1A2B = 6699.
        s = MT_GZ_MAC.Text.Replace(":", "").Replace(" ", "")
        ' An empty field is turned into "0" because Parse throws on an empty string, so a cleared
        ' mask stores MAC 0.
        If s = "" Then s = "0"
        ' HexNumber accepts only hex digits with no 0x prefix, and more than 16 significant digits
        ' would not fit in UInt64 and would throw OverflowException.
        Dim value = UInt64.Parse(s, System.Globalization.NumberStyles.HexNumber)
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).MAC = value
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Modified = True
        ' A MAC change asks for both the configuration and the calendar of this GZ to be uploaded
        ' again.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Calendar = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub

    Private Sub SuprLoc_Click(sender As System.Object, e As System.EventArgs) Handles But_Sup_Localisation.Click
        ' LocGZ_Sel is 1-based here: entry L = LocGZ_Sel - 1 of Location is removed, and on each
        ' GZ a Location_Index of 0 means no location.
        If LocGZ_Sel >= 1 Then
            Dim L, Z As Integer

            ' supprimer la localisation dans la liste
            L = LocGZ_Sel - 1
            ' The count is decremented before the shift so that the loop stops at the new last
            ' entry. Example: with 3 locations and LocGZ_Sel = 2, L = 1, the count becomes 2, and
            ' the single pass copies Location(2).Name into Location(1).
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location -= 1
            For L = L To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location - 1
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(L).Name = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(L + 1).Name
            Next
            ' le def page 2
            ' supprime les GZ affectés à la localisation supprimée
            For Z = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                ' GZs that pointed at the deleted location fall back to 0. GZs above it move down
                ' one, so index 3 becomes 2 in the example. The reset to 0 happens before the
                ' greater-than test, so no GZ is adjusted twice.
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Z).Location_Index = LocGZ_Sel Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Z).Location_Index = 0
                End If
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Z).Location_Index > LocGZ_Sel Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Z).Location_Index -= 1
                End If
            Next Z
            ' The whole network tree is rebuilt and expanded so that the removed location node
            ' disappears.
            Create_TV_Reseau()
            TV_Reseau.ExpandAll()
        End If
        ' Called whether or not a location was selected.
        CheckIfNewInstall()
    End Sub

    Private Sub But_location_List_Click(sender As System.Object, e As System.EventArgs) Handles But_location_List.Click
        Dim resultat As DialogResult
        ' The dialog is shown through Form_Mask, and the mask's ShowDialog result is what is
        ' tested.
        Form_Mask.Set_WinMask(Me, Form_Location)
        resultat = Form_Mask.ShowDialog
        If resultat = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' refresh la liste déroulante
        CB_Location_Event_EN = False
        Set_Combo_Locations()
        CB_Location_Event_EN = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        create_GZ_list_GZ_On_Group()
        Select_GZ_list_GZ_On_Group()
        Req_Rebuild_TV_conso = True
    End Sub

    Private Sub CB_Location_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_Location.SelectedIndexChanged
        If CB_Location_Event_EN = False Then Exit Sub
        ' Location_Index is taken straight from the combo position, and elsewhere a value k > 0 is
        ' read as Location(k - 1), so combo item 0 must stand for no location and the rest must
        ' keep the list's order.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Location_Index = CB_Location.SelectedIndex
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        ' recree la liste de gz, affiche et sélectionne la GZ courante
        create_GZ_list_GZ_On_Group()
        Select_GZ_list_GZ_On_Group()
        Req_Rebuild_TV_conso = True
    End Sub
    Private Sub But_Sel_Calendar_Click(sender As System.Object, e As System.EventArgs) Handles But_Acces_Liste_Cal.Click
        Dim resultat As DialogResult
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        Form_Mask.Set_WinMask(Me, Form_Sel_Calendar)
        resultat = Form_Mask.ShowDialog()
        If resultat = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' Set_GZ_Calendar assigns the chosen calendar on OK; any other non-Cancel result clears
        ' it.
        Set_GZ_Calendar(ResGZ_sel, GroupGZ_sel, GZ_sel, resultat)
        Aff_Priz_Infos()
    End Sub

    Private Sub Actions_GZ_Renommer_Click(sender As System.Object, e As System.EventArgs) Handles Actions_GZ_Renommer.Click, But_Renommer.Click
        Dim R As Integer
        Dim Group As Integer
        TabControl_GZ_infos_modules.SelectedIndex = 0 ' on affiche la page 2 qui permet de modifier les noms de GZ
        ' The most specific selection wins: a GZ, then a location, then a group, then a network.
        If GZ_sel >= 0 Then
            T_GZ_Name.Focus()
            T_GZ_Name.SelectAll()
        ElseIf LocGZ_Sel >= 0 Then

        ElseIf GroupGZ_sel >= 0 Then
            ' A height of 44 is the collapsed group panel. Expanding it to 120 grows it by 76, and
            ' the GZ panel shrinks by the same 76 so that the total height stays the same.
            If Panel_GZ_Group_Properties.Height = 44 Then
                ' on agrandie le panel "Propriétés du groupe)
                Panel_GZ_Group_Properties.Height = 120
                But_Group_Params_Plus.Image = My.Resources.p_fleche_accordeon_b_g
                Panel_GZ_Properties.Height -= 76
            End If
            ' centre le panel de propriétés de la GZ à la suite du panel Groupe
            Panel_GZ_Properties.Top = Panel_GZ_Group_Properties.Top + Panel_GZ_Group_Properties.Height + 3
            ' focus sur le nom du groupe - Dommage que cà ne sélectionne pas tout le texte
            T_GroupName.Focus()
            T_GroupName.SelectAll()
        ElseIf ResGZ_sel >= 0 Then
' The rename dialog is filled and shown again from here when the user retries after a duplicate
' name.
Try_Again:
            Form_NewGZ.L_Title_New.Text = Intercaler_Espaces(LG_Title_RenameRes(LG_Sel))
            Form_NewGZ.Label1_New.Text = LG_RenameRes(LG_Sel)
            Form_NewGZ.But_Add_New.Text = LG_Ok(LG_Sel)
            Form_NewGZ.But_Quit_New.Text = LG_Cancel(LG_Sel)
            Form_NewGZ.L_inputname_New.Text = RGZ(ResGZ_sel).Name ' le nom à renommer
            Form_NewGZ.L_inputname_New.SelectAll()
            Form_NewGZ.L_inputname_New.MaxLength = 30
            ' affiche la boite de dialogue du renommage
            Form_Mask.Set_WinMask(Me, Form_NewGZ)
            If Form_Mask.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' valide le nom
                If Form_NewGZ.L_inputname_New.Text = "" Then
                    ' si le champs est vide : on fait rien
                Else
                    ' la zone de texte ne doit pas contenir un nom existant
                    Reseau_Event_EN = False
                    ' The network configuration is saved before the .cfg file is moved.
                    Save_Config_Reseaux()
                    If RGZ_Count > 0 Then
                        For R = 0 To RGZ_Count - 1
                            ' Names are compared case-insensitively. A match with the network
                            ' being renamed is allowed, so a change of case alone is not treated
                            ' as a duplicate.
                            If Form_NewGZ.L_inputname_New.Text.ToUpper = RGZ(R).Name.ToUpper Then
                                ' doublon de nom
                                If R <> ResGZ_sel Then
                                    ' Events are turned back on here because both Exit Sub and
                                    ' GoTo Try_Again skip the re-enable at the end.
                                    Reseau_Event_EN = True
                                    ' OkCancel (1) Or YesNo (4) gives 5, the Retry/Cancel button
                                    ' set, so Cancel ends the rename and Retry reopens the dialog.
                                    If MsgBox(LG_Reseau_Doublon(LG_Sel), MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Cancel Then
                                        Exit Sub
                                    Else
                                        GoTo Try_Again
                                    End If
                                End If
                            End If
                        Next R
                    End If
                    ' modifie le nom du réseau : on modifie le nom du fichier config du réseau
                    Dim fichier1 = Folder_Files & "\MySelviVik\Network\" & RGZ(ResGZ_sel).Name & ".cfg"
                    Dim fichier2 = Folder_Files & "\MySelviVik\Network\" & Form_NewGZ.L_inputname_New.Text & ".cfg"
                    Try
                        ' The file is moved first, so the network name and display change only if
                        ' the move succeeds. File.Move throws if the target exists or the source
                        ' is missing, and the Catch then leaves everything as it was and shows
                        ' the error.
                        File.Move(fichier1, fichier2)
                        RGZ(ResGZ_sel).Name = Form_NewGZ.L_inputname_New.Text ' renomme le réseau
                        ' Top-level tree node ResGZ_sel is updated as the node for this network,
                        ' together with the title and the name field.
                        TV_Reseau.Nodes(ResGZ_sel).Text = RGZ(ResGZ_sel).Name
                        L_Title_Reseau.Text = RGZ(ResGZ_sel).Name
                        T_Res_Name.Text = RGZ(ResGZ_sel).Name
                        Refresh_GZ_list_GZ_On_Group()
                        Req_Rebuild_TV_conso = True
                        ' programme l'envoi d'infos GZ dans toutes les GZ du réseau
                        If RGZ(ResGZ_sel).Groups_Count > 0 Then
                            ' Every group of the renamed network gets its InfoGZ upload requested
                            ' on Priz(0).
                            For Group = 0 To RGZ(ResGZ_sel).Groups_Count - 1
                                RGZ(ResGZ_sel).Groups(Group).Priz(0).Require_Upload_InfoGZ = True
                            Next
                        End If
                        TV_Reseau_Set_Pictos()

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, LG_Attention(LG_Sel))
                    End Try
                    ' Reached after both a successful move and a caught failure, so events are
                    ' restored either way.
                    Reseau_Event_EN = True
                End If
            Else
                ' rien faire
            End If
        End If
    End Sub

    Private Sub AssocierUnCalendrierToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AssocierUnCalendrierToolStripMenuItem.Click, But_AssocierCalTVRes.Click
        Dim G, Z As Integer
        Dim resultat As DialogResult
        ' Associer un calendrier à
        ' PRIZ
        If GZ_sel >= 0 Then
            Form_Mask.Set_WinMask(Me, Form_Sel_Calendar)
            resultat = Form_Mask.ShowDialog()
            If resultat = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
            Set_GZ_Calendar(ResGZ_sel, GroupGZ_sel, GZ_sel, resultat)
            Aff_Priz_Infos()
            ' LOCATION
        ElseIf LocGZ_Sel >= 0 Then
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 0 Then
                Form_Mask.Set_WinMask(Me, Form_Sel_Calendar)
                resultat = Form_Mask.ShowDialog()
                If resultat = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                ' No from the calendar dialog means removing the calendar, so the user must
                ' confirm first; Yes goes on and clears the calendar on every GZ in scope.
                If resultat = System.Windows.Forms.DialogResult.No Then
                    If MsgBox(LG_Req_No_Calendar(LG_Sel), MsgBoxStyle.YesNo + MsgBoxStyle.Critical, LG_Attention(LG_Sel)) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                For Z = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                    ' Si la GZ est affectée à la localisation
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Z).Location_Index > 0 AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(Z).Location_Index - 1).Name = TV_Reseau.SelectedNode.Text Then
                        Set_GZ_Calendar(ResGZ_sel, GroupGZ_sel, Z, resultat)
                    End If
                Next
            End If
            ' GROUP
        ElseIf GroupGZ_sel >= 0 Then
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 0 Then
                Form_Mask.Set_WinMask(Me, Form_Sel_Calendar)
                resultat = Form_Mask.ShowDialog()
                If resultat = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                If resultat = System.Windows.Forms.DialogResult.No Then
                    If MsgBox(LG_Req_No_Calendar(LG_Sel), MsgBoxStyle.YesNo + MsgBoxStyle.Critical, LG_Attention(LG_Sel)) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                For Z = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                    Set_GZ_Calendar(ResGZ_sel, GroupGZ_sel, Z, resultat)
                Next
            End If
            ' RES
        ElseIf ResGZ_sel >= 0 Then
            If RGZ(ResGZ_sel).Groups_Count > 0 Then
                ' Groups are scanned for any GZ first, so the dialog is not shown for a network
                ' whose groups are all empty.
                Dim GZPresent As Boolean = False
                For G = 0 To RGZ(ResGZ_sel).Groups_Count - 1
                    If RGZ(ResGZ_sel).Groups(G).Priz_Count > 0 Then
                        GZPresent = True
                        Exit For
                    End If
                Next
                If GZPresent Then
                    ' Des GZ sont présentes dans le groupe
                    Form_Mask.Set_WinMask(Me, Form_Sel_Calendar)
                    resultat = Form_Mask.ShowDialog()
                    If resultat = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                    If resultat = System.Windows.Forms.DialogResult.No Then
                        If MsgBox(LG_Req_No_Calendar(LG_Sel), MsgBoxStyle.YesNo + MsgBoxStyle.Critical, LG_Attention(LG_Sel)) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                    For G = 0 To RGZ(ResGZ_sel).Groups_Count - 1
                        If RGZ(ResGZ_sel).Groups(G).Priz_Count > 0 Then
                            For Z = 0 To RGZ(ResGZ_sel).Groups(G).Priz_Count - 1
                                Set_GZ_Calendar(ResGZ_sel, G, Z, resultat)
                            Next Z
                        End If
                    Next G
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies a calendar dialog result to GZ Z of group G in network R. OK copies five values from
    ''' Form_Sel_Calendar and marks every Calendar_Update slot. Any other result clears the name,
    ''' params and start date, but Calendar_Group and Calendar_LastAction_Date keep their values.
    ''' Both paths request a configuration upload and an InfoGZ upload.
    ''' </summary>
    Sub Set_GZ_Calendar(R As Integer, G As Integer, Z As Integer, resultat As DialogResult)
        Dim k As Integer
        If resultat = Windows.Forms.DialogResult.OK Then
            ' Valide : On associe un calendrier à cette GZ
            RGZ(R).Groups(G).Priz(Z).Calendar_Name = Form_Sel_Calendar.Calendar_Name
            RGZ(R).Groups(G).Priz(Z).Calendar_Group = Form_Sel_Calendar.Calendar_GroupName
            RGZ(R).Groups(G).Priz(Z).Calendar_Params = Form_Sel_Calendar.Calendar_Params
            RGZ(R).Groups(G).Priz(Z).Calendar_Start_Date = Form_Sel_Calendar.Calendar_Date_Début
            RGZ(R).Groups(G).Priz(Z).Calendar_LastAction_Date = Form_Sel_Calendar.Calendar_Date_LastAction
            ' 0 To 158 is inclusive, so 159 Calendar_Update entries are set.
            For k = 0 To 158
                RGZ(R).Groups(G).Priz(Z).Calendar_Update(k) = True
            Next
            RGZ(R).Groups(G).Priz(Z).Require_Upload_Calendar = True ' prépare un upload du calendrier dans la GZ
        Else
            RGZ(R).Groups(G).Priz(Z).Calendar_Name = "#"
            RGZ(R).Groups(G).Priz(Z).Calendar_Params = 0
            RGZ(R).Groups(G).Priz(Z).Calendar_Start_Date = 0
            ' On clearing, every update slot is reset and no calendar upload is requested.
            For k = 0 To 158
                RGZ(R).Groups(G).Priz(Z).Calendar_Update(k) = False
            Next
            RGZ(R).Groups(G).Priz(Z).Require_Upload_Calendar = False ' supprime l'actualisation du calendrier dans la GZ
        End If
        RGZ(R).Groups(G).Priz(Z).Require_Upload_Cfg = True
        RGZ(R).Groups(G).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub

    Private Sub Num_GZ_Report_Off1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Num_GZ_Report_Off1.ValueChanged
        Dim TS As TimeSpan
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        If Reseau_Event_EN = False Then Exit Sub
        ' Report_Time1 counts 15-minute steps: the TimeSpan gets 15 × TicksPerMinute × value
        ' ticks. For example, 9 gives 135 minutes, shown as "2h15".
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time1 = Num_GZ_Report_Off1.Value
        ' affiche l'heure, minutes de report d'extinction (page 2)
        TS = New TimeSpan(15 * TimeSpan.TicksPerMinute * RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time1)
        ' {1,2} pads the minutes to two characters and the spaces become "0", so 0 minutes shows
        ' "00". TS.Hours drops whole days, so 96 steps (24 h) displays "0h00".
        L_GZ_Report_Off1.Text = String.Format("{0}h{1,2}", TS.Hours, TS.Minutes).Replace(" ", "0")
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub

    Private Sub CB_GZ_ReportOff1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_GZ_ReportOff1.SelectedIndexChanged
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        If Reseau_Event_EN = False Then Exit Sub

        ' Combo item 0 selects the default delay; any other index, including -1, clears the
        ' default flag.
        If CB_GZ_ReportOff1.SelectedIndex = 0 Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time1_Default = True
        Else
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time1_Default = False
        End If
        Aff_Report_Extinction1() ' affiche l'heure, minutes de report d'extinction (page 2)

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub

    Private Sub Num_GZ_Report_Off2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Num_GZ_Report_Off2.ValueChanged
        Dim TS As TimeSpan
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        If Reseau_Event_EN = False Then Exit Sub
        ' Same 15-minute step conversion and display as the first delay, applied to Report_Time2.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time2 = Num_GZ_Report_Off2.Value
        ' affiche l'heure, minutes de report d'extinction (page 2)
        TS = New TimeSpan(15 * TimeSpan.TicksPerMinute * RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time2)
        L_GZ_Report_Off2.Text = String.Format("{0}h{1,2}", TS.Hours, TS.Minutes).Replace(" ", "0")
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub

    Private Sub CB_GZ_ReportOff2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_GZ_ReportOff2.SelectedIndexChanged
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        If Reseau_Event_EN = False Then Exit Sub

        ' As for the first delay, item 0 means default and anything else means the custom value.
        If CB_GZ_ReportOff2.SelectedIndex = 0 Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time2_Default = True
        Else
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Report_Time2_Default = False
        End If
        Aff_Report_Extinction2() ' affiche l'heure, minutes de report d'extinction (page 2)

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub

End Class
