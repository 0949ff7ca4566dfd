<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Statut
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Variable requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Statut))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.Pic_MovingSearchLANWAN = New System.Windows.Forms.PictureBox()
        Me.Pic_MovingStatus = New System.Windows.Forms.PictureBox()
        Me.L_GZ_State3 = New System.Windows.Forms.Label()
        Me.L_Statut_Avance = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PanelTrame = New System.Windows.Forms.Panel()
        Me.L_Date = New System.Windows.Forms.Label()
        Me.L_DateGZ = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.L_RSSI = New System.Windows.Forms.Label()
        Me.L_RSSI_lbl = New System.Windows.Forms.Label()
        Me.Pic_Send = New System.Windows.Forms.PictureBox()
        Me.L_Firmware = New System.Windows.Forms.Label()
        Me.L_REQ_RF = New System.Windows.Forms.Label()
        Me.L_Trame_RF = New System.Windows.Forms.Label()
        Me.L_Res_RF = New System.Windows.Forms.Label()
        Me.L_Res_Transaction = New System.Windows.Forms.Label()
        Me.L_GZ_Version = New System.Windows.Forms.Label()
        Me.L_GZ_State2 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.But_Quit = New System.Windows.Forms.Button()
        Me.But_Plus = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.L_GZ_State = New System.Windows.Forms.Label()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.L_GZ_Mode = New System.Windows.Forms.Label()
        Me.L_USB_Status = New System.Windows.Forms.Label()
        Me.Panel_Header.SuspendLayout()
        CType(Me.Pic_MovingSearchLANWAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_MovingStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.PanelTrame.SuspendLayout()
        CType(Me.Pic_Send, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'BackgroundWorker1
        '
        '
        'Timer2
        '
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.Pic_MovingSearchLANWAN)
        Me.Panel_Header.Controls.Add(Me.Pic_MovingStatus)
        Me.Panel_Header.Controls.Add(Me.L_GZ_State3)
        Me.Panel_Header.Controls.Add(Me.L_Statut_Avance)
        Me.Panel_Header.Controls.Add(Me.Panel11)
        Me.Panel_Header.Controls.Add(Me.Panel13)
        Me.Panel_Header.Controls.Add(Me.Panel1)
        Me.Panel_Header.Controls.Add(Me.Panel7)
        Me.Panel_Header.Controls.Add(Me.Panel9)
        Me.Panel_Header.Controls.Add(Me.Panel17)
        Me.Panel_Header.Controls.Add(Me.PanelTrame)
        Me.Panel_Header.Controls.Add(Me.L_GZ_State2)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.But_Plus)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Controls.Add(Me.L_GZ_State)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.L_GZ_Mode)
        Me.Panel_Header.Controls.Add(Me.L_USB_Status)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(360, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'Pic_MovingSearchLANWAN
        '
        Me.Pic_MovingSearchLANWAN.Image = Global.WindowsApplication1.My.Resources.Resources.link_01_01
        Me.Pic_MovingSearchLANWAN.Location = New System.Drawing.Point(111, 162)
        Me.Pic_MovingSearchLANWAN.Name = "Pic_MovingSearchLANWAN"
        Me.Pic_MovingSearchLANWAN.Size = New System.Drawing.Size(150, 20)
        Me.Pic_MovingSearchLANWAN.TabIndex = 78
        Me.Pic_MovingSearchLANWAN.TabStop = False
        Me.Pic_MovingSearchLANWAN.Visible = False
        '
        'Pic_MovingStatus
        '
        Me.Pic_MovingStatus.Image = Global.WindowsApplication1.My.Resources.Resources.live_01_01
        Me.Pic_MovingStatus.Location = New System.Drawing.Point(111, 55)
        Me.Pic_MovingStatus.Name = "Pic_MovingStatus"
        Me.Pic_MovingStatus.Size = New System.Drawing.Size(150, 20)
        Me.Pic_MovingStatus.TabIndex = 77
        Me.Pic_MovingStatus.TabStop = False
        '
        'L_GZ_State3
        '
        Me.L_GZ_State3.BackColor = System.Drawing.Color.Transparent
        Me.L_GZ_State3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.L_GZ_State3.ForeColor = System.Drawing.Color.White
        Me.L_GZ_State3.Location = New System.Drawing.Point(8, 375)
        Me.L_GZ_State3.Name = "L_GZ_State3"
        Me.L_GZ_State3.Size = New System.Drawing.Size(348, 18)
        Me.L_GZ_State3.TabIndex = 76
        Me.L_GZ_State3.Text = "-"
        Me.L_GZ_State3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Statut_Avance
        '
        Me.L_Statut_Avance.BackColor = System.Drawing.Color.Transparent
        Me.L_Statut_Avance.ForeColor = System.Drawing.Color.White
        Me.L_Statut_Avance.Location = New System.Drawing.Point(53, 408)
        Me.L_Statut_Avance.Name = "L_Statut_Avance"
        Me.L_Statut_Avance.Size = New System.Drawing.Size(271, 13)
        Me.L_Statut_Avance.TabIndex = 75
        Me.L_Statut_Avance.Text = "Statut avancé"
        Me.L_Statut_Avance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Controls.Add(Me.Label3)
        Me.Panel11.Location = New System.Drawing.Point(5, 272)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(465, 30)
        Me.Panel11.TabIndex = 72
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel12.Location = New System.Drawing.Point(18, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(30, 30)
        Me.Panel12.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(49, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(301, 30)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Etat du module"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Transparent
        Me.Panel13.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_b
        Me.Panel13.Location = New System.Drawing.Point(5, 271)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(465, 15)
        Me.Panel13.TabIndex = 71
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(5, 183)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(465, 30)
        Me.Panel1.TabIndex = 70
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel6.Location = New System.Drawing.Point(18, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(30, 30)
        Me.Panel6.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(49, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(301, 30)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Mode"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_b
        Me.Panel7.Location = New System.Drawing.Point(5, 192)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(465, 15)
        Me.Panel7.TabIndex = 69
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.Panel16)
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Location = New System.Drawing.Point(5, 77)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(465, 30)
        Me.Panel9.TabIndex = 68
        '
        'Panel16
        '
        Me.Panel16.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel16.Location = New System.Drawing.Point(18, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(30, 30)
        Me.Panel16.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(49, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(301, 30)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Etat du module"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.fd_b
        Me.Panel17.Location = New System.Drawing.Point(5, 82)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(465, 15)
        Me.Panel17.TabIndex = 67
        '
        'PanelTrame
        '
        Me.PanelTrame.BackColor = System.Drawing.Color.Transparent
        Me.PanelTrame.Controls.Add(Me.L_Date)
        Me.PanelTrame.Controls.Add(Me.L_DateGZ)
        Me.PanelTrame.Controls.Add(Me.Panel14)
        Me.PanelTrame.Controls.Add(Me.L_RSSI)
        Me.PanelTrame.Controls.Add(Me.L_RSSI_lbl)
        Me.PanelTrame.Controls.Add(Me.Pic_Send)
        Me.PanelTrame.Controls.Add(Me.L_Firmware)
        Me.PanelTrame.Controls.Add(Me.L_REQ_RF)
        Me.PanelTrame.Controls.Add(Me.L_Trame_RF)
        Me.PanelTrame.Controls.Add(Me.L_Res_RF)
        Me.PanelTrame.Controls.Add(Me.L_Res_Transaction)
        Me.PanelTrame.Controls.Add(Me.L_GZ_Version)
        Me.PanelTrame.Location = New System.Drawing.Point(5, 428)
        Me.PanelTrame.Name = "PanelTrame"
        Me.PanelTrame.Size = New System.Drawing.Size(357, 152)
        Me.PanelTrame.TabIndex = 66
        '
        'L_Date
        '
        Me.L_Date.AutoEllipsis = True
        Me.L_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_Date.ForeColor = System.Drawing.Color.White
        Me.L_Date.Location = New System.Drawing.Point(149, 117)
        Me.L_Date.Name = "L_Date"
        Me.L_Date.Size = New System.Drawing.Size(199, 25)
        Me.L_Date.TabIndex = 68
        Me.L_Date.Text = "N/A"
        Me.L_Date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_DateGZ
        '
        Me.L_DateGZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_DateGZ.ForeColor = System.Drawing.Color.White
        Me.L_DateGZ.Location = New System.Drawing.Point(3, 117)
        Me.L_DateGZ.Name = "L_DateGZ"
        Me.L_DateGZ.Size = New System.Drawing.Size(141, 25)
        Me.L_DateGZ.TabIndex = 67
        Me.L_DateGZ.Text = "Date du module"
        Me.L_DateGZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel14.Location = New System.Drawing.Point(146, 10)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(1, 128)
        Me.Panel14.TabIndex = 66
        '
        'L_RSSI
        '
        Me.L_RSSI.BackColor = System.Drawing.Color.Transparent
        Me.L_RSSI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_RSSI.ForeColor = System.Drawing.Color.White
        Me.L_RSSI.Location = New System.Drawing.Point(150, 35)
        Me.L_RSSI.Name = "L_RSSI"
        Me.L_RSSI.Size = New System.Drawing.Size(199, 25)
        Me.L_RSSI.TabIndex = 65
        Me.L_RSSI.Text = "N/A"
        Me.L_RSSI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_RSSI_lbl
        '
        Me.L_RSSI_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_RSSI_lbl.ForeColor = System.Drawing.Color.White
        Me.L_RSSI_lbl.Location = New System.Drawing.Point(3, 35)
        Me.L_RSSI_lbl.Name = "L_RSSI_lbl"
        Me.L_RSSI_lbl.Size = New System.Drawing.Size(141, 25)
        Me.L_RSSI_lbl.TabIndex = 64
        Me.L_RSSI_lbl.Text = "RSSI"
        Me.L_RSSI_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pic_Send
        '
        Me.Pic_Send.BackColor = System.Drawing.Color.Gainsboro
        Me.Pic_Send.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_Send.Location = New System.Drawing.Point(64, 70)
        Me.Pic_Send.Name = "Pic_Send"
        Me.Pic_Send.Size = New System.Drawing.Size(10, 10)
        Me.Pic_Send.TabIndex = 59
        Me.Pic_Send.TabStop = False
        '
        'L_Firmware
        '
        Me.L_Firmware.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_Firmware.ForeColor = System.Drawing.Color.White
        Me.L_Firmware.Location = New System.Drawing.Point(3, 7)
        Me.L_Firmware.Name = "L_Firmware"
        Me.L_Firmware.Size = New System.Drawing.Size(141, 25)
        Me.L_Firmware.TabIndex = 12
        Me.L_Firmware.Text = "Firmware"
        Me.L_Firmware.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_REQ_RF
        '
        Me.L_REQ_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_REQ_RF.ForeColor = System.Drawing.Color.White
        Me.L_REQ_RF.Location = New System.Drawing.Point(3, 91)
        Me.L_REQ_RF.Name = "L_REQ_RF"
        Me.L_REQ_RF.Size = New System.Drawing.Size(141, 25)
        Me.L_REQ_RF.TabIndex = 63
        Me.L_REQ_RF.Text = "Requêtes RF"
        Me.L_REQ_RF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Trame_RF
        '
        Me.L_Trame_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_Trame_RF.ForeColor = System.Drawing.Color.White
        Me.L_Trame_RF.Location = New System.Drawing.Point(3, 63)
        Me.L_Trame_RF.Name = "L_Trame_RF"
        Me.L_Trame_RF.Size = New System.Drawing.Size(141, 25)
        Me.L_Trame_RF.TabIndex = 62
        Me.L_Trame_RF.Text = "Trames RF"
        Me.L_Trame_RF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Res_RF
        '
        Me.L_Res_RF.AutoEllipsis = True
        Me.L_Res_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_Res_RF.ForeColor = System.Drawing.Color.White
        Me.L_Res_RF.Location = New System.Drawing.Point(150, 63)
        Me.L_Res_RF.Name = "L_Res_RF"
        Me.L_Res_RF.Size = New System.Drawing.Size(199, 25)
        Me.L_Res_RF.TabIndex = 60
        Me.L_Res_RF.Text = "N/A"
        Me.L_Res_RF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Res_Transaction
        '
        Me.L_Res_Transaction.AutoEllipsis = True
        Me.L_Res_Transaction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_Res_Transaction.ForeColor = System.Drawing.Color.White
        Me.L_Res_Transaction.Location = New System.Drawing.Point(150, 91)
        Me.L_Res_Transaction.Name = "L_Res_Transaction"
        Me.L_Res_Transaction.Size = New System.Drawing.Size(199, 25)
        Me.L_Res_Transaction.TabIndex = 61
        Me.L_Res_Transaction.Text = "N/A"
        Me.L_Res_Transaction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_GZ_Version
        '
        Me.L_GZ_Version.BackColor = System.Drawing.Color.Transparent
        Me.L_GZ_Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_GZ_Version.ForeColor = System.Drawing.Color.White
        Me.L_GZ_Version.Location = New System.Drawing.Point(150, 7)
        Me.L_GZ_Version.Name = "L_GZ_Version"
        Me.L_GZ_Version.Size = New System.Drawing.Size(199, 25)
        Me.L_GZ_Version.TabIndex = 16
        Me.L_GZ_Version.Text = "N/A"
        Me.L_GZ_Version.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_GZ_State2
        '
        Me.L_GZ_State2.BackColor = System.Drawing.Color.Transparent
        Me.L_GZ_State2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.L_GZ_State2.ForeColor = System.Drawing.Color.White
        Me.L_GZ_State2.Location = New System.Drawing.Point(8, 349)
        Me.L_GZ_State2.Name = "L_GZ_State2"
        Me.L_GZ_State2.Size = New System.Drawing.Size(348, 18)
        Me.L_GZ_State2.TabIndex = 65
        Me.L_GZ_State2.Text = "-"
        Me.L_GZ_State2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_Quit)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(355, 53)
        Me.Panel18.TabIndex = 52
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(355, 1)
        Me.Panel10.TabIndex = 50
        '
        'But_Quit
        '
        Me.But_Quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Quit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_Quit.FlatAppearance.BorderSize = 0
        Me.But_Quit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Quit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Quit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Quit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.But_Quit.ForeColor = System.Drawing.Color.White
        Me.But_Quit.Image = Global.WindowsApplication1.My.Resources.Resources.p_deny
        Me.But_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Quit.Location = New System.Drawing.Point(0, 0)
        Me.But_Quit.Name = "But_Quit"
        Me.But_Quit.Size = New System.Drawing.Size(355, 53)
        Me.But_Quit.TabIndex = 8
        Me.But_Quit.TabStop = False
        Me.But_Quit.Text = "Annuler"
        Me.But_Quit.UseVisualStyleBackColor = False
        '
        'But_Plus
        '
        Me.But_Plus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Plus.BackColor = System.Drawing.Color.Transparent
        Me.But_Plus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.But_Plus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Plus.FlatAppearance.BorderSize = 0
        Me.But_Plus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Plus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.But_Plus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Plus.Location = New System.Drawing.Point(330, 405)
        Me.But_Plus.Name = "But_Plus"
        Me.But_Plus.Size = New System.Drawing.Size(24, 24)
        Me.But_Plus.TabIndex = 64
        Me.But_Plus.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(5, 639)
        Me.Panel8.TabIndex = 40
        '
        'L_GZ_State
        '
        Me.L_GZ_State.BackColor = System.Drawing.Color.Transparent
        Me.L_GZ_State.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.L_GZ_State.ForeColor = System.Drawing.Color.White
        Me.L_GZ_State.Location = New System.Drawing.Point(8, 312)
        Me.L_GZ_State.Name = "L_GZ_State"
        Me.L_GZ_State.Size = New System.Drawing.Size(348, 28)
        Me.L_GZ_State.TabIndex = 15
        Me.L_GZ_State.Text = "OFF"
        Me.L_GZ_State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'L_Title
        '
        Me.L_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title.ForeColor = System.Drawing.Color.White
        Me.L_Title.Location = New System.Drawing.Point(8, 9)
        Me.L_Title.Name = "L_Title"
        Me.L_Title.Size = New System.Drawing.Size(348, 44)
        Me.L_Title.TabIndex = 7
        Me.L_Title.Text = "---"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_GZ_Mode
        '
        Me.L_GZ_Mode.BackColor = System.Drawing.Color.Transparent
        Me.L_GZ_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.L_GZ_Mode.ForeColor = System.Drawing.Color.White
        Me.L_GZ_Mode.Location = New System.Drawing.Point(8, 230)
        Me.L_GZ_Mode.Name = "L_GZ_Mode"
        Me.L_GZ_Mode.Size = New System.Drawing.Size(348, 18)
        Me.L_GZ_Mode.TabIndex = 14
        Me.L_GZ_Mode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_USB_Status
        '
        Me.L_USB_Status.BackColor = System.Drawing.Color.Transparent
        Me.L_USB_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.L_USB_Status.ForeColor = System.Drawing.Color.White
        Me.L_USB_Status.Location = New System.Drawing.Point(8, 114)
        Me.L_USB_Status.Name = "L_USB_Status"
        Me.L_USB_Status.Size = New System.Drawing.Size(348, 44)
        Me.L_USB_Status.TabIndex = 13
        Me.L_USB_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form_Statut
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(430, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Statut"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        CType(Me.Pic_MovingSearchLANWAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_MovingStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.PanelTrame.ResumeLayout(False)
        CType(Me.Pic_Send, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents But_Quit As System.Windows.Forms.Button
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents L_GZ_Version As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents L_GZ_State As System.Windows.Forms.Label
    Friend WithEvents L_Firmware As System.Windows.Forms.Label
    Friend WithEvents L_GZ_Mode As System.Windows.Forms.Label
    Friend WithEvents L_USB_Status As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Pic_Send As System.Windows.Forms.PictureBox
    Friend WithEvents L_Res_RF As System.Windows.Forms.Label
    Friend WithEvents L_Res_Transaction As System.Windows.Forms.Label
    Friend WithEvents L_Trame_RF As System.Windows.Forms.Label
    Friend WithEvents L_REQ_RF As System.Windows.Forms.Label
    Friend WithEvents But_Plus As System.Windows.Forms.Button
    Friend WithEvents L_GZ_State2 As System.Windows.Forms.Label
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents PanelTrame As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents L_Statut_Avance As System.Windows.Forms.Label
    Friend WithEvents L_RSSI_lbl As System.Windows.Forms.Label
    Friend WithEvents L_RSSI As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents L_GZ_State3 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Pic_MovingStatus As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_MovingSearchLANWAN As System.Windows.Forms.PictureBox
    Friend WithEvents L_Date As System.Windows.Forms.Label
    Friend WithEvents L_DateGZ As System.Windows.Forms.Label
End Class
