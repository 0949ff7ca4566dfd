' Runs the editing panel for the outlet picked by ResGZ_sel, GroupGZ_sel and GZ_sel in
' RGZ(...).Groups(...).Priz(...). It shows the outlet's timer mode, category chain, consumption
' alert, locations and up to two radio relays, and writes user edits back into that structure.
' Change handlers do nothing unless Reseau_Event_EN is True, and Aff_GZ_Mode and Aff_GZ_Categorie
' clear that flag while they fill controls, so their own updates are not saved as edits. Edits set
' Require_Upload_InfoGZ on the outlet and on Priz(0), then refresh the tree pictos. Four text
' boxes form a remote IP editor that moves between octets and saves the joined address on each
' change.
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Threading
Imports System.Drawing.Color
Imports System.Net.Mail

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub Aff_GZ_Mode()
        ' The flag is saved and cleared so control updates below cannot trigger handlers that
        ' write back; it is restored at the end.
        Dim Reseau_Event_EN_Sav As Boolean
        Reseau_Event_EN_Sav = Reseau_Event_EN
        Reseau_Event_EN = False
        'On vérifie si le mode est en timer et si son temps est écoulé
        Select Case RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).GZ_Mode
            ' In modes 1 and 2, Param_Mode holds the expiry as Date ticks. Once Date.Now.Ticks
            ' reaches it, the outlet falls back to mode 0 and Param_Mode is zeroed, so a stale
            ' timer is never shown.
            Case 1, 2 'mode on ou off avec timer
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param_Mode <= Date.Now.Ticks Then
                    'Si le timer est écoulé, on passe en mode calendrier
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).GZ_Mode = 0
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param_Mode = 0
                End If
        End Select

        ' Any mode other than 0, 1 or 2 leaves the label and buttons unchanged.
        Select Case RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).GZ_Mode
            Case 0
                L_GZ_Info_Mode.Text = LG_Mode_Cal(LG_Sel)
                But_Forcer_MA_Temp.Image = My.Resources.cal_picto
                But_ModeGrfk.Image = My.Resources.cal_picto
                But_ModeGrfk.BackColor = FromArgb(61, 69, 102)
            Case 1
                Dim TDate As Date = New Date(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param_Mode)

                ' Any spaces in the formatted date and time become zeros, so a field rendered as "
                ' 5" shows as "05". The expiry is rebuilt from the ticks stored in Param_Mode.
                L_GZ_Info_Mode.Text = LG_Mode_ON_Timer(LG_Sel) & " (" & String.Format(Lg_Format_Date(LG_Sel), TDate.Day, TDate.Month, TDate.Year).Replace(" ", "0") & "-" & String.Format(Lg_Format_Time(LG_Sel), TDate.Hour, TDate.Minute).Replace(" ", "0") & ")"

                But_Forcer_MA_Temp.Image = My.Resources.gz_on

                But_ModeGrfk.Image = My.Resources.gz_on
                But_ModeGrfk.BackColor = FromArgb(169, 212, 45)
            Case 2
                Dim TDate As Date = New Date(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Param_Mode)

                L_GZ_Info_Mode.Text = LG_Mode_OFF_Timer(LG_Sel) & " (" & String.Format(Lg_Format_Date(LG_Sel), TDate.Day, TDate.Month, TDate.Year).Replace(" ", "0") & "-" & String.Format(Lg_Format_Time(LG_Sel), TDate.Hour, TDate.Minute).Replace(" ", "0") & ")"

                But_Forcer_MA_Temp.Image = My.Resources.gz_off

                But_ModeGrfk.Image = My.Resources.gz_on
                But_ModeGrfk.BackColor = Red
        End Select
        Reseau_Event_EN = Reseau_Event_EN_Sav
    End Sub

    ''' <summary>
    ''' Categories form a three-level tree. Item i (from 1) of CB_GZ_Cat1 matches Categories(i - 1),
    ''' and item 0 is the "none" entry. Levels 2 and 3 are refilled and shown only when the level
    ''' above matches by name.
    ''' </summary>
    Sub Aff_GZ_Categorie()
        Dim Reseau_Event_EN_Sav As Boolean
        Reseau_Event_EN_Sav = Reseau_Event_EN
        CB_GZ_Cat2.Visible = False
        But_Add_Cat2.Visible = False
        Pic_Liaison_Cat1_2.Visible = False
        Panel_Select_Categorie2.Visible = False

        CB_GZ_Cat3.Visible = False
        But_Add_Cat3.Visible = False
        Pic_Liaison_Cat2_3.Visible = False
        Panel_Select_Categorie3.Visible = False

        ' An empty Category1, or a combo holding only the "none" item, goes straight to the reset
        ' path.
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category1 = "" Then GoTo No_Cat
        If CB_GZ_Cat1.Items.Count <= 1 Then GoTo No_Cat

        Reseau_Event_EN = False
        ' Category names are matched by string. The first Cat1 item equal to the stored Category1
        ' wins; if none is equal, the loop ends and the code falls to No_Cat.
        For i = 1 To (CB_GZ_Cat1.Items.Count - 1)
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category1 = CB_GZ_Cat1.Items.Item(i).ToString Then
                CB_GZ_Cat1.SelectedIndex = i
                CB_GZ_Cat2.Visible = True
                But_Add_Cat2.Visible = True
                Pic_Liaison_Cat1_2.Visible = True
                Panel_Select_Categorie2.Visible = True
                CB_GZ_Cat2.Items.Clear()
                CB_GZ_Cat2.Items.Add(Lg_Aucune(LG_Sel))

                CB_GZ_Cat3.Items.Clear()
                CB_GZ_Cat3.Items.Add(Lg_Aucune(LG_Sel))

                Dim Sel_Cat2 As Int32 = 0
                Dim Sel_Cat3 As Int32 = 0
                ' Level-2 items are added in Cat2 order, so combo index j + 1 matches Cat2(j).
                ' Level-3 items are loaded only for the matching level-2 entry. For example,
                ' Category2 equal to Cat2(1).Cat2_Name gives Sel_Cat2 = 2.
                If Categories(i - 1).Cat2_Count > 0 Then
                    For j = 0 To (Categories(i - 1).Cat2_Count - 1)
                        CB_GZ_Cat2.Items.Add(Categories(i - 1).Cat2(j).Cat2_Name)
                        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category2 = Categories(i - 1).Cat2(j).Cat2_Name Then
                            CB_GZ_Cat3.Visible = True
                            But_Add_Cat3.Visible = True
                            Pic_Liaison_Cat2_3.Visible = True
                            Panel_Select_Categorie3.Visible = True

                            Sel_Cat2 = j + 1
                            If Categories(i - 1).Cat2(j).Cat3_Count > 0 Then
                                For k = 0 To (Categories(i - 1).Cat2(j).Cat3_Count - 1)
                                    CB_GZ_Cat3.Items.Add(Categories(i - 1).Cat2(j).Cat3(k).Cat3_Name)
                                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category3 = Categories(i - 1).Cat2(j).Cat3(k).Cat3_Name Then
                                        Sel_Cat3 = k + 1
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
                ' An unmatched Category2 or Category3 leaves its index at 0 ("none"). An unmatched
                ' Category2 also keeps the third combo hidden and holding only "none".
                CB_GZ_Cat2.SelectedIndex = Sel_Cat2
                CB_GZ_Cat3.SelectedIndex = Sel_Cat3
                Reseau_Event_EN = Reseau_Event_EN_Sav
                Exit Sub
            End If
        Next

' Reached when no Cat1 item matches: all three stored categories are cleared so the data agrees
' with the combos now set to index 0.
No_Cat:
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category1 = ""
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category2 = ""
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Category3 = ""
        CB_GZ_Cat1.SelectedIndex = 0
        CB_GZ_Cat2.SelectedIndex = 0
        CB_GZ_Cat3.SelectedIndex = 0
        Reseau_Event_EN = Reseau_Event_EN_Sav
    End Sub

    ''' <summary>
    ''' Shows the consumption alert settings; the kWh box is editable only while the alert is
    ''' enabled.
    ''' </summary>
    Sub AFF_GZ_Alerte_Conso()
        Check_Alerte_kWh.Checked = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Conso_Alerte_En
        ' NumericUpDown.Value throws when the value is outside Minimum..Maximum. The exception is
        ' swallowed, and the box then keeps its previous value.
        Try
            Num_Alerte_kWh.Value = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Conso_Alerte_kWh
        Catch ex As Exception

        End Try


        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Conso_Alerte_En Then
            Num_Alerte_kWh.Enabled = True
        Else
            Num_Alerte_kWh.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Item 0 is "none" and item n is Location(n - 1), matching the Location_Index convention used
    ''' in the relay lists (0 = no location).
    ''' </summary>
    Sub Set_Combo_Locations()
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        CB_Location.Items.Clear()
        CB_Location.Items.Add(Lg_Aucune(LG_Sel))
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location <= 0 Then
            Exit Sub
        End If
        For i = 0 To (RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location - 1)
            CB_Location.Items.Add(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(i).Name)
        Next

    End Sub

    ''' <summary>
    ''' Lists candidate first relays for the selected outlet. Combo item 0 is "none", followed by
    ''' every outlet from index 1 up except the outlet itself, so outlet 0 and the selected outlet
    ''' are never offered.
    ''' </summary>
    Sub Aff_list_GZ_Relais1()

        CB_GZRelais1RF.Items.Clear()
        CB_GZRelais1RF.Items.Add(Lg_Aucun(LG_Sel))
        ' With GZ_sel 0 or less, the whole relay block is hidden and the documentation picture is
        ' shown instead.
        If GZ_sel <= 0 Then
            CB_GZRelais1RF.Visible = False
            L_GZRelaisRF.Visible = False
            L_GZRelais1RF.Visible = False
            But_SearchRelais.Visible = False
            Panel_BlocTitreRelaisRadio.Visible = False
            Panel_BlocRelaisRadio1.Visible = False
            Panel_BlocRelaisRadio2.Visible = False
            Panel_Tab_Relais.Visible = False
            Pic_Doc_App_Master_Pic.Visible = True
            Panel_Doc_App_Esc_Pnl.Visible = False
            Exit Sub
        End If
        Dim Sel_Gz As Int32 = 0
        CB_GZRelais1RF.Visible = True
        L_GZRelaisRF.Visible = True
        L_GZRelais1RF.Visible = True
        But_SearchRelais.Visible = True
        Panel_BlocTitreRelaisRadio.Visible = True
        Panel_BlocRelaisRadio1.Visible = True
        Panel_BlocRelaisRadio2.Visible = True
        Panel_Tab_Relais.Visible = True
        Pic_Doc_App_Master_Pic.Visible = False
        Panel_Doc_App_Esc_Pnl.Visible = True

        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 1 Then
            For i = 1 To ((RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count) - 1)
                If i <> GZ_sel Then
                    Dim strLoc As String
                    strLoc = ""
                    ' A label becomes "Location • Name" when the outlet has a location
                    ' (Location_Index > 0 points to Location(Location_Index - 1)); otherwise it is
                    ' just the name.
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index > 0 Then
                        strLoc = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index - 1).Name & " • "
                    End If
                    strLoc &= RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Name
                    CB_GZRelais1RF.Items.Add(strLoc)
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = i Then
                        Sel_Gz = i
                    End If

                End If
            Next
            ' A stored relay index that matches no listed outlet (itself, 0 or out of range) is
            ' written back as 0.
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = Sel_Gz
            ' Removing the outlet itself shifts later items up one. With GZ_sel = 3, a stored
            ' relay 5 shows at combo index 4 and relay 2 at index 2; "none" stays at 0 because
            ' GZ_sel is at least 1 here.
            If Sel_Gz >= GZ_sel Then Sel_Gz -= 1
            CB_GZRelais1RF.SelectedIndex = Sel_Gz

        End If

    End Sub

    ''' <summary>
    ''' Same list and index mapping as the first relay list, but for the second relay, which depends
    ''' on the first.
    ''' </summary>
    Sub Aff_list_GZ_Relais2()

        CB_GZRelais2RF.Items.Clear()
        CB_GZRelais2RF.Items.Add(Lg_Aucun(LG_Sel))
        If GZ_sel <= 0 Then
            CB_GZRelais2RF.Visible = False
            L_GZRelaisRF.Visible = False
            L_GZRelais2RF.Visible = False
            But_SearchRelais.Visible = False
            Exit Sub
        End If
        Dim Sel_Gz As Int32 = 0
        CB_GZRelais2RF.Visible = True
        L_GZRelaisRF.Visible = True
        L_GZRelais2RF.Visible = True
        But_SearchRelais.Visible = True
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 1 Then
            For i = 1 To ((RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count) - 1)
                If i <> GZ_sel Then
                    Dim strLoc As String
                    strLoc = ""
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index > 0 Then
                        strLoc = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index - 1).Name & " • "
                    End If
                    strLoc &= RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Name

                    CB_GZRelais2RF.Items.Add(strLoc)
                    If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = i Then
                        Sel_Gz = i

                    End If

                End If
            Next

            ' A second relay is allowed only when a first one is set. Without one, the combo is
            ' disabled and the stored second relay is forced to 0.
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind <> 0 Then
                CB_GZRelais2RF.Enabled = True
            Else
                CB_GZRelais2RF.Enabled = False
                Sel_Gz = 0
            End If

            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = Sel_Gz
            If Sel_Gz >= GZ_sel Then Sel_Gz -= 1
            CB_GZRelais2RF.SelectedIndex = Sel_Gz
        End If
    End Sub

    ''' <summary>
    ''' Called after every octet text change. It saves the joined address only while edits are
    ''' enabled and a network is selected, then refreshes the network display.
    ''' </summary>
    Private Sub IP_Dist_ValueChanged()
        If ResGZ_sel < 0 Then Exit Sub
        Dim Event_En As Boolean
        Event_En = Reseau_Event_EN
        If Not Event_En Then Exit Sub
        RGZ(ResGZ_sel).IP_Distante = Get_IP_Dist()
        Aff_Reseau_Infos()
    End Sub

    Private Sub But_ViewCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_ViewCal.Click
        ' Tab index 2 is selected even when there are no calendar groups to search.
        TabControl1.SelectedIndex = 2
        If Calendar_Groups_Count <= 0 Then Exit Sub
        ' Tree nodes are assumed to follow Calendar_Groups order: node i has
        ' Calendar_Groups(i).Count children. Group and calendar are matched by text, and if
        ' nothing matches, the current selection is kept.
        For i = 0 To (Calendar_Groups_Count - 1)
            If TV_Calendriers.Nodes(i).Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Group Then
                If Calendar_Groups(i).Count > 0 Then
                    For j = 0 To (Calendar_Groups(i).Count - 1)
                        If TV_Calendriers.Nodes(i).Nodes(j).Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Name Then
                            TV_Calendriers.SelectedNode = TV_Calendriers.Nodes(i).Nodes(j)
                        End If

                    Next
                End If
            End If

        Next

    End Sub

    Private Sub T_IP_Dist1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_IP_Dist2.MouseUp, T_IP_Dist1.MouseUp, T_IP_Dist3.MouseUp, T_IP_Dist4.MouseUp
        sender.SelectAll()
    End Sub
    Private Sub T_IP_Dist1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles T_IP_Dist2.KeyPress, T_IP_Dist1.KeyPress, T_IP_Dist3.KeyPress, T_IP_Dist4.KeyPress
        ' "." or Escape (code 27) jumps to the next octet box, and the key is swallowed so it
        ' never reaches the text.
        If e.KeyChar = "." Or e.KeyChar = Chr(27) Then
            Sel_Next_IP_Dist_Code()
            e.Handled = True
            Exit Sub
        End If
        ' Handled = True rejects the key, so only characters the check accepts get into the box.
        e.Handled = Controler_si_Numérique(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Returns False (accept) for backspace (code 8) or for a code from Cal_HeadW up to 57 ('9' in
    ''' ASCII); anything else returns True (reject).
    ''' </summary>
    Function Controler_si_Numérique(ByVal c As Char) As Boolean
        Dim N As Int32
        N = Asc(c)
        If Asc(c) >= Cal_HeadW And Asc(c) <= 57 Then
            Return False
        ElseIf Asc(c) = 8 Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub T_IP_Dist1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_IP_Dist2.LostFocus, T_IP_Dist1.LostFocus, T_IP_Dist3.LostFocus, T_IP_Dist4.LostFocus
        ' The flag stops the auto-advance in TextChanged when the corrections below change the
        ' text. If no correction is made, it stays set and the next TextChanged skips the advance
        ' once.
        mylostFocus = True
        If sender.Text = "" Then sender.Text = "0"
        ' Val parses the digits, so "300" becomes 255 with a beep; an empty box was already set to
        ' "0" above.
        If Val(sender.Text) > 255 Then
            sender.Text = 255
            Beep()
        End If
    End Sub

    Private Sub T_IP_Dist1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_IP_Dist2.TextChanged, T_IP_Dist1.TextChanged, T_IP_Dist3.TextChanged, T_IP_Dist4.TextChanged
        ' Typing a third digit moves focus to the next octet. Sel_Next_IP_Dist_Code does nothing
        ' unless box 1, 2 or 3 has focus.
        If sender.Text.Length = 3 And mylostFocus = False Then Sel_Next_IP_Dist_Code()
        mylostFocus = False
        IP_Dist_ValueChanged()
    End Sub

    Private Sub T_IP_Dist1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles T_IP_Dist2.KeyDown, T_IP_Dist1.KeyDown, T_IP_Dist3.KeyDown, T_IP_Dist4.KeyDown
        ' The arrow keys move between boxes only when the caret is already at the box edge with
        ' nothing selected, so normal caret movement inside an octet still works.
        If e.KeyCode = Keys.Right Then
            If sender.SelectionStart = sender.Text.Length And sender.SelectionLength = 0 Then
                Sel_Next_IP_Dist_Code()
            End If
        End If
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 And sender.SelectionLength = 0 Then
                Sel_Prev_IP_Dist_Code()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves forward by checking which box has focus. From box 4 nothing happens, so focus never
    ''' wraps.
    ''' </summary>
    Sub Sel_Next_IP_Dist_Code()
        If T_IP_Dist1.Focused Then
            T_IP_Dist2.Focus()
            T_IP_Dist2.SelectAll()
        ElseIf T_IP_Dist2.Focused Then
            T_IP_Dist3.Focus()
            T_IP_Dist3.SelectAll()
        ElseIf T_IP_Dist3.Focused Then
            T_IP_Dist4.Focus()
            T_IP_Dist4.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of Sel_Next_IP_Dist_Code. From box 1 nothing happens.
    ''' </summary>
    Sub Sel_Prev_IP_Dist_Code()
        If T_IP_Dist4.Focused Then
            T_IP_Dist3.Focus()
            T_IP_Dist3.SelectAll()
        ElseIf T_IP_Dist3.Focused Then
            T_IP_Dist2.Focus()
            T_IP_Dist2.SelectAll()
        ElseIf T_IP_Dist2.Focused Then
            T_IP_Dist1.Focus()
            T_IP_Dist1.SelectAll()
        End If

    End Sub

    Public Function Get_IP_Dist() As String
        ' Nothing is checked, so an empty box yields a string such as "192.168.1.".
        Get_IP_Dist = T_IP_Dist1.Text & "." & T_IP_Dist2.Text & "." & T_IP_Dist3.Text & "." & T_IP_Dist4.Text
    End Function

    Public Sub Aff_Ip_Dist(ByVal Str_IP As String)

        If Str_IP = "" Then Str_IP = "0.0.0.0"
        Dim c As Char
        Dim Str_Code As String
        Dim Sel_Ip As Int32
        Str_Code = ""
        Sel_Ip = 0
        ' Only the first three dots are used as separators. Later dots are dropped and their
        ' digits join the text that ends up in box 4.
        For i = 0 To Str_IP.Length - 1
            c = Str_IP.Substring(i, 1)
            If c = "." Then
                Select Case Sel_Ip
                    Case 0
                        T_IP_Dist1.Text = Str_Code
                        Sel_Ip += 1
                        Str_Code = ""
                    Case 1
                        T_IP_Dist2.Text = Str_Code
                        Sel_Ip += 1
                        Str_Code = ""
                    Case 2
                        T_IP_Dist3.Text = Str_Code
                        Sel_Ip += 1
                        Str_Code = ""
                End Select
            Else
                Str_Code &= c
            End If
        Next
        T_IP_Dist4.Text = Str_Code

    End Sub
    ''' <summary>
    ''' A rename updates the data, the tree node and the title together, then flags the group as
    ''' modified and the consumption tree for rebuild.
    ''' </summary>
    Private Sub T_GroupName_TextChanged(sender As System.Object, e As System.EventArgs) Handles T_GroupName.TextChanged
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Then Exit Sub
        Dim Event_En As Boolean
        Event_En = Reseau_Event_EN
        If Not Event_En Then Exit Sub
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Name = T_GroupName.Text
        TV_Reseau.Nodes(ResGZ_sel).Nodes(GroupGZ_sel).Text = T_GroupName.Text
        L_Title_Group.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Name
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Modified = True
        Refresh_GZ_list_GZ_On_Group()
        Req_Rebuild_TV_conso = True
        ' Group info goes up through Priz(0), so that outlet is marked for upload.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        TV_Reseau_Set_Pictos()
    End Sub
    Private Sub But_Res_Prefs_group_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Res_Prefs_group.Click, But_Res_Prefs_group_menu.Click
        Panel_Click_Droit_Res_Level3.Visible = False
        ' The preferences form is shown modally through Form_Mask after Set_WinMask links it to
        ' this form.
        Form_Mask.Set_WinMask(Me, Form_Prefs_GZ_Group)
        Form_Mask.ShowDialog()
    End Sub
    Private Sub CB_GZRelaisRF_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_GZRelais1RF.SelectedIndexChanged
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        Dim Event_En As Boolean
        Event_En = Reseau_Event_EN

        If Not Event_En Then GoTo Et_Fin
        ' Reverses the list mapping: combo indexes at or above GZ_sel move up one. With GZ_sel =
        ' 3, combo 3 is stored as outlet 4 and combo 2 as outlet 2; "none" (0) stays 0.
        Dim Sel_Relay_GZ As Int32 = CB_GZRelais1RF.SelectedIndex
        If Sel_Relay_GZ >= GZ_sel Then Sel_Relay_GZ += 1
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = Sel_Relay_GZ
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_InfoGZ = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        ' Both combos use the same item mapping, so equal indexes mean the same outlet. Relay 2 is
        ' then reset to "none", with a beep only if it held a real relay.
        If CB_GZRelais1RF.SelectedIndex = CB_GZRelais2RF.SelectedIndex Then
            If CB_GZRelais2RF.SelectedIndex <> 0 Then Beep()
            CB_GZRelais2RF.SelectedIndex = 0
        End If
        ' Clearing relay 1 also disables and clears relay 2, keeping the rule that a second relay
        ' needs a first.
        If Sel_Relay_GZ = 0 Then
            CB_GZRelais2RF.Enabled = False
            CB_GZRelais2RF.SelectedIndex = 0
        Else
            CB_GZRelais2RF.Enabled = True
        End If
        TV_Reseau_Set_Pictos()
Et_Fin:
    End Sub
    Private Sub CB_GZRelais2RF_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_GZRelais2RF.SelectedIndexChanged
        If ResGZ_sel < 0 Or GroupGZ_sel < 0 Or GZ_sel < 0 Then Exit Sub
        Dim Event_En As Boolean
        Event_En = Reseau_Event_EN

        If Not Event_En Then GoTo Et_Fin
        Dim Sel_Relay_GZ2 As Int32 = CB_GZRelais2RF.SelectedIndex
        ' Choosing the same outlet as relay 1 is refused: the combo goes back to "none" and 0 is
        ' stored.
        If CB_GZRelais1RF.SelectedIndex = CB_GZRelais2RF.SelectedIndex Then
            Beep()
            CB_GZRelais2RF.SelectedIndex = 0
            Sel_Relay_GZ2 = 0
        End If
        ' Same combo-to-outlet shift as for relay 1; 0 stays "none".
        If Sel_Relay_GZ2 >= GZ_sel Then Sel_Relay_GZ2 += 1
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = Sel_Relay_GZ2
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_InfoGZ = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True

        TV_Reseau_Set_Pictos()
Et_Fin:
    End Sub
End Class
