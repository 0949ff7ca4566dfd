<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_SearchRelais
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_SearchRelais))
        Me.But_Annuler = New System.Windows.Forms.Button()
        Me.But_Rel2 = New System.Windows.Forms.Button()
        Me.But_Rel1 = New System.Windows.Forms.Button()
        Me.But_GZ_Params_Plus = New System.Windows.Forms.Button()
        Me.L_But_GZ_Params_Plus = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.L_Status = New System.Windows.Forms.Label()
        Me.L_Info = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.But_Ok = New System.Windows.Forms.Button()
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.inforechauto = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel_Header.SuspendLayout()
        CType(Me.inforechauto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
        '
        'But_Annuler
        '
        Me.But_Annuler.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Annuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Annuler.FlatAppearance.BorderSize = 0
        Me.But_Annuler.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Annuler.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Annuler.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Annuler.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Annuler.ForeColor = System.Drawing.Color.White
        Me.But_Annuler.Image = My.Resources.Resources.p_deny
        Me.But_Annuler.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Annuler.Location = New System.Drawing.Point(0, 0)
        Me.But_Annuler.Name = "But_Annuler"
        Me.But_Annuler.Size = New System.Drawing.Size(230, 51)
        Me.But_Annuler.TabIndex = 12
        Me.But_Annuler.Text = "Annuler"
        Me.But_Annuler.UseVisualStyleBackColor = False
        '
        'But_Rel2
        '
        Me.But_Rel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Rel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Rel2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.But_Rel2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Rel2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Rel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Rel2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Rel2.ForeColor = System.Drawing.Color.White
        Me.But_Rel2.Location = New System.Drawing.Point(230, 503)
        Me.But_Rel2.Name = "But_Rel2"
        Me.But_Rel2.Size = New System.Drawing.Size(232, 40)
        Me.But_Rel2.TabIndex = 34
        Me.But_Rel2.Text = "Forcer la recherche avec 2 relais"
        Me.But_Rel2.UseVisualStyleBackColor = False
        '
        'But_Rel1
        '
        Me.But_Rel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Rel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Rel1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.But_Rel1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Rel1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Rel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Rel1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.But_Rel1.ForeColor = System.Drawing.Color.White
        Me.But_Rel1.Location = New System.Drawing.Point(-1, 503)
        Me.But_Rel1.Name = "But_Rel1"
        Me.But_Rel1.Size = New System.Drawing.Size(232, 40)
        Me.But_Rel1.TabIndex = 33
        Me.But_Rel1.Text = "Forcer la recherche avec 1 relai"
        Me.But_Rel1.UseVisualStyleBackColor = False
        '
        'But_GZ_Params_Plus
        '
        Me.But_GZ_Params_Plus.FlatAppearance.BorderSize = 0
        Me.But_GZ_Params_Plus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.But_GZ_Params_Plus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_GZ_Params_Plus.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_GZ_Params_Plus.Image = CType(resources.GetObject("But_GZ_Params_Plus.Image"), System.Drawing.Image)
        Me.But_GZ_Params_Plus.Location = New System.Drawing.Point(53, 462)
        Me.But_GZ_Params_Plus.Name = "But_GZ_Params_Plus"
        Me.But_GZ_Params_Plus.Size = New System.Drawing.Size(16, 14)
        Me.But_GZ_Params_Plus.TabIndex = 32
        Me.But_GZ_Params_Plus.TabStop = False
        Me.But_GZ_Params_Plus.UseVisualStyleBackColor = True
        Me.But_GZ_Params_Plus.Visible = False
        '
        'L_But_GZ_Params_Plus
        '
        Me.L_But_GZ_Params_Plus.Font = New System.Drawing.Font("Roboto", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_But_GZ_Params_Plus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.L_But_GZ_Params_Plus.Location = New System.Drawing.Point(11, 479)
        Me.L_But_GZ_Params_Plus.Name = "L_But_GZ_Params_Plus"
        Me.L_But_GZ_Params_Plus.Size = New System.Drawing.Size(58, 13)
        Me.L_But_GZ_Params_Plus.TabIndex = 31
        Me.L_But_GZ_Params_Plus.Text = "Options"
        Me.L_But_GZ_Params_Plus.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.L_But_GZ_Params_Plus.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FlowLayoutPanel1.ForeColor = System.Drawing.Color.White
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(142, 116)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(177, 378)
        Me.FlowLayoutPanel1.TabIndex = 15
        '
        'L_Status
        '
        Me.L_Status.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Status.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.L_Status.ForeColor = System.Drawing.Color.White
        Me.L_Status.Location = New System.Drawing.Point(3, 59)
        Me.L_Status.Name = "L_Status"
        Me.L_Status.Size = New System.Drawing.Size(456, 22)
        Me.L_Status.TabIndex = 10
        Me.L_Status.Text = "..."
        Me.L_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Info
        '
        Me.L_Info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Info.AutoEllipsis = True
        Me.L_Info.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Info.ForeColor = System.Drawing.Color.White
        Me.L_Info.Location = New System.Drawing.Point(7, 0)
        Me.L_Info.Name = "L_Info"
        Me.L_Info.Size = New System.Drawing.Size(443, 63)
        Me.L_Info.TabIndex = 9
        Me.L_Info.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(19, 90)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ProgressBar1.MarqueeAnimationSpeed = 50
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(419, 15)
        Me.ProgressBar1.TabIndex = 7
        '
        'L_Title
        '
        Me.L_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Title.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title.ForeColor = System.Drawing.Color.White
        Me.L_Title.Location = New System.Drawing.Point(53, 11)
        Me.L_Title.Name = "L_Title"
        Me.L_Title.Size = New System.Drawing.Size(402, 32)
        Me.L_Title.TabIndex = 10
        Me.L_Title.Text = "Recherche auto..."
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 80
        '
        'BackgroundWorker1
        '
        '
        'But_Ok
        '
        Me.But_Ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Ok.FlatAppearance.BorderSize = 0
        Me.But_Ok.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Ok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Ok.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Ok.ForeColor = System.Drawing.Color.White
        Me.But_Ok.Image = My.Resources.Resources.p_valid
        Me.But_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Ok.Location = New System.Drawing.Point(231, 2)
        Me.But_Ok.Name = "But_Ok"
        Me.But_Ok.Size = New System.Drawing.Size(230, 49)
        Me.But_Ok.TabIndex = 15
        Me.But_Ok.Text = "Ok"
        Me.But_Ok.UseVisualStyleBackColor = False
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.inforechauto)
        Me.Panel_Header.Controls.Add(Me.Panel1)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(466, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'inforechauto
        '
        Me.inforechauto.BackColor = System.Drawing.Color.Transparent
        Me.inforechauto.Image = My.Resources.Resources.p_infos_v
        Me.inforechauto.InitialImage = Nothing
        Me.inforechauto.Location = New System.Drawing.Point(250, 11)
        Me.inforechauto.Name = "inforechauto"
        Me.inforechauto.Size = New System.Drawing.Size(30, 30)
        Me.inforechauto.TabIndex = 140
        Me.inforechauto.TabStop = False
        Me.inforechauto.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.L_Info)
        Me.Panel1.Controls.Add(Me.But_GZ_Params_Plus)
        Me.Panel1.Controls.Add(Me.L_Status)
        Me.Panel1.Controls.Add(Me.L_But_GZ_Params_Plus)
        Me.Panel1.Controls.Add(Me.But_Rel2)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Controls.Add(Me.But_Rel1)
        Me.Panel1.Location = New System.Drawing.Point(5, 46)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(461, 544)
        Me.Panel1.TabIndex = 11
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel18.Controls.Add(Me.Panel6)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_Ok)
        Me.Panel18.Controls.Add(Me.But_Annuler)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(461, 53)
        Me.Panel18.TabIndex = 52
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Location = New System.Drawing.Point(230, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1, 100)
        Me.Panel6.TabIndex = 51
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(461, 1)
        Me.Panel10.TabIndex = 50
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
        'Form_SearchRelais
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(518, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_SearchRelais"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        CType(Me.inforechauto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents But_Annuler As System.Windows.Forms.Button
    Friend WithEvents L_Info As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents L_Status As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents But_Ok As System.Windows.Forms.Button
    Friend WithEvents But_Rel2 As System.Windows.Forms.Button
    Friend WithEvents But_Rel1 As System.Windows.Forms.Button
    Friend WithEvents But_GZ_Params_Plus As System.Windows.Forms.Button
    Friend WithEvents L_But_GZ_Params_Plus As System.Windows.Forms.Label
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents inforechauto As System.Windows.Forms.PictureBox
End Class
