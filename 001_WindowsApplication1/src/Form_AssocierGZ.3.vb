' Finishes pairing a module or accessory into the selected group of the shared RGZ network data,
' and also drives a hidden MAC-writing panel and a four-box IP entry. Add_Accessory and Pairing_Ok
' write into RGZ(ResGZ_sel).Groups(GroupGZ_sel), so ResGZ_sel, GroupGZ_sel and, for Pairing_Ok,
' GZ_sel must already point at valid entries. Both stop Timer1 and set DialogResult to OK, which
' closes the form when it is shown modally. The IP handlers make T_IP1 to T_IP4 behave like one
' dotted field, and Get_IP and Aff_Ip convert between those boxes and a dotted string. The MAC
' panel opens only after repeated double-clicks by one specific decoded login.
Imports System.IO.Ports
Imports System.Threading
Partial Public Class Form_AssocierGZ
    Inherits System.Windows.Forms.Form

#Disable Warning IDE1006 ' Styles d'affectation de noms
#Enable Warning IDE1006 ' Styles d'affectation de noms
#Region "Priz Group Pairing"

    ''' <summary>
    ''' Appends one accessory to the selected group, grows the per-accessory RF index arrays
    ''' alongside it, then confirms and closes the dialog.
    ''' </summary>
    Public Sub Add_Accessory(MAC As UInt64, FirmwareID As String, FirmwareHi As Byte, FirmwareLo As Byte, type As Integer)

        ' Accessory_Count is the next free slot. ReDim Preserve with upper bound k gives k+1
        ' elements, so with a count of 2 every array gets bound 2, slot 2 is filled, and the count
        ' becomes 3.
        Dim k As Integer = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count
        ReDim Preserve RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(k)
        ' The RF button and temperature index arrays must stay the same length as Accessory so
        ' they can be read with the same index.
        ReDim Preserve RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But1_Index(k)
        ReDim Preserve RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But2_Index(k)
        ReDim Preserve RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But3_Index(k)
        ReDim Preserve RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But4_Index(k)
        ReDim Preserve RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_But5_Index(k)
        ReDim Preserve RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_Temperature_Index(k)

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(k).MAC = MAC
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(k).Hi_Firmware = FirmwareHi
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(k).Lo_Firmware = FirmwareLo
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(k).ID_Firmware = FirmwareID
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(k).Type = type
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory(k).Name = "" 'Corrige un bug du à l'algorithme de lecture des accessoires qu fait des dettections hasardeuses
        ' The count goes up only after the slot is written, so it always equals the number of
        ' filled entries.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Accessory_Count += 1

        MsgBox(LG_Pairing_Accessory_Ok(LG_Sel), MsgBoxStyle.Information)

        ' Stopping the timer before closing keeps it from ticking against a form that is already
        ' finished.
        Timer1.Stop()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Stores the paired module's MAC and firmware in slot GZ_sel, flags everything the device
    ''' needs to be sent again, works out its repeater links and its type from the MAC, then
    ''' refreshes Form1 and closes.
    ''' </summary>
    Public Sub Pairing_Ok(MAC As UInt64, FirmwareID As String, FirmwareHi As Byte, FirmwareLo As Byte, ver_sts As Integer)
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).MAC = MAC
        ' A Calendar_Name of "#" skips the calendar resend. Any other name marks all 159 entries
        ' (0 to 158) as changed so the whole calendar is uploaded.
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Name <> "#" Then
            Dim j As Integer
            For j = 0 To 158
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Update(j) = True
            Next
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Calendar = True
        End If

        ' A newly paired module starts empty, so its configuration, extended configuration and a
        ' memory clear are all queued.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_Cfg = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Upload_CfgExt = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_Memory_Clear = True
        ' This flag is set on entry 0 of the group, not on GZ_sel.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Default_Status = 0 'Réinitialise la consigne prise en compte par le pilote de charge
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Conso_Status = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = 0
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).ID_Firmware = FirmwareID
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Hi_Firmware = FirmwareHi
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Lo_Firmware = FirmwareLo


        ' Any non-zero ver_sts marks the module as needing a firmware update.
        If ver_sts = 0 Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_New_Firmware = False
        Else
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Require_New_Firmware = True
        End If
        'Identifie le modèle de la prise dans assiciée :
        Dim index As Integer = Sel_Mod(ComboBox_Pairing_Module.SelectedIndex)
        ' Sel_Mod maps the pairing-module combo selection to a Priz index. Zero means no known
        ' module, so the repeater fields stay at the 0 set above.
        If index <> 0 Then 'Prise connue
            'Gestion du répeteur : 
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(index).RepeaterRF1_ind > 0 AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(index).RepeaterRF1_ind < RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count Then
                'on réaffecte le boitier appairé sur le répeteur du boitier d'appairage
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(index).RepeaterRF1_ind
                ' Example: if the pairing module at index 3 has RepeaterRF1_ind = 5 and Priz_Count
                ' is 8, the new module gets RF1 = 5 and RF2 = 3. If that index is 0 or out of
                ' range, it gets RF1 = 3 instead.
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF2_ind = index 'Le boitier répeteur primaire devient règle répeteur pour le boitier appairer
            Else
                'En cas de boitier primaire appairé à un boitier primaire
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).RepeaterRF1_ind = index
            End If
        End If

        ' The type is read from bits of the 48-bit MAC. When its top 24 bits equal this constant,
        ' bits 20 to 23 pick the type.
        Const ModuleTypeRely As Long = &HDCAD9E000000
        Dim SerDec As UInt64 = MAC And &HFFFFFF000000UL
        If SerDec = ModuleTypeRely Then
            ' Example: MAC &HDCAD9EA12345 masks to &HDCAD9E000000 and matches, then And &HF00000
            ' gives &HA00000, which selects Smart_Mono_1000.
            SerDec = MAC And &HF00000UL
            Select Case SerDec
                Case &HA00000UL 'type 01 1kw
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Smart_Mono_1000 '1 pour 1000W
                Case &HB00000UL 'type Moteur
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Moteur
                Case &HF00000UL 'type 01 3kw
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Smart_Mono_3000
                Case &H100000UL 'type 02 (PPC)
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_Panel 'Panel
                Case &H200000UL 'type 03
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_Horizon
                Case &H300000UL 'type 04C
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_Galawave_500_1000
                Case &H400000UL 'type 08 (2kW)
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_Vierge_Fonte
                Case &H500000UL 'type 05 3.3kw
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Smart_Mono_3300
                Case &H700000UL '07 Droite 4/5
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_Plus
                Case &H900000UL 'Sfactory 7
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_SFactory_7
            End Select
        Else
            ' In any other case the mask keeps the top byte and bits 24 to 27. Example:
            ' &H30A003123456 gives &H300003000000, which selects Radiateur_Galawave_500_1000. If
            ' no case matches, Type keeps its earlier value.
            SerDec = MAC And &HFF000F000000UL
            Select Case SerDec
                Case &H20000A000000UL  'type 01 1kw
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Smart_Mono_1000 '1 pour 1000W
                Case &H20000B000000UL  'type Moteur
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Moteur
                Case &H20000C000000UL  'type 01 3kw
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Smart_Mono_3000
                Case &H300001000000UL  'type 02 (PPC)
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_Panel 'Panel
                Case &H300002000000UL  'type 03
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_Horizon
                Case &H300003000000UL  'type 04C
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_Galawave_500_1000
                Case &H300004000000UL  'type 08 (2kW)
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_Vierge_Fonte
                Case &H300005000000UL  'type 05 3.3kw
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Smart_Mono_3300
                Case &H300009000000UL  'Sfactory 7
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Type = TypePriz.Radiateur_SFactory_7
            End Select
        End If
        

        'Completude de l'information dans le tableau
        Form1.TV_Reseau_Set_Pictos()
        ' Form1 redraws its group and module panels from RGZ, so this must run after all the
        ' fields above are written.
        Form1.Aff_Group_Infos()
        Form1.Aff_Priz_Infos()

        'Mise à jour de GroupsGZ_Statut (rafraichit le pictos du priz dans le TV il le pair ok)
        MsgBox(LG_Pairing_Ok(LG_Sel), MsgBoxStyle.Information)
        Timer1.Stop()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Steps from page 2 back to page 1, restores the Next caption and hides Back, since page 1 has
    ''' no previous page.
    ''' </summary>
    Private Sub But_Back_Click(sender As Object, e As EventArgs) Handles But_Back.Click
        If Panel_Page2.Visible = True Then
            Panel_Page1.Visible = True
            Panel_Page2.Visible = False
            But_Next.Text = LG_ButNext(LG_Sel)
            But_Back.Visible = False
        ElseIf Panel_Page3.Visible = True Then

        End If
    End Sub

    ''' <summary>
    ''' Writes the MAC typed in ADR_MAC to a module, either over the serial port chosen in ListBox1
    ''' or over RF through RF_Write_MAC.
    ''' </summary>
    Private Sub But_WriteMAC_Click(sender As Object, e As EventArgs) Handles But_WriteMAC.Click
        If RadioButton_Ass_USB.Checked = True Then
            SerialPort1.PortName = ListPortDeviceMatch(ListBox1.SelectedIndex)
            SerialPort1.Open()
            ' Up to three tries. Each one clears stale input, sends the MAC, waits 150 ms and
            ' checks for the reply.
            For i As Integer = 0 To 2
                SerialPort1.DiscardInBuffer()
                ' Colons and spaces are stripped and the text is read as hex, so
                ' "01:02:03:04:05:06" becomes &H010203040506. Empty text becomes 0.
                Dim MAC As String = ADR_MAC.Text.Replace(":", "").Replace(" ", "")
                If MAC = "" Then MAC = "0"
                Dim long_mac As UInt64
                Try
                    long_mac = UInt64.Parse(MAC, Globalization.NumberStyles.HexNumber)
                Catch
                    SerialPort1.Close()
                    ' A MAC that can't be parsed closes the port first and then passes the
                    ' exception to the caller, so the port is not left open.
                    Throw
                End Try
                'Envoie MAC au boitier d'appairage
                Com_USB_Device.ComUSB_Send_MAC_Address(SerialPort1, long_mac, Asc(ComboBox_IndiceHard.SelectedItem))
                Thread.Sleep(150)
                If SerialPort1.IsOpen() = True Then
                    Dim str_rcv As String
                    Try
                        If SerialPort1.BytesToRead > 0 Then
                            str_rcv = SerialPort1.ReadExisting()
                            ' Only the exact reply "#OK" plus a line feed counts as success.
                            ' Anything else, or a read exception, moves on to the next try.
                            If str_rcv = "#OK" & vbLf Then
                                SerialPort1.Close()
                                MsgBox("Ecriture de l'adresse MAC réussie !", MsgBoxStyle.Information)
                                Rechercher_Module()
                                Return
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                End If
            Next
            ' Reached only after all three tries fail.
            MsgBox("Erreur d'écriture !" & vbCrLf & "Communication impossible avec le module. Vérifier que le module est bien relié au port USB du PC.", MsgBoxStyle.Critical)
            SerialPort1.Close()
            Return
        Else
            If RF_Write_MAC() = True Then
                MsgBox("Ecriture de l'adresse MAC réussie !", MsgBoxStyle.Information)
                ' On RF success the written MAC becomes the displayed found address, shown in
                ' green.
                RF_str_MAC = ADR_MAC.Text
                L_RF_Pairing_Statut.Text = LG_RF_Pairing_Found(LG_Sel) & RF_str_MAC 'Indique la MAC trouvée
                L_RF_Pairing_Statut.ForeColor = Color.FromArgb(169, 212, 45)
            End If

        End If
    End Sub

#End Region

#Region "ComboBox_IndiceHard / IP / MAC"

    ''' <summary>
    ''' Selecting the whole octet on click means new typing replaces it instead of being appended.
    ''' </summary>
    Private Sub T_IP1_MouseUp(sender As Object, e As MouseEventArgs) Handles T_IP2.MouseUp, T_IP1.MouseUp, T_IP3.MouseUp, T_IP4.MouseUp
        sender.SelectAll()
    End Sub

    Private Sub T_IP1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T_IP2.KeyPress, T_IP1.KeyPress, T_IP3.KeyPress, T_IP4.KeyPress
        
        ' "." or Escape (character 27) moves to the next octet box, and the key itself is
        ' swallowed.
        If e.KeyChar = "." Or e.KeyChar = Chr(27) Then
            Sel_Next_IP_Code()
            e.Handled = True
            Exit Sub
        End If

        ' Controler_si_Numérique returns True for keys to reject, and that value goes straight
        ' into e.Handled.
        e.Handled = Controler_si_Numérique(e.KeyChar)
    End Sub

    Private Sub T_IP1_LostFocus(sender As Object, e As EventArgs) Handles T_IP2.LostFocus, T_IP1.LostFocus, T_IP3.LostFocus, T_IP4.LostFocus
        ' Leaving a box empty stores "0". A value above 255 is clamped to 255 with a beep, so each
        ' box holds a valid octet after focus leaves.
        If sender.Text = "" Then sender.Text = "0"
        If Val(sender.Text) > 255 Then
            sender.Text = 255
            Beep()
        End If
    End Sub

    Private Sub T_IP1_TextChanged(sender As Object, e As EventArgs) Handles T_IP2.TextChanged, T_IP1.TextChanged, T_IP3.TextChanged, T_IP4.TextChanged
        ' Three characters fill an octet, so focus jumps on by itself. In T_IP4 nothing happens
        ' because Sel_Next_IP_Code has no box after it.
        If sender.Text.Length = 3 Then
            Sel_Next_IP_Code()
        End If
    End Sub

    Private Sub T_IP1_KeyDown(sender As Object, e As KeyEventArgs) Handles T_IP2.KeyDown, T_IP1.KeyDown, T_IP3.KeyDown, T_IP4.KeyDown
        If e.KeyCode = Keys.Right Then
            ' Arrow keys cross into the next or previous box only when the caret sits at the edge
            ' with nothing selected, so normal caret movement inside a box still works.
            If sender.SelectionStart = sender.Text.Length AndAlso sender.SelectionLength = 0 Then
                Sel_Next_IP_Code()
            End If
        End If
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 AndAlso sender.SelectionLength = 0 Then
                Sel_Prev_IP_Code()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves focus forward by one box based on which box has focus. T_IP4 is the last box, so
    ''' nothing moves from there.
    ''' </summary>
    Public Sub Sel_Next_IP_Code()
        If T_IP1.Focused = True Then
            T_IP2.Focus()
            T_IP2.SelectAll()
        ElseIf T_IP2.Focused = True Then
            T_IP3.Focus()
            T_IP3.SelectAll()
        ElseIf T_IP3.Focused = True Then
            T_IP4.Focus()
            T_IP4.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Mirror of Sel_Next_IP_Code. From T_IP1 nothing moves.
    ''' </summary>
    Public Sub Sel_Prev_IP_Code()
        If T_IP4.Focused = True Then
            T_IP3.Focus()
            T_IP3.SelectAll()
        ElseIf T_IP3.Focused = True Then
            T_IP2.Focus()
            T_IP2.SelectAll()
        ElseIf T_IP2.Focused = True Then
            T_IP1.Focus()
            T_IP1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Returns False for keys that are allowed (digits 0 to 9 and backspace, code 8) and True for
    ''' all others. The inverted sense matches KeyPressEventArgs.Handled.
    ''' </summary>
    Public Function Controler_si_Numérique(c As Char) As Boolean
        Dim ascii As Integer = Asc(c)
        If Asc(c) >= Asc("0") AndAlso Asc(c) <= Asc("9") Then
            Return False
        ElseIf Asc(c) = 8 Then
            Return False
        End If
        Return True
    End Function

    Public Function Get_IP() As String
        ' The boxes are joined as they stand, so an empty box gives an empty octet unless
        ' LostFocus has already replaced it with "0".
        Return T_IP1.Text & "." & T_IP2.Text & "." & T_IP3.Text & "." & T_IP4.Text
    End Function

    Public Sub Aff_Ip(Str_IP As String)
        If Str_IP = "" Then Str_IP = "0.0.0.0"
        Dim c As Char
        Dim ind As Integer
        Dim ind_org As Integer
        Dim ValCode As String = ""
        ind_org = 0
        ' After the third dot no case matches, so any further dot is dropped and the characters
        ' around it join into T_IP4.
        For ind = 0 To Str_IP.Length - 1
            c = Str_IP.Substring(ind, 1)
            If c = "." Then
                Select Case ind_org
                    Case 0
                        T_IP1.Text = ValCode
                        ind_org = ind_org + 1
                        ValCode = ""
                    Case 1
                        T_IP2.Text = ValCode
                        ind_org = ind_org + 1
                        ValCode = ""
                    Case 2
                        T_IP3.Text = ValCode
                        ind_org = ind_org + 1
                        ValCode = ""
                End Select
            Else : ValCode = ValCode & c
            End If
        Next
        T_IP4.Text = ValCode
    End Sub
    Private Sub IP_ValueChanged()
        ' Stores the assembled dotted address as the selected group's IP.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).IP = Get_IP()
    End Sub

    ''' <summary>
    ''' Counts double-clicks in Mode_Usine_Cnt, which lives outside this handler, so clicks add up
    ''' across calls. Accessory pairing never counts them.
    ''' </summary>
    Private Sub Panel1_DoubleClick(sender As Object, e As EventArgs) Handles Panel1.DoubleClick
        If Is_Accessory = True Then Exit Sub
        Mode_Usine_Cnt += 1
        ' From the fifth double-click on, the selected user's decoded login is checked. For any
        ' other login the counter resets, so the count starts again.
        If Mode_Usine_Cnt >= 5 Then
            If User_Selected >= 0 Then
                If Form_Add_User.Decoder_String(Users(User_Selected).login) = "GzDebuger" Then
                    Panel_MAC.Visible = True
                    Panel_MAC.BringToFront()
                Else
                    Mode_Usine_Cnt = 0
                End If

                'Adaptation spéciale à la base DRA
                If Form_Add_User.Decoder_String(Users(User_Selected).login) = "Gz01DRA" Then
                    Form_Prefs_GZ_Group.L_DRA_SiteLabel.Visible = True
                    Form_Prefs_GZ_Group.L_DRA_SiteNum.Visible = True
                    Form_Prefs_GZ_Group.Num_DRA_Site.Visible = True
                    Form1.Check_DRA_Effacement.Visible = True
                Else
                    Form_Prefs_GZ_Group.L_DRA_SiteLabel.Visible = False
                    Form_Prefs_GZ_Group.L_DRA_SiteNum.Visible = False
                    Form_Prefs_GZ_Group.Num_DRA_Site.Visible = False
                    Form1.Check_DRA_Effacement.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same unlock sequence as Panel1_DoubleClick on the pairing status label, but without the
    ''' accessory check, and it shares the same counter.
    ''' </summary>
    Private Sub L_RF_Pairing_Statut_DoubleClick(sender As Object, e As EventArgs) Handles L_RF_Pairing_Statut.DoubleClick
        
        Mode_Usine_Cnt += 1
        If Mode_Usine_Cnt >= 5 Then
            If User_Selected >= 0 Then
                If Form_Add_User.Decoder_String(Users(User_Selected).login) = "GzDebuger" Then
                    Panel_MAC.Visible = True
                    Panel_MAC.BringToFront()
                Else
                    Mode_Usine_Cnt = 0
                End If

                'Adaptation spéciale à la base DRA
                If Form_Add_User.Decoder_String(Users(User_Selected).login) = "Gz01DRA" Then
                    Form_Prefs_GZ_Group.L_DRA_SiteLabel.Visible = True
                    Form_Prefs_GZ_Group.L_DRA_SiteNum.Visible = True
                    Form_Prefs_GZ_Group.Num_DRA_Site.Visible = True
                    Form1.Check_DRA_Effacement.Visible = True
                Else
                    Form_Prefs_GZ_Group.L_DRA_SiteLabel.Visible = False
                    Form_Prefs_GZ_Group.L_DRA_SiteNum.Visible = False
                    Form_Prefs_GZ_Group.Num_DRA_Site.Visible = False
                    Form1.Check_DRA_Effacement.Visible = False
                End If
            End If
        End If
    End Sub

    Private Sub But_Quit_WriteMac_Click(sender As Object, e As EventArgs) Handles But_Quit_WriteMac.Click
        Panel_MAC.Visible = False
    End Sub

    Private Sub But_Quit_Click(sender As Object, e As EventArgs) Handles But_Quit.Click

        ' While a search is running on page 3, Quit only asks the background worker to cancel and
        ' sets AnnulerAssocier, and the form stays open. Otherwise it stops the timer and closes.
        If Panel_Page3.Visible = True AndAlso Timer1.Enabled = True Then
            'On arrete la recherche avant de quitter
            AnnulerAssocier = True
            BackgroundWorker1.CancelAsync()
        Else
            Timer1.Stop()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Moves focus away to Panel_Page1 as soon as Quit gains it, so the button does not keep
    ''' keyboard focus.
    ''' </summary>
    Private Sub But_Quit_GotFocus(sender As Object, e As EventArgs) Handles But_Quit.GotFocus
        Panel_Page1.Select()
    End Sub

#End Region

End Class
