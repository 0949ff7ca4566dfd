<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Conso_Live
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Conso_Live))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Panel_Header_Triphase = New System.Windows.Forms.Panel()
        Me.Panel_PhaseC = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.L_PhaseC_Cos = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.L_PhaseC_Current = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.L_PhaseC_Volts = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.L_PhaseC_VA = New System.Windows.Forms.Label()
        Me.L_PhaseC_var = New System.Windows.Forms.Label()
        Me.L_PhaseC_kWh = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.L_PhaseC_Title = New System.Windows.Forms.Label()
        Me.Panel_PhaseB = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.L_PhaseB_Cos = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.L_PhaseB_Current = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.L_PhaseB_Volts = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.L_PhaseB_VA = New System.Windows.Forms.Label()
        Me.L_PhaseB_var = New System.Windows.Forms.Label()
        Me.L_PhaseB_kWh = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.L_PhaseB_Title = New System.Windows.Forms.Label()
        Me.Panel_PhaseA = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.L_PhaseA_Cos = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.L_PhaseA_Current = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.L_PhaseA_Volts = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.L_PhaseA_VA = New System.Windows.Forms.Label()
        Me.L_PhaseA_var = New System.Windows.Forms.Label()
        Me.L_PhaseA_kWh = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.L_PhaseA_Title = New System.Windows.Forms.Label()
        Me.Pic_MovingStatusTriphase = New System.Windows.Forms.PictureBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.L_Mode_Triphase = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.L_Frequency = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.L_Total_Reactive = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.L_Total_Apparent = New System.Windows.Forms.Label()
        Me.L_Total_Active = New System.Windows.Forms.Label()
        Me.L_Out_Triphase = New System.Windows.Forms.Label()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.L_Conso_GZ_Statut_Triphase = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.L_Conso_StatutCom_Triphase = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.L_Connexion_Statut_Triphase = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.L_Title_Triphase = New System.Windows.Forms.Label()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.Pic_MovingStatus = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.L_Conso_kWh_Title = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.L_Kwh = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.wattstxt = New System.Windows.Forms.Label()
        Me.L_Watt = New System.Windows.Forms.Label()
        Me.L_Out = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.L_Conso_GZ_Statut = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.L_Conso_StatutCom = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.L_Connexion_Statut = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.But_Quit = New System.Windows.Forms.Button()
        Me.Panel_Header_Triphase.SuspendLayout()
        Me.Panel_PhaseC.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_PhaseB.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_PhaseA.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_MovingStatusTriphase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel_Header.SuspendLayout()
        CType(Me.Pic_MovingStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel_Header_Triphase
        '
        Me.Panel_Header_Triphase.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header_Triphase.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header_Triphase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header_Triphase.Controls.Add(Me.Panel_PhaseC)
        Me.Panel_Header_Triphase.Controls.Add(Me.Panel_PhaseB)
        Me.Panel_Header_Triphase.Controls.Add(Me.Panel_PhaseA)
        Me.Panel_Header_Triphase.Controls.Add(Me.Pic_MovingStatusTriphase)
        Me.Panel_Header_Triphase.Controls.Add(Me.Panel17)
        Me.Panel_Header_Triphase.Controls.Add(Me.L_Out_Triphase)
        Me.Panel_Header_Triphase.Controls.Add(Me.Panel19)
        Me.Panel_Header_Triphase.Controls.Add(Me.Panel21)
        Me.Panel_Header_Triphase.Controls.Add(Me.Panel22)
        Me.Panel_Header_Triphase.Controls.Add(Me.L_Connexion_Statut_Triphase)
        Me.Panel_Header_Triphase.Controls.Add(Me.Panel24)
        Me.Panel_Header_Triphase.Controls.Add(Me.L_Title_Triphase)
        Me.Panel_Header_Triphase.Controls.Add(Me.Panel27)
        Me.Panel_Header_Triphase.Location = New System.Drawing.Point(258, 0)
        Me.Panel_Header_Triphase.Name = "Panel_Header_Triphase"
        Me.Panel_Header_Triphase.Size = New System.Drawing.Size(247, 586)
        Me.Panel_Header_Triphase.TabIndex = 40
        '
        'Panel_PhaseC
        '
        Me.Panel_PhaseC.BackColor = System.Drawing.Color.Transparent
        Me.Panel_PhaseC.Controls.Add(Me.Label38)
        Me.Panel_PhaseC.Controls.Add(Me.L_PhaseC_Cos)
        Me.Panel_PhaseC.Controls.Add(Me.Label40)
        Me.Panel_PhaseC.Controls.Add(Me.L_PhaseC_Current)
        Me.Panel_PhaseC.Controls.Add(Me.Label42)
        Me.Panel_PhaseC.Controls.Add(Me.L_PhaseC_Volts)
        Me.Panel_PhaseC.Controls.Add(Me.Label44)
        Me.Panel_PhaseC.Controls.Add(Me.Label45)
        Me.Panel_PhaseC.Controls.Add(Me.Label46)
        Me.Panel_PhaseC.Controls.Add(Me.L_PhaseC_VA)
        Me.Panel_PhaseC.Controls.Add(Me.L_PhaseC_var)
        Me.Panel_PhaseC.Controls.Add(Me.L_PhaseC_kWh)
        Me.Panel_PhaseC.Controls.Add(Me.PictureBox4)
        Me.Panel_PhaseC.Controls.Add(Me.L_PhaseC_Title)
        Me.Panel_PhaseC.Location = New System.Drawing.Point(7, 346)
        Me.Panel_PhaseC.Name = "Panel_PhaseC"
        Me.Panel_PhaseC.Size = New System.Drawing.Size(237, 80)
        Me.Panel_PhaseC.TabIndex = 82
        '
        'Label38
        '
        Me.Label38.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(193, 60)
        Me.Label38.Margin = New System.Windows.Forms.Padding(3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(36, 16)
        Me.Label38.TabIndex = 105
        Me.Label38.Text = "Cosφ"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseC_Cos
        '
        Me.L_PhaseC_Cos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseC_Cos.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseC_Cos.ForeColor = System.Drawing.Color.White
        Me.L_PhaseC_Cos.Location = New System.Drawing.Point(123, 60)
        Me.L_PhaseC_Cos.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseC_Cos.Name = "L_PhaseC_Cos"
        Me.L_PhaseC_Cos.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseC_Cos.TabIndex = 104
        Me.L_PhaseC_Cos.Text = "1.5°"
        Me.L_PhaseC_Cos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(193, 42)
        Me.Label40.Margin = New System.Windows.Forms.Padding(3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(36, 16)
        Me.Label40.TabIndex = 103
        Me.Label40.Text = "A"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseC_Current
        '
        Me.L_PhaseC_Current.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseC_Current.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseC_Current.ForeColor = System.Drawing.Color.White
        Me.L_PhaseC_Current.Location = New System.Drawing.Point(123, 42)
        Me.L_PhaseC_Current.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseC_Current.Name = "L_PhaseC_Current"
        Me.L_PhaseC_Current.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseC_Current.TabIndex = 102
        Me.L_PhaseC_Current.Text = "50.0"
        Me.L_PhaseC_Current.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(193, 24)
        Me.Label42.Margin = New System.Windows.Forms.Padding(3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(36, 16)
        Me.Label42.TabIndex = 101
        Me.Label42.Text = "V"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseC_Volts
        '
        Me.L_PhaseC_Volts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseC_Volts.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseC_Volts.ForeColor = System.Drawing.Color.White
        Me.L_PhaseC_Volts.Location = New System.Drawing.Point(123, 24)
        Me.L_PhaseC_Volts.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseC_Volts.Name = "L_PhaseC_Volts"
        Me.L_PhaseC_Volts.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseC_Volts.TabIndex = 100
        Me.L_PhaseC_Volts.Text = "220.0"
        Me.L_PhaseC_Volts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(72, 60)
        Me.Label44.Margin = New System.Windows.Forms.Padding(3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(36, 16)
        Me.Label44.TabIndex = 99
        Me.Label44.Text = "kVA"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(72, 42)
        Me.Label45.Margin = New System.Windows.Forms.Padding(3)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(36, 16)
        Me.Label45.TabIndex = 98
        Me.Label45.Text = "kvar"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(72, 24)
        Me.Label46.Margin = New System.Windows.Forms.Padding(3)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(36, 16)
        Me.Label46.TabIndex = 97
        Me.Label46.Text = "kW"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseC_VA
        '
        Me.L_PhaseC_VA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseC_VA.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseC_VA.ForeColor = System.Drawing.Color.White
        Me.L_PhaseC_VA.Location = New System.Drawing.Point(2, 60)
        Me.L_PhaseC_VA.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseC_VA.Name = "L_PhaseC_VA"
        Me.L_PhaseC_VA.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseC_VA.TabIndex = 96
        Me.L_PhaseC_VA.Text = "3.600"
        Me.L_PhaseC_VA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_PhaseC_var
        '
        Me.L_PhaseC_var.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseC_var.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseC_var.ForeColor = System.Drawing.Color.White
        Me.L_PhaseC_var.Location = New System.Drawing.Point(2, 42)
        Me.L_PhaseC_var.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseC_var.Name = "L_PhaseC_var"
        Me.L_PhaseC_var.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseC_var.TabIndex = 95
        Me.L_PhaseC_var.Text = "3.600"
        Me.L_PhaseC_var.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_PhaseC_kWh
        '
        Me.L_PhaseC_kWh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseC_kWh.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseC_kWh.ForeColor = System.Drawing.Color.White
        Me.L_PhaseC_kWh.Location = New System.Drawing.Point(2, 24)
        Me.L_PhaseC_kWh.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseC_kWh.Name = "L_PhaseC_kWh"
        Me.L_PhaseC_kWh.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseC_kWh.TabIndex = 94
        Me.L_PhaseC_kWh.Text = "3.600"
        Me.L_PhaseC_kWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.Location = New System.Drawing.Point(3, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(230, 2)
        Me.PictureBox4.TabIndex = 81
        Me.PictureBox4.TabStop = False
        '
        'L_PhaseC_Title
        '
        Me.L_PhaseC_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseC_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_PhaseC_Title.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.L_PhaseC_Title.ForeColor = System.Drawing.Color.White
        Me.L_PhaseC_Title.Location = New System.Drawing.Point(1, 4)
        Me.L_PhaseC_Title.Name = "L_PhaseC_Title"
        Me.L_PhaseC_Title.Size = New System.Drawing.Size(233, 16)
        Me.L_PhaseC_Title.TabIndex = 79
        Me.L_PhaseC_Title.Text = "Phase C"
        Me.L_PhaseC_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_PhaseB
        '
        Me.Panel_PhaseB.BackColor = System.Drawing.Color.Transparent
        Me.Panel_PhaseB.Controls.Add(Me.Label26)
        Me.Panel_PhaseB.Controls.Add(Me.L_PhaseB_Cos)
        Me.Panel_PhaseB.Controls.Add(Me.Label28)
        Me.Panel_PhaseB.Controls.Add(Me.L_PhaseB_Current)
        Me.Panel_PhaseB.Controls.Add(Me.Label30)
        Me.Panel_PhaseB.Controls.Add(Me.L_PhaseB_Volts)
        Me.Panel_PhaseB.Controls.Add(Me.Label32)
        Me.Panel_PhaseB.Controls.Add(Me.Label33)
        Me.Panel_PhaseB.Controls.Add(Me.Label34)
        Me.Panel_PhaseB.Controls.Add(Me.L_PhaseB_VA)
        Me.Panel_PhaseB.Controls.Add(Me.L_PhaseB_var)
        Me.Panel_PhaseB.Controls.Add(Me.L_PhaseB_kWh)
        Me.Panel_PhaseB.Controls.Add(Me.PictureBox3)
        Me.Panel_PhaseB.Controls.Add(Me.L_PhaseB_Title)
        Me.Panel_PhaseB.Location = New System.Drawing.Point(7, 264)
        Me.Panel_PhaseB.Name = "Panel_PhaseB"
        Me.Panel_PhaseB.Size = New System.Drawing.Size(237, 80)
        Me.Panel_PhaseB.TabIndex = 81
        '
        'Label26
        '
        Me.Label26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(193, 60)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(36, 16)
        Me.Label26.TabIndex = 105
        Me.Label26.Text = "Cosφ"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseB_Cos
        '
        Me.L_PhaseB_Cos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseB_Cos.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseB_Cos.ForeColor = System.Drawing.Color.White
        Me.L_PhaseB_Cos.Location = New System.Drawing.Point(123, 60)
        Me.L_PhaseB_Cos.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseB_Cos.Name = "L_PhaseB_Cos"
        Me.L_PhaseB_Cos.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseB_Cos.TabIndex = 104
        Me.L_PhaseB_Cos.Text = "1.5°"
        Me.L_PhaseB_Cos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(193, 42)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(36, 16)
        Me.Label28.TabIndex = 103
        Me.Label28.Text = "A"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseB_Current
        '
        Me.L_PhaseB_Current.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseB_Current.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseB_Current.ForeColor = System.Drawing.Color.White
        Me.L_PhaseB_Current.Location = New System.Drawing.Point(123, 42)
        Me.L_PhaseB_Current.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseB_Current.Name = "L_PhaseB_Current"
        Me.L_PhaseB_Current.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseB_Current.TabIndex = 102
        Me.L_PhaseB_Current.Text = "50.0"
        Me.L_PhaseB_Current.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(193, 24)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(36, 16)
        Me.Label30.TabIndex = 101
        Me.Label30.Text = "V"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseB_Volts
        '
        Me.L_PhaseB_Volts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseB_Volts.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseB_Volts.ForeColor = System.Drawing.Color.White
        Me.L_PhaseB_Volts.Location = New System.Drawing.Point(123, 24)
        Me.L_PhaseB_Volts.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseB_Volts.Name = "L_PhaseB_Volts"
        Me.L_PhaseB_Volts.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseB_Volts.TabIndex = 100
        Me.L_PhaseB_Volts.Text = "220.0"
        Me.L_PhaseB_Volts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(72, 60)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(36, 16)
        Me.Label32.TabIndex = 99
        Me.Label32.Text = "kVA"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(72, 42)
        Me.Label33.Margin = New System.Windows.Forms.Padding(3)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(36, 16)
        Me.Label33.TabIndex = 98
        Me.Label33.Text = "kvar"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(72, 24)
        Me.Label34.Margin = New System.Windows.Forms.Padding(3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(36, 16)
        Me.Label34.TabIndex = 97
        Me.Label34.Text = "kW"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseB_VA
        '
        Me.L_PhaseB_VA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseB_VA.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseB_VA.ForeColor = System.Drawing.Color.White
        Me.L_PhaseB_VA.Location = New System.Drawing.Point(2, 60)
        Me.L_PhaseB_VA.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseB_VA.Name = "L_PhaseB_VA"
        Me.L_PhaseB_VA.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseB_VA.TabIndex = 96
        Me.L_PhaseB_VA.Text = "3.600"
        Me.L_PhaseB_VA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_PhaseB_var
        '
        Me.L_PhaseB_var.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseB_var.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseB_var.ForeColor = System.Drawing.Color.White
        Me.L_PhaseB_var.Location = New System.Drawing.Point(2, 42)
        Me.L_PhaseB_var.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseB_var.Name = "L_PhaseB_var"
        Me.L_PhaseB_var.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseB_var.TabIndex = 95
        Me.L_PhaseB_var.Text = "3.600"
        Me.L_PhaseB_var.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_PhaseB_kWh
        '
        Me.L_PhaseB_kWh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseB_kWh.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseB_kWh.ForeColor = System.Drawing.Color.White
        Me.L_PhaseB_kWh.Location = New System.Drawing.Point(2, 24)
        Me.L_PhaseB_kWh.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseB_kWh.Name = "L_PhaseB_kWh"
        Me.L_PhaseB_kWh.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseB_kWh.TabIndex = 94
        Me.L_PhaseB_kWh.Text = "3.600"
        Me.L_PhaseB_kWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.Location = New System.Drawing.Point(3, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(230, 2)
        Me.PictureBox3.TabIndex = 81
        Me.PictureBox3.TabStop = False
        '
        'L_PhaseB_Title
        '
        Me.L_PhaseB_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseB_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_PhaseB_Title.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.L_PhaseB_Title.ForeColor = System.Drawing.Color.White
        Me.L_PhaseB_Title.Location = New System.Drawing.Point(1, 4)
        Me.L_PhaseB_Title.Name = "L_PhaseB_Title"
        Me.L_PhaseB_Title.Size = New System.Drawing.Size(233, 16)
        Me.L_PhaseB_Title.TabIndex = 79
        Me.L_PhaseB_Title.Text = "Phase B"
        Me.L_PhaseB_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_PhaseA
        '
        Me.Panel_PhaseA.BackColor = System.Drawing.Color.Transparent
        Me.Panel_PhaseA.Controls.Add(Me.Label24)
        Me.Panel_PhaseA.Controls.Add(Me.L_PhaseA_Cos)
        Me.Panel_PhaseA.Controls.Add(Me.Label22)
        Me.Panel_PhaseA.Controls.Add(Me.L_PhaseA_Current)
        Me.Panel_PhaseA.Controls.Add(Me.Label20)
        Me.Panel_PhaseA.Controls.Add(Me.L_PhaseA_Volts)
        Me.Panel_PhaseA.Controls.Add(Me.Label19)
        Me.Panel_PhaseA.Controls.Add(Me.Label18)
        Me.Panel_PhaseA.Controls.Add(Me.Label17)
        Me.Panel_PhaseA.Controls.Add(Me.L_PhaseA_VA)
        Me.Panel_PhaseA.Controls.Add(Me.L_PhaseA_var)
        Me.Panel_PhaseA.Controls.Add(Me.L_PhaseA_kWh)
        Me.Panel_PhaseA.Controls.Add(Me.PictureBox2)
        Me.Panel_PhaseA.Controls.Add(Me.L_PhaseA_Title)
        Me.Panel_PhaseA.Location = New System.Drawing.Point(7, 182)
        Me.Panel_PhaseA.Name = "Panel_PhaseA"
        Me.Panel_PhaseA.Size = New System.Drawing.Size(237, 80)
        Me.Panel_PhaseA.TabIndex = 80
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(193, 60)
        Me.Label24.Margin = New System.Windows.Forms.Padding(3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(41, 16)
        Me.Label24.TabIndex = 93
        Me.Label24.Text = "Cosφ"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseA_Cos
        '
        Me.L_PhaseA_Cos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseA_Cos.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseA_Cos.ForeColor = System.Drawing.Color.White
        Me.L_PhaseA_Cos.Location = New System.Drawing.Point(123, 60)
        Me.L_PhaseA_Cos.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseA_Cos.Name = "L_PhaseA_Cos"
        Me.L_PhaseA_Cos.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseA_Cos.TabIndex = 92
        Me.L_PhaseA_Cos.Text = "1.5°"
        Me.L_PhaseA_Cos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(193, 42)
        Me.Label22.Margin = New System.Windows.Forms.Padding(3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 16)
        Me.Label22.TabIndex = 91
        Me.Label22.Text = "A"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseA_Current
        '
        Me.L_PhaseA_Current.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseA_Current.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseA_Current.ForeColor = System.Drawing.Color.White
        Me.L_PhaseA_Current.Location = New System.Drawing.Point(123, 42)
        Me.L_PhaseA_Current.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseA_Current.Name = "L_PhaseA_Current"
        Me.L_PhaseA_Current.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseA_Current.TabIndex = 90
        Me.L_PhaseA_Current.Text = "50.0"
        Me.L_PhaseA_Current.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(193, 24)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 16)
        Me.Label20.TabIndex = 89
        Me.Label20.Text = "V"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseA_Volts
        '
        Me.L_PhaseA_Volts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseA_Volts.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseA_Volts.ForeColor = System.Drawing.Color.White
        Me.L_PhaseA_Volts.Location = New System.Drawing.Point(123, 24)
        Me.L_PhaseA_Volts.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseA_Volts.Name = "L_PhaseA_Volts"
        Me.L_PhaseA_Volts.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseA_Volts.TabIndex = 88
        Me.L_PhaseA_Volts.Text = "220.0"
        Me.L_PhaseA_Volts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(72, 60)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(36, 16)
        Me.Label19.TabIndex = 87
        Me.Label19.Text = "kVA"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(72, 42)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(36, 16)
        Me.Label18.TabIndex = 86
        Me.Label18.Text = "kvar"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(72, 24)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 16)
        Me.Label17.TabIndex = 85
        Me.Label17.Text = "kW"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_PhaseA_VA
        '
        Me.L_PhaseA_VA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseA_VA.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseA_VA.ForeColor = System.Drawing.Color.White
        Me.L_PhaseA_VA.Location = New System.Drawing.Point(2, 60)
        Me.L_PhaseA_VA.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseA_VA.Name = "L_PhaseA_VA"
        Me.L_PhaseA_VA.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseA_VA.TabIndex = 84
        Me.L_PhaseA_VA.Text = "3.600"
        Me.L_PhaseA_VA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_PhaseA_var
        '
        Me.L_PhaseA_var.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseA_var.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseA_var.ForeColor = System.Drawing.Color.White
        Me.L_PhaseA_var.Location = New System.Drawing.Point(2, 42)
        Me.L_PhaseA_var.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseA_var.Name = "L_PhaseA_var"
        Me.L_PhaseA_var.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseA_var.TabIndex = 83
        Me.L_PhaseA_var.Text = "3.600"
        Me.L_PhaseA_var.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_PhaseA_kWh
        '
        Me.L_PhaseA_kWh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseA_kWh.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_PhaseA_kWh.ForeColor = System.Drawing.Color.White
        Me.L_PhaseA_kWh.Location = New System.Drawing.Point(2, 24)
        Me.L_PhaseA_kWh.Margin = New System.Windows.Forms.Padding(3)
        Me.L_PhaseA_kWh.Name = "L_PhaseA_kWh"
        Me.L_PhaseA_kWh.Size = New System.Drawing.Size(68, 16)
        Me.L_PhaseA_kWh.TabIndex = 82
        Me.L_PhaseA_kWh.Text = "3.600"
        Me.L_PhaseA_kWh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Location = New System.Drawing.Point(3, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(230, 2)
        Me.PictureBox2.TabIndex = 81
        Me.PictureBox2.TabStop = False
        '
        'L_PhaseA_Title
        '
        Me.L_PhaseA_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_PhaseA_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_PhaseA_Title.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.L_PhaseA_Title.ForeColor = System.Drawing.Color.White
        Me.L_PhaseA_Title.Location = New System.Drawing.Point(1, 4)
        Me.L_PhaseA_Title.Name = "L_PhaseA_Title"
        Me.L_PhaseA_Title.Size = New System.Drawing.Size(233, 16)
        Me.L_PhaseA_Title.TabIndex = 79
        Me.L_PhaseA_Title.Text = "Phase A"
        Me.L_PhaseA_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pic_MovingStatusTriphase
        '
        Me.Pic_MovingStatusTriphase.Image = My.Resources.Resources.live_01_01
        Me.Pic_MovingStatusTriphase.Location = New System.Drawing.Point(52, 41)
        Me.Pic_MovingStatusTriphase.Name = "Pic_MovingStatusTriphase"
        Me.Pic_MovingStatusTriphase.Size = New System.Drawing.Size(150, 20)
        Me.Pic_MovingStatusTriphase.TabIndex = 78
        Me.Pic_MovingStatusTriphase.TabStop = False
        '
        'Panel17
        '
        Me.Panel17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.Controls.Add(Me.L_Mode_Triphase)
        Me.Panel17.Controls.Add(Me.Label4)
        Me.Panel17.Controls.Add(Me.Label3)
        Me.Panel17.Controls.Add(Me.L_Frequency)
        Me.Panel17.Controls.Add(Me.Label14)
        Me.Panel17.Controls.Add(Me.L_Total_Reactive)
        Me.Panel17.Controls.Add(Me.Label1)
        Me.Panel17.Controls.Add(Me.Label6)
        Me.Panel17.Controls.Add(Me.L_Total_Apparent)
        Me.Panel17.Controls.Add(Me.L_Total_Active)
        Me.Panel17.Location = New System.Drawing.Point(7, 68)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(237, 112)
        Me.Panel17.TabIndex = 0
        '
        'L_Mode_Triphase
        '
        Me.L_Mode_Triphase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Mode_Triphase.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Mode_Triphase.ForeColor = System.Drawing.Color.White
        Me.L_Mode_Triphase.Location = New System.Drawing.Point(51, 94)
        Me.L_Mode_Triphase.Margin = New System.Windows.Forms.Padding(3)
        Me.L_Mode_Triphase.Name = "L_Mode_Triphase"
        Me.L_Mode_Triphase.Size = New System.Drawing.Size(126, 16)
        Me.L_Mode_Triphase.TabIndex = 95
        Me.L_Mode_Triphase.Text = "---"
        Me.L_Mode_Triphase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(1, 94)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 16)
        Me.Label4.TabIndex = 94
        Me.Label4.Text = "Mode :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(213, 94)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 16)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = "Hz"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Frequency
        '
        Me.L_Frequency.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Frequency.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Frequency.ForeColor = System.Drawing.Color.White
        Me.L_Frequency.Location = New System.Drawing.Point(170, 94)
        Me.L_Frequency.Margin = New System.Windows.Forms.Padding(3)
        Me.L_Frequency.Name = "L_Frequency"
        Me.L_Frequency.Size = New System.Drawing.Size(41, 16)
        Me.L_Frequency.TabIndex = 90
        Me.L_Frequency.Text = "50.0"
        Me.L_Frequency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(152, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 30)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "kvar"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Total_Reactive
        '
        Me.L_Total_Reactive.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Total_Reactive.Font = New System.Drawing.Font("Roboto", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Total_Reactive.ForeColor = System.Drawing.Color.White
        Me.L_Total_Reactive.Location = New System.Drawing.Point(16, 29)
        Me.L_Total_Reactive.Margin = New System.Windows.Forms.Padding(3)
        Me.L_Total_Reactive.Name = "L_Total_Reactive"
        Me.L_Total_Reactive.Size = New System.Drawing.Size(132, 30)
        Me.L_Total_Reactive.TabIndex = 7
        Me.L_Total_Reactive.Text = "3.600"
        Me.L_Total_Reactive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(152, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 30)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "kVA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(152, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 30)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "kW"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Total_Apparent
        '
        Me.L_Total_Apparent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Total_Apparent.Font = New System.Drawing.Font("Roboto", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Total_Apparent.ForeColor = System.Drawing.Color.White
        Me.L_Total_Apparent.Location = New System.Drawing.Point(16, 59)
        Me.L_Total_Apparent.Margin = New System.Windows.Forms.Padding(3)
        Me.L_Total_Apparent.Name = "L_Total_Apparent"
        Me.L_Total_Apparent.Size = New System.Drawing.Size(132, 30)
        Me.L_Total_Apparent.TabIndex = 5
        Me.L_Total_Apparent.Text = "3.600"
        Me.L_Total_Apparent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Total_Active
        '
        Me.L_Total_Active.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Total_Active.Font = New System.Drawing.Font("Roboto", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Total_Active.ForeColor = System.Drawing.Color.White
        Me.L_Total_Active.Location = New System.Drawing.Point(11, 0)
        Me.L_Total_Active.Margin = New System.Windows.Forms.Padding(3)
        Me.L_Total_Active.Name = "L_Total_Active"
        Me.L_Total_Active.Size = New System.Drawing.Size(137, 30)
        Me.L_Total_Active.TabIndex = 0
        Me.L_Total_Active.Text = "3.600"
        Me.L_Total_Active.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Out_Triphase
        '
        Me.L_Out_Triphase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Out_Triphase.BackColor = System.Drawing.Color.Transparent
        Me.L_Out_Triphase.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_Out_Triphase.ForeColor = System.Drawing.Color.White
        Me.L_Out_Triphase.Location = New System.Drawing.Point(11, 545)
        Me.L_Out_Triphase.Name = "L_Out_Triphase"
        Me.L_Out_Triphase.Size = New System.Drawing.Size(231, 38)
        Me.L_Out_Triphase.TabIndex = 4
        Me.L_Out_Triphase.Text = "---"
        Me.L_Out_Triphase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.White
        Me.Panel19.Controls.Add(Me.L_Conso_GZ_Statut_Triphase)
        Me.Panel19.Controls.Add(Me.Panel20)
        Me.Panel19.Location = New System.Drawing.Point(5, 511)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(465, 30)
        Me.Panel19.TabIndex = 60
        '
        'L_Conso_GZ_Statut_Triphase
        '
        Me.L_Conso_GZ_Statut_Triphase.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_GZ_Statut_Triphase.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_Conso_GZ_Statut_Triphase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Conso_GZ_Statut_Triphase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Conso_GZ_Statut_Triphase.Location = New System.Drawing.Point(43, 0)
        Me.L_Conso_GZ_Statut_Triphase.Name = "L_Conso_GZ_Statut_Triphase"
        Me.L_Conso_GZ_Statut_Triphase.Size = New System.Drawing.Size(418, 30)
        Me.L_Conso_GZ_Statut_Triphase.TabIndex = 40
        Me.L_Conso_GZ_Statut_Triphase.Text = "Etat du module"
        Me.L_Conso_GZ_Statut_Triphase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel20
        '
        Me.Panel20.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel20.Location = New System.Drawing.Point(18, 0)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(30, 30)
        Me.Panel20.TabIndex = 30
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Transparent
        Me.Panel21.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel21.Location = New System.Drawing.Point(5, 518)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(465, 15)
        Me.Panel21.TabIndex = 59
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.White
        Me.Panel22.Controls.Add(Me.L_Conso_StatutCom_Triphase)
        Me.Panel22.Controls.Add(Me.Panel23)
        Me.Panel22.Location = New System.Drawing.Point(5, 432)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(465, 30)
        Me.Panel22.TabIndex = 58
        '
        'L_Conso_StatutCom_Triphase
        '
        Me.L_Conso_StatutCom_Triphase.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_StatutCom_Triphase.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_Conso_StatutCom_Triphase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Conso_StatutCom_Triphase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Conso_StatutCom_Triphase.Location = New System.Drawing.Point(43, 0)
        Me.L_Conso_StatutCom_Triphase.Name = "L_Conso_StatutCom_Triphase"
        Me.L_Conso_StatutCom_Triphase.Size = New System.Drawing.Size(418, 30)
        Me.L_Conso_StatutCom_Triphase.TabIndex = 40
        Me.L_Conso_StatutCom_Triphase.Text = "Statut de connection"
        Me.L_Conso_StatutCom_Triphase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel23
        '
        Me.Panel23.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel23.Location = New System.Drawing.Point(18, 0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(30, 30)
        Me.Panel23.TabIndex = 30
        '
        'L_Connexion_Statut_Triphase
        '
        Me.L_Connexion_Statut_Triphase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Connexion_Statut_Triphase.BackColor = System.Drawing.Color.Transparent
        Me.L_Connexion_Statut_Triphase.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_Connexion_Statut_Triphase.ForeColor = System.Drawing.Color.White
        Me.L_Connexion_Statut_Triphase.Location = New System.Drawing.Point(11, 467)
        Me.L_Connexion_Statut_Triphase.Name = "L_Connexion_Statut_Triphase"
        Me.L_Connexion_Statut_Triphase.Size = New System.Drawing.Size(231, 38)
        Me.L_Connexion_Statut_Triphase.TabIndex = 3
        Me.L_Connexion_Statut_Triphase.Text = "---"
        Me.L_Connexion_Statut_Triphase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.Transparent
        Me.Panel24.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel24.Location = New System.Drawing.Point(5, 449)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(465, 15)
        Me.Panel24.TabIndex = 57
        '
        'L_Title_Triphase
        '
        Me.L_Title_Triphase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Title_Triphase.BackColor = System.Drawing.Color.Transparent
        Me.L_Title_Triphase.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title_Triphase.ForeColor = System.Drawing.Color.White
        Me.L_Title_Triphase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Title_Triphase.Location = New System.Drawing.Point(5, 5)
        Me.L_Title_Triphase.Name = "L_Title_Triphase"
        Me.L_Title_Triphase.Size = New System.Drawing.Size(239, 34)
        Me.L_Title_Triphase.TabIndex = 7
        Me.L_Title_Triphase.Text = "Puissance instantanée"
        Me.L_Title_Triphase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.White
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel27.Location = New System.Drawing.Point(0, 0)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(5, 586)
        Me.Panel27.TabIndex = 40
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.Pic_MovingStatus)
        Me.Panel_Header.Controls.Add(Me.Panel1)
        Me.Panel_Header.Controls.Add(Me.Label2)
        Me.Panel_Header.Controls.Add(Me.Panel16)
        Me.Panel_Header.Controls.Add(Me.L_Kwh)
        Me.Panel_Header.Controls.Add(Me.Panel2)
        Me.Panel_Header.Controls.Add(Me.L_Out)
        Me.Panel_Header.Controls.Add(Me.Panel7)
        Me.Panel_Header.Controls.Add(Me.Panel14)
        Me.Panel_Header.Controls.Add(Me.Panel11)
        Me.Panel_Header.Controls.Add(Me.L_Connexion_Statut)
        Me.Panel_Header.Controls.Add(Me.Panel13)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(247, 586)
        Me.Panel_Header.TabIndex = 39
        '
        'Pic_MovingStatus
        '
        Me.Pic_MovingStatus.Image = My.Resources.Resources.live_01_01
        Me.Pic_MovingStatus.Location = New System.Drawing.Point(52, 54)
        Me.Pic_MovingStatus.Name = "Pic_MovingStatus"
        Me.Pic_MovingStatus.Size = New System.Drawing.Size(150, 20)
        Me.Pic_MovingStatus.TabIndex = 78
        Me.Pic_MovingStatus.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.L_Conso_kWh_Title)
        Me.Panel1.Controls.Add(Me.Panel15)
        Me.Panel1.Location = New System.Drawing.Point(5, 192)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(465, 30)
        Me.Panel1.TabIndex = 61
        '
        'L_Conso_kWh_Title
        '
        Me.L_Conso_kWh_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_kWh_Title.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_Conso_kWh_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Conso_kWh_Title.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Conso_kWh_Title.Location = New System.Drawing.Point(43, 0)
        Me.L_Conso_kWh_Title.Name = "L_Conso_kWh_Title"
        Me.L_Conso_kWh_Title.Size = New System.Drawing.Size(418, 30)
        Me.L_Conso_kWh_Title.TabIndex = 40
        Me.L_Conso_kWh_Title.Text = "Conversion en kWh"
        Me.L_Conso_kWh_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel15
        '
        Me.Panel15.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel15.Location = New System.Drawing.Point(18, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(30, 30)
        Me.Panel15.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(11, 272)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(231, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "kWh (cos phi=1)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Transparent
        Me.Panel16.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel16.Location = New System.Drawing.Point(5, 209)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(465, 15)
        Me.Panel16.TabIndex = 60
        '
        'L_Kwh
        '
        Me.L_Kwh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Kwh.BackColor = System.Drawing.Color.Transparent
        Me.L_Kwh.Font = New System.Drawing.Font("Roboto", 18.0!)
        Me.L_Kwh.ForeColor = System.Drawing.Color.White
        Me.L_Kwh.Location = New System.Drawing.Point(12, 236)
        Me.L_Kwh.Margin = New System.Windows.Forms.Padding(3)
        Me.L_Kwh.Name = "L_Kwh"
        Me.L_Kwh.Size = New System.Drawing.Size(228, 29)
        Me.L_Kwh.TabIndex = 5
        Me.L_Kwh.Text = "3.600"
        Me.L_Kwh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.wattstxt)
        Me.Panel2.Controls.Add(Me.L_Watt)
        Me.Panel2.Location = New System.Drawing.Point(52, 71)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(156, 110)
        Me.Panel2.TabIndex = 0
        '
        'wattstxt
        '
        Me.wattstxt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wattstxt.BackColor = System.Drawing.Color.Transparent
        Me.wattstxt.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.wattstxt.ForeColor = System.Drawing.Color.White
        Me.wattstxt.Location = New System.Drawing.Point(-42, 83)
        Me.wattstxt.Name = "wattstxt"
        Me.wattstxt.Size = New System.Drawing.Size(231, 34)
        Me.wattstxt.TabIndex = 4
        Me.wattstxt.Text = "VA"
        Me.wattstxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Watt
        '
        Me.L_Watt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Watt.Font = New System.Drawing.Font("Roboto", 30.0!)
        Me.L_Watt.ForeColor = System.Drawing.Color.White
        Me.L_Watt.Location = New System.Drawing.Point(-40, 11)
        Me.L_Watt.Margin = New System.Windows.Forms.Padding(3)
        Me.L_Watt.Name = "L_Watt"
        Me.L_Watt.Size = New System.Drawing.Size(228, 66)
        Me.L_Watt.TabIndex = 0
        Me.L_Watt.Text = "3.600"
        Me.L_Watt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Out
        '
        Me.L_Out.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Out.BackColor = System.Drawing.Color.Transparent
        Me.L_Out.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_Out.ForeColor = System.Drawing.Color.White
        Me.L_Out.Location = New System.Drawing.Point(11, 460)
        Me.L_Out.Name = "L_Out"
        Me.L_Out.Size = New System.Drawing.Size(231, 44)
        Me.L_Out.TabIndex = 4
        Me.L_Out.Text = "---"
        Me.L_Out.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Controls.Add(Me.L_Conso_GZ_Statut)
        Me.Panel7.Controls.Add(Me.Panel9)
        Me.Panel7.Location = New System.Drawing.Point(5, 408)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(465, 30)
        Me.Panel7.TabIndex = 60
        '
        'L_Conso_GZ_Statut
        '
        Me.L_Conso_GZ_Statut.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_GZ_Statut.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_Conso_GZ_Statut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Conso_GZ_Statut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Conso_GZ_Statut.Location = New System.Drawing.Point(43, 0)
        Me.L_Conso_GZ_Statut.Name = "L_Conso_GZ_Statut"
        Me.L_Conso_GZ_Statut.Size = New System.Drawing.Size(418, 30)
        Me.L_Conso_GZ_Statut.TabIndex = 40
        Me.L_Conso_GZ_Statut.Text = "Etat du module"
        Me.L_Conso_GZ_Statut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel9
        '
        Me.Panel9.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel9.Location = New System.Drawing.Point(18, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(30, 30)
        Me.Panel9.TabIndex = 30
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Transparent
        Me.Panel14.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel14.Location = New System.Drawing.Point(5, 419)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(465, 15)
        Me.Panel14.TabIndex = 59
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.Controls.Add(Me.L_Conso_StatutCom)
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Location = New System.Drawing.Point(5, 300)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(465, 30)
        Me.Panel11.TabIndex = 58
        '
        'L_Conso_StatutCom
        '
        Me.L_Conso_StatutCom.BackColor = System.Drawing.Color.Transparent
        Me.L_Conso_StatutCom.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.L_Conso_StatutCom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Conso_StatutCom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Conso_StatutCom.Location = New System.Drawing.Point(43, 0)
        Me.L_Conso_StatutCom.Name = "L_Conso_StatutCom"
        Me.L_Conso_StatutCom.Size = New System.Drawing.Size(418, 30)
        Me.L_Conso_StatutCom.TabIndex = 40
        Me.L_Conso_StatutCom.Text = "Statut de connection"
        Me.L_Conso_StatutCom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel12.Location = New System.Drawing.Point(18, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(30, 30)
        Me.Panel12.TabIndex = 30
        '
        'L_Connexion_Statut
        '
        Me.L_Connexion_Statut.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Connexion_Statut.BackColor = System.Drawing.Color.Transparent
        Me.L_Connexion_Statut.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_Connexion_Statut.ForeColor = System.Drawing.Color.White
        Me.L_Connexion_Statut.Location = New System.Drawing.Point(11, 352)
        Me.L_Connexion_Statut.Name = "L_Connexion_Statut"
        Me.L_Connexion_Statut.Size = New System.Drawing.Size(231, 38)
        Me.L_Connexion_Statut.TabIndex = 3
        Me.L_Connexion_Statut.Text = "---"
        Me.L_Connexion_Statut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Transparent
        Me.Panel13.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel13.Location = New System.Drawing.Point(5, 317)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(465, 15)
        Me.Panel13.TabIndex = 57
        '
        'L_Title
        '
        Me.L_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Title.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title.ForeColor = System.Drawing.Color.White
        Me.L_Title.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_Title.Location = New System.Drawing.Point(5, 5)
        Me.L_Title.Name = "L_Title"
        Me.L_Title.Size = New System.Drawing.Size(239, 46)
        Me.L_Title.TabIndex = 7
        Me.L_Title.Text = "Puissance instantanée"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(5, 586)
        Me.Panel8.TabIndex = 40
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.White
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_Quit)
        Me.Panel18.Location = New System.Drawing.Point(0, 586)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(247, 53)
        Me.Panel18.TabIndex = 52
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(247, 1)
        Me.Panel10.TabIndex = 50
        '
        'But_Quit
        '
        Me.But_Quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Quit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Quit.FlatAppearance.BorderSize = 0
        Me.But_Quit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Quit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Quit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Quit.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Quit.ForeColor = System.Drawing.Color.White
        Me.But_Quit.Image = My.Resources.Resources.p_deny
        Me.But_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Quit.Location = New System.Drawing.Point(5, 0)
        Me.But_Quit.Name = "But_Quit"
        Me.But_Quit.Size = New System.Drawing.Size(242, 53)
        Me.But_Quit.TabIndex = 1
        Me.But_Quit.Text = "Annuler"
        Me.But_Quit.UseVisualStyleBackColor = False
        '
        'Form_Conso_Live
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(586, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.Panel_Header_Triphase)
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Conso_Live"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header_Triphase.ResumeLayout(False)
        Me.Panel_PhaseC.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_PhaseB.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_PhaseA.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_MovingStatusTriphase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel_Header.ResumeLayout(False)
        CType(Me.Pic_MovingStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents L_Out As System.Windows.Forms.Label
    Friend WithEvents L_Connexion_Statut As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents L_Watt As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents But_Quit As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents L_Conso_StatutCom As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents L_Conso_GZ_Statut As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents wattstxt As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents L_Kwh As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents L_Conso_kWh_Title As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Pic_MovingStatus As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_Header_Triphase As System.Windows.Forms.Panel
    Friend WithEvents Pic_MovingStatusTriphase As System.Windows.Forms.PictureBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents L_Total_Active As System.Windows.Forms.Label
    Friend WithEvents L_Out_Triphase As System.Windows.Forms.Label
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents L_Conso_GZ_Statut_Triphase As System.Windows.Forms.Label
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents L_Conso_StatutCom_Triphase As System.Windows.Forms.Label
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents L_Connexion_Statut_Triphase As System.Windows.Forms.Label
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents L_Title_Triphase As System.Windows.Forms.Label
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents L_Total_Reactive As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L_Total_Apparent As System.Windows.Forms.Label
    Friend WithEvents Panel_PhaseC As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseC_Cos As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseC_Current As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseC_Volts As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseC_VA As System.Windows.Forms.Label
    Friend WithEvents L_PhaseC_var As System.Windows.Forms.Label
    Friend WithEvents L_PhaseC_kWh As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents L_PhaseC_Title As System.Windows.Forms.Label
    Friend WithEvents Panel_PhaseB As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseB_Cos As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseB_Current As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseB_Volts As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseB_VA As System.Windows.Forms.Label
    Friend WithEvents L_PhaseB_var As System.Windows.Forms.Label
    Friend WithEvents L_PhaseB_kWh As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents L_PhaseB_Title As System.Windows.Forms.Label
    Friend WithEvents Panel_PhaseA As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseA_Cos As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseA_Current As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseA_Volts As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents L_PhaseA_VA As System.Windows.Forms.Label
    Friend WithEvents L_PhaseA_var As System.Windows.Forms.Label
    Friend WithEvents L_PhaseA_kWh As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents L_PhaseA_Title As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents L_Frequency As System.Windows.Forms.Label
    Friend WithEvents L_Mode_Triphase As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
