' Runs a pairing wizard that links a physical module, reached over USB serial or over RF, to the
' slot selected by ResGZ_sel, GroupGZ_sel and GZ_sel in the shared RGZ tree, or to that group's
' accessory list when Is_Accessory is set. Load picks the first page and fills labels.
' Rechercher_Module probes the serial ports and fills ListBox1 together with parallel arrays of
' port, MAC and firmware data. But_Associer_Click then moves between the page panels depending on
' which one is visible. Before any pairing is committed, Ctrl_Version and Ctrl_MAC or
' Ctrl_MAC_Accessory must accept the module.
Imports Microsoft.Win32
Imports System.Threading
Imports System.Globalization

Partial Public Class Form_AssocierGZ
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the wizard state for the currently selected slot. The first page is Page0 (choice of
    ''' USB or RF) for accessories and for an already addressed slave; otherwise it is Page1, which
    ''' starts a USB search at once.
    ''' </summary>
    Private Sub Form_AssocierGZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Lets the form see key presses before its child controls do.
        KeyPreview = True

        Panel_Header.Size = New System.Drawing.Size(455, 639)
        Me.Size = Panel_Header.Size

        ' Docks the form against the right inner edge of Form1, 55 pixels below its caption.
        Me.Location = New System.Drawing.Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)

        'Buffer de reception des infos provenant du LAN
        ReDim Comm_Lan.RX_Buf(220)
        ReDim Comm_Lan.TX_Buf(300)

        ' Timeout for LAN socket calls, presumably in milliseconds.
        TimeOutSocket = 2000

        PictureBox4.Visible = True
        But_SearchModules.Visible = True
        L_Rechercher.Visible = False

        ComboBox_IndiceHard.SelectedIndex = 1

        ' Stays False while Load runs, so But_Associer_Click does not copy Num_CanalRF back into
        ' RF_Canal until the form is fully built. It is set to True near the end.
        form_instancied = False

        Panel_Page2.Location = Panel_Page1.Location
        Panel_Page0.Location = Panel_Page1.Location
        Panel_Page3.Location = Panel_Page1.Location

        Panel_Page2.Visible = False
        Panel_Page3.Visible = False
        But_Back.Visible = False
        But_Quit.Enabled = True

        But_SearchModules.Visible = True


        L_RF_Channel.Text = LG_RFChannel(LG_Sel)
        L_IP_Addr.Text = LG_IP_Address(LG_Sel)
        L_Port.Text = LG_Port(LG_Sel)

        Label10.Text = LG_PrecautionAppairage(LG_Sel)

        Label1.Text = LG_PairingSearch(LG_Sel)
        Label3.Text = LG_RF_Pairing_Type(LG_Sel)

        Label7.Text = ""
        But_Next.Text = LG_ButNext(LG_Sel)
        Label8.Text = LG_RF_Pairing_SelMod(LG_Sel)
        RadioButton_Ass_USB.Text = LG_RF_Pairing_Type1(LG_Sel)
        RadioButton_Ass_RF.Text = LG_RF_Pairing_Type2(LG_Sel)
        L_RF_Pairing_Statut.Text = LG_Connexion_(LG_Sel)
        L_RF_Pairing_Statut.ForeColor = Color.White

        But_Back.Text = LG_ButBack(LG_Sel)

        But_SearchModules.Text = LG_SearchMod(LG_Sel)
        L_Rechercher.Text = LG_SearchMod(LG_Sel)

        ' Shows the group's stored RF channel. A stored value outside Num_CanalRF's
        ' Minimum/Maximum range makes this assignment throw.
        Num_CanalRF.Value = RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_Canal

        Mode_Usine_Cnt = 0

        If Not Is_Accessory Then
            L_Title.Text = Intercaler_Espaces(LG_Pairing_Title(LG_Sel))

            ' A slave slot (GZ_sel > 0) whose group already has an IP skips the IP page and starts
            ' on the USB/RF choice with RF preselected.
            If GZ_sel > 0 AndAlso RGZ(ResGZ_sel).Groups(GroupGZ_sel).IP <> "0.0.0.0" Then
                Panel_Page0.Visible = True
                Panel_Page1.Visible = False

                RadioButton_Ass_RF.Checked = True
                But_Next.Enabled = True

            Else
                Panel_Page0.Visible = False
                Panel_Page1.Visible = True

                ' A master slot, or a group without an IP, goes straight to Page1 with IP and port
                ' prefilled and an immediate serial scan.
                Aff_Ip(RGZ(ResGZ_sel).Groups(GroupGZ_sel).IP)
                Num_Port.Value = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Port

                Rechercher_Module()
            End If

        Else

            L_Title.Text = Intercaler_Espaces(LG_Pairing_Accessory_Title(LG_Sel))
            Panel_Page0.Visible = True
            Panel_Page1.Visible = False

            But_Next.Enabled = True
        End If

        ComboBox_Pairing_Module.Items.Clear()
        ' Priz(0) always takes combo entry 0. Sel_Mod maps each combo index back to its Priz
        ' index, so combo index 2 might map to Priz 3 when Priz 2 is skipped.
        ComboBox_Pairing_Module.Items.Add(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Name)
        Sel_Mod(0) = 0
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 1 Then

            For i_a = 1 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1

                ' Leaves out modules with a nonzero RepeaterRF2_ind and the slot being paired. In
                ' accessory mode the slot is not excluded.
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i_a).RepeaterRF2_ind = 0 AndAlso ((i_a <> GZ_sel) Or Is_Accessory) Then
                    Sel_Mod(ComboBox_Pairing_Module.Items.Count) = i_a
                    ComboBox_Pairing_Module.Items.Add(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i_a).Name)
                End If

            Next
        End If

        If Not Is_Accessory Then
            If GZ_sel = 0 Then
                RadioButton_Ass_USB.Checked = True
                RadioButton_Ass_RF.Checked = False
            Else
                RadioButton_Ass_USB.Checked = False
                RadioButton_Ass_RF.Checked = True
            End If
        Else
            RadioButton_Ass_USB.Checked = False
            RadioButton_Ass_RF.Checked = True
        End If

        ComboBox_Pairing_Module.SelectedIndex = 0


        ' The module selector only matters for RF pairing, and only when there is something to
        ' choose besides Priz(0).
        If ComboBox_Pairing_Module.Items.Count > 1 Then
            If RadioButton_Ass_RF.Checked = True Then
                Panel_Pairing_Mod_Sel.Visible = True
            Else
                Panel_Pairing_Mod_Sel.Visible = False
            End If
        Else
            Panel_Pairing_Mod_Sel.Visible = False
        End If

        AnnulerAssocier = False

        Panel_Header.BackColor = Color.FromArgb(9, 113, 228)
        L_Loadingtxt.Visible = False

        ' Allows BackgroundWorker1 to be stopped through CancelAsync.
        BackgroundWorker1.WorkerSupportsCancellation = True

        InfoModuleElec.Visible = False
        Panel_HowToInstallPush.Visible = False

        If Not Is_Accessory Then
            L_HowToAppair.Text = LG_HowToAppair(LG_Sel)
        Else
            L_HowToAppair.Text = LG_HowToAppairAccessory(LG_Sel)
        End If

        Open_UpdInf()

        form_instancied = True

        L_TxtAppairObl.Text = LG_Textappair(LG_Sel)
        But_Quit.Text = LG_Cancel(LG_Sel)

    End Sub

#Region "SEARCH MODULES"

    ''' <summary>
    ''' Lists the serial ports that answer a MAC request with a well-formed reply from the expected
    ''' module type. ListBox1 index i lines up with ListPortDeviceMatch(i), MACDeviceMatch(i),
    ''' FirmwareIDDeviceMatch(i), FirmwareHiMatch(i) and FirmwareLoMatch(i).
    ''' </summary>
    Private Sub Rechercher_Module()

        Dim registre As RegistryKey = Nothing
        Dim devname As String = ""
        Dim nom_port As String = ""
        Dim mac_S As String = ""

        Dim indice As Integer
        indice = 0

        ListBox1.Items.Clear()

        Try

            ' Each value name under SERIALCOMM is a device path such as "\Device\VCP0", and its
            ' data is the port name, for example COM5. If the key is missing, registre stays
            ' Nothing and the loop throws into the empty Catch, leaving indice at 0.
            registre = Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM")
            For Each sValueName As String In registre.GetValueNames
                devname = registre.GetValue(sValueName, "")
                nom_port = LCase(sValueName)
                nom_port = nom_port.Replace("\device\", "")

                ' Keeps only VCP devices. The length test guarantees that Substring(0, 3) cannot
                ' fail. Ports collected before an exception are still probed.
                If nom_port.Length >= 4 Then
                    If LCase(nom_port.Substring(0, 3)) = "vcp" Then
                        ListPortName(indice) = devname
                        indice = indice + 1
                    End If
                End If
            Next
        Catch ex As Exception

        Finally
            If registre IsNot Nothing Then registre.Close()
        End Try

        If indice > 0 Then
            For i = 0 To indice - 1
                Try
                    SerialPort1.BaudRate = 115200
                    SerialPort1.PortName = ListPortName(i)
                    SerialPort1.Open()
                    SerialPort1.DiscardInBuffer()

                    ' The reply is given 100 ms to arrive. Anything still in transit is lost,
                    ' because ReadExisting reads only what is already buffered.
                    ComUSB_Send_Get_MAC(SerialPort1)
                    Thread.Sleep(100)

                    If SerialPort1.BytesToRead > 0 Then

                        Dim chaine As String
                        chaine = SerialPort1.ReadExisting

                        ' The expected 23-character reply is "#", a two-character type, "-", 12
                        ' hex MAC digits, LF, firmware high byte, firmware low byte and a
                        ' one-letter ID. Position 22 is not checked. For example,
                        ' "#00-AABBCCDDEEFF" + LF + "0205A" + one more character gives MAC
                        ' AA:BB:CC:DD:EE:FF, firmware 2.05 and ID "A".
                        If chaine.Length = 23 AndAlso chaine.Substring(0, 1) = "#" AndAlso chaine.Substring(3, 1) = "-" AndAlso chaine.Substring(16, 1) = vbLf Then
                            mac_S = chaine.Substring(4, 2) + ":" + chaine.Substring(6, 2) + ":" + chaine.Substring(8, 2) + ":" + chaine.Substring(10, 2) + ":" + chaine.Substring(12, 2) + ":" + chaine.Substring(14, 2)


                            If Not Is_Accessory Then
                                ' Type "00" identifies a master and any other type a slave. Only
                                ' modules matching the kind of slot being paired are listed, and
                                ' nothing is listed in accessory mode.
                                If GZ_sel = 0 Then
                                    If chaine.Substring(1, 2) = "00" Then
                                        ListBox1.Items.Add(LG_Master(LG_Sel) & " : " & mac_S)
                                        ListPortDeviceMatch(ListBox1.Items.Count - 1) = ListPortName(i)
                                        MACDeviceMatch(ListBox1.Items.Count - 1) = mac_S

                                        FirmwareIDDeviceMatch(ListBox1.Items.Count - 1) = chaine.Substring(21, 1)
                                        Try
                                            ' If the firmware hex is malformed, the version
                                            ' becomes 0.00, which Ctrl_Version later rejects
                                            ' because it is below the minimum.
                                            FirmwareLoMatch(ListBox1.Items.Count - 1) = Byte.Parse(chaine.Substring(19, 2), NumberStyles.HexNumber)
                                            FirmwareHiMatch(ListBox1.Items.Count - 1) = Byte.Parse(chaine.Substring(17, 2), NumberStyles.HexNumber)
                                        Catch ex As Exception
                                            FirmwareLoMatch(ListBox1.Items.Count - 1) = 0
                                            FirmwareHiMatch(ListBox1.Items.Count - 1) = 0
                                        End Try

                                    End If
                                Else
                                    If Not chaine.Substring(1, 2) = "00" Then
                                        ListBox1.Items.Add(LG_Slave(LG_Sel) & " : " & mac_S)
                                        ListPortDeviceMatch(ListBox1.Items.Count - 1) = ListPortName(i)
                                        MACDeviceMatch(ListBox1.Items.Count - 1) = mac_S

                                        FirmwareIDDeviceMatch(ListBox1.Items.Count - 1) = chaine.Substring(21, 1)
                                        Try
                                            FirmwareLoMatch(ListBox1.Items.Count - 1) = Byte.Parse(chaine.Substring(19, 2), NumberStyles.HexNumber)
                                            FirmwareHiMatch(ListBox1.Items.Count - 1) = Byte.Parse(chaine.Substring(17, 2), NumberStyles.HexNumber)

                                        Catch ex As Exception
                                            FirmwareLoMatch(ListBox1.Items.Count - 1) = 0
                                            FirmwareHiMatch(ListBox1.Items.Count - 1) = 0
                                        End Try
                                    End If
                                End If
                            End If
                        End If
                    End If

                    SerialPort1.Close()

                Catch ex As Exception
                    ' Any failure on one port (busy, missing, I/O error) closes it and moves on to
                    ' the next port, so a single bad port does not stop the scan.
                    If SerialPort1.IsOpen Then SerialPort1.Close()
                End Try
                Thread.Sleep(10)
            Next
        End If

        ' Next and WriteMAC are enabled only when at least one module was found, and the first one
        ' is preselected.
        If ListBox1.Items.Count > 0 Then
            But_Next.Enabled = True
            ListBox1.SelectedIndex = 0
            But_WriteMAC.Enabled = True
        Else
            But_Next.Enabled = False
            But_WriteMAC.Enabled = False

        End If

    End Sub
#End Region

    Private Sub But_SearchModules_Click(sender As Object, e As EventArgs) Handles But_SearchModules.Click


        Rechercher_Module()

    End Sub


    ''' <summary>
    ''' A single Next button drives the wizard. Each block tests which panel is visible. The Page0
    ''' block comes last so that a switch to Page1 or Page3 in this same click is not handled again
    ''' by the Page2/Page3 blocks above it.
    ''' </summary>
    Private Sub But_Associer_Click(sender As Object, e As EventArgs) Handles But_Next.Click

        ' A master found over USB first goes to Page2 for pairing parameters. A slave pairs
        ' directly from Page1.
        If Panel_Page1.Visible AndAlso GZ_sel = 0 Then
            Panel_Page1.Visible = False
            Panel_Page2.Visible = True

            Label2.Text = LG_Pairing_Params(LG_Sel)
            But_Next.Text = LG_Pairing(LG_Sel)
            But_Back.Visible = True
            Panel_MAC.Visible = False
        Else
            If T_IP4.Visible Then

                IP_ValueChanged()

                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).IP = "0.0.0.0" Then
                    MsgBox(LG_MvsIP(LG_Sel), MsgBoxStyle.Critical, LG_Erreur(LG_Sel))
                    Exit Sub
                End If

                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Port = Num_Port.Value
                If form_instancied Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).RF_Canal = Num_CanalRF.Value
                End If
            End If


            ' -1 means the firmware was refused. 0 and 1 both allow pairing, and 1 only adds an
            ' update warning.
            Dim Ind_FW As Integer = -1

            If Panel_Page2.Visible OrElse (Panel_Page1.Visible AndAlso GZ_sel > 0) Then


                Dim mac_a = MACDeviceMatch(ListBox1.SelectedIndex).Replace(":", "")

                ' Twelve hex digits fit easily in a ULong. This is the value compared against
                ' every stored Priz MAC.
                Dim mac_int As ULong = Convert.ToUInt64(mac_a, 16)

                Ind_FW = Ctrl_Version(FirmwareIDDeviceMatch(ListBox1.SelectedIndex), FirmwareHiMatch(ListBox1.SelectedIndex), FirmwareLoMatch(ListBox1.SelectedIndex))

                If Ind_FW = -1 Then Exit Sub

                InfoModuleElec.Visible = False
                Panel_HowToInstallPush.Visible = False


                If Ctrl_MAC(mac_int) = False Then Exit Sub


                ' The port is reused from the scan with its 115200 baud setting and reopened on
                ' the chosen module's port after a 100 ms pause.
                Try
                    If SerialPort1.IsOpen Then
                        SerialPort1.Close()
                        Thread.Sleep(100)
                    End If


                    SerialPort1.PortName = ListPortDeviceMatch(ListBox1.SelectedIndex)
                    SerialPort1.Open()
                    ' Sends the association frame up to three times, waiting 150 ms after each
                    ' attempt. Only an exact "#OK" plus LF counts as success, and it commits the
                    ' pairing through Pairing_Ok.
                    For i = 0 To 2

                        SerialPort1.DiscardInBuffer()
                        ComUSB_Send_Association(SerialPort1, ResGZ_sel, GroupGZ_sel, GZ_sel)
                        Thread.Sleep(150)

                        If SerialPort1.BytesToRead > 0 Then

                            Dim chaine As String
                            chaine = SerialPort1.ReadExisting

                            If chaine = "#OK" & vbLf Then
                                SerialPort1.Close()

                                Pairing_Ok(mac_int, FirmwareIDDeviceMatch(ListBox1.SelectedIndex), FirmwareHiMatch(ListBox1.SelectedIndex), FirmwareLoMatch(ListBox1.SelectedIndex), Ind_FW)

                                Exit Sub
                            End If
                        End If
                    Next
                Catch ex As Exception
                End Try

                'on est pas sûr qu'il soit arrivé, mais de toute façon on a rien a se mettre sous la dent a côté...

                MsgBox(LG_Pairing_Err(LG_Sel), MsgBoxStyle.Critical)

                ' This point is reached after three failed attempts or after an exception. The
                ' user is told that pairing failed and the form stays open.
                SerialPort1.Close()
            End If

            If Panel_Page3.Visible Then

                ' The RF path uses the MAC and firmware held in RF_str_MAC, FirmwareIndix,
                ' FirmwareHi and FirmwareLo instead of the ListBox arrays.
                Dim mac_int As ULong = Convert.ToUInt64(RF_str_MAC.Replace(":", ""), 16)

                If Not Is_Accessory Then
                    Ind_FW = Ctrl_Version(FirmwareIndix, FirmwareHi, FirmwareLo)
                    If Ind_FW <> -1 Then
                        If Ctrl_MAC(mac_int) = True Then
                            Pairing_Ok(mac_int, FirmwareIndix, FirmwareHi, FirmwareLo, Ind_FW)
                        Else
                            ' A refused version or a duplicate MAC closes the dialog with OK and
                            ' stores nothing.
                            Me.DialogResult = DialogResult.OK
                        End If
                    Else
                        Me.DialogResult = DialogResult.OK
                    End If
                Else
                    ' Accessories skip the firmware check and are only tested against existing
                    ' accessory MACs.
                    If Ctrl_MAC_Accessory(mac_int) = True Then
                        Add_Accessory(mac_int, FirmwareIndix, FirmwareHi, FirmwareLo, Accessoty_type)
                    Else
                        Me.DialogResult = DialogResult.OK
                    End If
                End If

            End If


            If (Panel_Page0.Visible = True) Then

                But_Next.Text = LG_Pairing(LG_Sel)
                Panel_Page0.Visible = False
                If (RadioButton_Ass_USB.Checked = True) Then
                    Panel_Page1.Visible = True
                    Aff_Ip(RGZ(ResGZ_sel).Groups(GroupGZ_sel).IP)
                    Num_Port.Value = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Port
                    Rechercher_Module()
                    InfoModuleElec.Visible = False
                    Panel_HowToInstallPush.Visible = False
                Else
                    ' RF pairing waits on Timer1 with Pairing_Reset set to 1. Next is disabled
                    ' here so that Page3 cannot be submitted immediately, and the form shows how
                    ' to trigger the module.
                    Panel_Page3.Visible = True

                    But_Next.Enabled = False
                    But_Quit.Enabled = True
                    Pairing_Reset = 1
                    Timer1.Start()
                    InfoModuleElec.Visible = True
                    Panel_HowToInstallPush.Visible = True
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns -1 for an unknown ID or firmware below the minimum (2.05 for masters, 2.03 for
    ''' slaves), 1 when it is older than the catalogue version, and 0 otherwise. The user is told
    ''' about -1 and 1.
    ''' </summary>
    Private Function Ctrl_Version(ID As String, Ver_Hi As Byte, Ver_Lo As Byte) As Integer

        Dim firmware_str As String
        ' Builds "hi.lo" with lo padded to two digits: Hi=2 and Lo=5 give "2. 5", which becomes
        ' "2.05". The comparisons below compare these strings, not numbers.
        firmware_str = String.Format("{0}.{1,2}", Ver_Hi, Ver_Lo).Replace(" ", "0")

        Dim v As Integer = -1

        If GZ_sel = 0 Then
            Select Case ID
                Case "A"
                    If firmware_str >= "2.05" Then
                        ' Get_Firmware_Version returns "0.00" when there is no catalogue entry, so
                        ' no version compares lower and v becomes 0.
                        If (firmware_str < Get_Firmware_Version("MASTER_A")) Then
                            v = 1
                        Else
                            v = 0
                        End If
                    End If
                Case "B"
                    If firmware_str >= "2.05" Then
                        If (firmware_str < Get_Firmware_Version("MASTER_B")) Then
                            v = 1
                        Else
                            v = 0
                        End If
                    End If
            End Select
        Else
            Select Case ID
                Case "A"
                    If firmware_str >= "2.03" Then
                        If (firmware_str < Get_Firmware_Version("SLAVE_A")) Then
                            v = 1
                        Else
                            v = 0
                        End If
                    End If
                Case "B"
                    If firmware_str >= "2.03" Then
                        If (firmware_str < Get_Firmware_Version("SLAVE_B")) Then
                            v = 1
                        Else
                            v = 0
                        End If
                    End If

            End Select
        End If

        If (v = -1) Then
            MsgBox(LG_Err_Pairing_Version1(LG_Sel), MsgBoxStyle.Critical)
        ElseIf v = 1 Then
            MsgBox(LG_Pairing_Req_Update(LG_Sel), MsgBoxStyle.Exclamation)
        End If

        Return v

    End Function

    ''' <summary>
    ''' Looks up the first Firmware entry with this exact name. A version that is not exactly four
    ''' characters long is treated like a missing entry and gives "0.00".
    ''' </summary>
    Public Function Get_Firmware_Version(nom As String) As String

        Get_Firmware_Version = "0.00"

        If Firmware_Count > 0 Then
            For i1 = 0 To Firmware_Count - 1
                If nom = Firmware(i1).Name Then
                    If Firmware(i1).Version.Length = 4 Then
                        Get_Firmware_Version = Firmware(i1).Version
                    End If
                    Exit Function
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Returns False and shows the full path of the first module in any resource or group that
    ''' already holds this MAC. The slot being paired is skipped, so re-pairing the same module
    ''' there is allowed.
    ''' </summary>
    Private Function Ctrl_MAC(mac As ULong) As Boolean

        If RGZ_Count > 0 Then
            For i = 0 To RGZ_Count - 1
                If RGZ(i).Groups_Count > 0 Then
                    For i1 = 0 To RGZ(i).Groups_Count - 1
                        If RGZ(i).Groups(i1).Priz_Count > 0 Then
                            For i2 = 0 To RGZ(i).Groups(i1).Priz_Count - 1
                                If i = ResGZ_sel AndAlso i1 = GroupGZ_sel AndAlso i2 = GZ_sel Then

                                Else
                                    If RGZ(i).Groups(i1).Priz(i2).MAC = mac Then

                                        Dim b = RGZ(i).Name & " • " & RGZ(i).Groups(i1).Name
                                        ' Location_Index is 1-based, and 0 means the module has no
                                        ' location, so the location is left out of the message.
                                        If RGZ(i).Groups(i1).Priz(i2).Location_Index > 0 Then
                                            b = b & " • " & RGZ(i).Groups(i1).Location(RGZ(i).Groups(i1).Priz(i2).Location_Index - 1).Name
                                        End If

                                        b = b & " • " & RGZ(i).Groups(i1).Priz(i2).Name

                                        MsgBox(LG_Err_Pairing_Exist(LG_Sel) & b, MsgBoxStyle.Critical, LG_Attention(LG_Sel))
                                        Return False
                                    End If
                                End If

                            Next
                        End If
                    Next
                End If
            Next

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks accessory MACs across all resources and groups, with no slot excluded. A duplicate is
    ''' reported by resource and group only.
    ''' </summary>
    Private Function Ctrl_MAC_Accessory(mac As ULong) As Boolean

        If RGZ_Count > 0 Then
            For i = 0 To RGZ_Count - 1
                If RGZ(i).Groups_Count > 0 Then
                    For i1 = 0 To RGZ(i).Groups_Count - 1
                        If RGZ(i).Groups(i1).Accessory_Count > 0 Then
                            For i2 = 0 To RGZ(i).Groups(i1).Accessory_Count - 1
                                If RGZ(i).Groups(i1).Accessory(i2).MAC = mac Then

                                    Dim b = RGZ(i).Name & " • " & RGZ(i).Groups(i1).Name
                                    MsgBox(LG_Err_Pairing_Accessory_Exist(LG_Sel) & b, MsgBoxStyle.Critical, LG_Attention(LG_Sel))
                                    Return False
                                End If

                            Next
                        End If
                    Next
                End If
            Next

        End If

        Return True

    End Function

End Class
