<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_MA_Tempo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_MA_Tempo))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.PanelModeONOFF = New System.Windows.Forms.Panel()
        Me.PictureModeCal = New System.Windows.Forms.PictureBox()
        Me.PictureModeOFF = New System.Windows.Forms.PictureBox()
        Me.PictureModeON = New System.Windows.Forms.PictureBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel_Date = New System.Windows.Forms.Panel()
        Me.DateTimePicker1 = New System.Windows.Forms.MonthCalendar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.L_Status = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.L_Time = New System.Windows.Forms.Label()
        Me.Num_Hour = New System.Windows.Forms.NumericUpDown()
        Me.Num_Minute = New System.Windows.Forms.NumericUpDown()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.But_Cancel = New System.Windows.Forms.Button()
        Me.But_ok = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Panel_Header.SuspendLayout()
        Me.PanelModeONOFF.SuspendLayout()
        CType(Me.PictureModeCal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureModeOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureModeON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel_Date.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Num_Hour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Minute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackgroundWorker1
        '
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.PanelModeONOFF)
        Me.Panel_Header.Controls.Add(Me.Panel9)
        Me.Panel_Header.Controls.Add(Me.Panel17)
        Me.Panel_Header.Controls.Add(Me.Panel_Date)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Controls.Add(Me.Panel1)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(300, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'PanelModeONOFF
        '
        Me.PanelModeONOFF.BackColor = System.Drawing.Color.Transparent
        Me.PanelModeONOFF.Controls.Add(Me.PictureModeCal)
        Me.PanelModeONOFF.Controls.Add(Me.PictureModeOFF)
        Me.PanelModeONOFF.Controls.Add(Me.PictureModeON)
        Me.PanelModeONOFF.Location = New System.Drawing.Point(12, 462)
        Me.PanelModeONOFF.Name = "PanelModeONOFF"
        Me.PanelModeONOFF.Size = New System.Drawing.Size(280, 120)
        Me.PanelModeONOFF.TabIndex = 42
        Me.PanelModeONOFF.Visible = False
        '
        'PictureModeCal
        '
        Me.PictureModeCal.Image = My.Resources.Resources.art_mode_cal
        Me.PictureModeCal.Location = New System.Drawing.Point(0, 0)
        Me.PictureModeCal.Name = "PictureModeCal"
        Me.PictureModeCal.Size = New System.Drawing.Size(280, 120)
        Me.PictureModeCal.TabIndex = 44
        Me.PictureModeCal.TabStop = False
        Me.PictureModeCal.Visible = False
        '
        'PictureModeOFF
        '
        Me.PictureModeOFF.Image = My.Resources.Resources.art_mode_off
        Me.PictureModeOFF.Location = New System.Drawing.Point(0, 0)
        Me.PictureModeOFF.Name = "PictureModeOFF"
        Me.PictureModeOFF.Size = New System.Drawing.Size(280, 120)
        Me.PictureModeOFF.TabIndex = 42
        Me.PictureModeOFF.TabStop = False
        Me.PictureModeOFF.Visible = False
        '
        'PictureModeON
        '
        Me.PictureModeON.Image = My.Resources.Resources.art_mode_on
        Me.PictureModeON.Location = New System.Drawing.Point(0, 0)
        Me.PictureModeON.Name = "PictureModeON"
        Me.PictureModeON.Size = New System.Drawing.Size(280, 120)
        Me.PictureModeON.TabIndex = 43
        Me.PictureModeON.TabStop = False
        Me.PictureModeON.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.Panel16)
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Location = New System.Drawing.Point(5, 60)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(465, 30)
        Me.Panel9.TabIndex = 56
        '
        'Panel16
        '
        Me.Panel16.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel16.Location = New System.Drawing.Point(18, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(30, 30)
        Me.Panel16.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(50, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 23)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel17.Location = New System.Drawing.Point(5, 91)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(465, 15)
        Me.Panel17.TabIndex = 55
        '
        'Panel_Date
        '
        Me.Panel_Date.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Date.Controls.Add(Me.DateTimePicker1)
        Me.Panel_Date.Controls.Add(Me.Label2)
        Me.Panel_Date.Controls.Add(Me.L_Status)
        Me.Panel_Date.Controls.Add(Me.Panel2)
        Me.Panel_Date.Location = New System.Drawing.Point(16, 185)
        Me.Panel_Date.Name = "Panel_Date"
        Me.Panel_Date.Size = New System.Drawing.Size(269, 319)
        Me.Panel_Date.TabIndex = 26
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.DateTimePicker1.Location = New System.Drawing.Point(21, 27)
        Me.DateTimePicker1.MaxSelectionCount = 1
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(20, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(233, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Status
        '
        Me.L_Status.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.L_Status.ForeColor = System.Drawing.Color.White
        Me.L_Status.Location = New System.Drawing.Point(6, 226)
        Me.L_Status.Name = "L_Status"
        Me.L_Status.Size = New System.Drawing.Size(258, 41)
        Me.L_Status.TabIndex = 27
        Me.L_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.L_Time)
        Me.Panel2.Controls.Add(Me.Num_Hour)
        Me.Panel2.Controls.Add(Me.Num_Minute)
        Me.Panel2.Font = New System.Drawing.Font("Roboto", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(21, 191)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(227, 23)
        Me.Panel2.TabIndex = 23
        '
        'L_Time
        '
        Me.L_Time.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.L_Time.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.L_Time.Location = New System.Drawing.Point(20, 0)
        Me.L_Time.Name = "L_Time"
        Me.L_Time.Size = New System.Drawing.Size(180, 19)
        Me.L_Time.TabIndex = 23
        Me.L_Time.Text = "12:30"
        Me.L_Time.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Num_Hour
        '
        Me.Num_Hour.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Hour.Location = New System.Drawing.Point(0, 0)
        Me.Num_Hour.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.Num_Hour.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.Num_Hour.Name = "Num_Hour"
        Me.Num_Hour.Size = New System.Drawing.Size(17, 18)
        Me.Num_Hour.TabIndex = 21
        Me.Num_Hour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_Hour.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        '
        'Num_Minute
        '
        Me.Num_Minute.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Num_Minute.Increment = New Decimal(New Integer() {15, 0, 0, 0})
        Me.Num_Minute.Location = New System.Drawing.Point(206, 0)
        Me.Num_Minute.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.Num_Minute.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.Num_Minute.Name = "Num_Minute"
        Me.Num_Minute.Size = New System.Drawing.Size(17, 18)
        Me.Num_Minute.TabIndex = 22
        Me.Num_Minute.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel18.Controls.Add(Me.Panel7)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_Cancel)
        Me.Panel18.Controls.Add(Me.But_ok)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(295, 54)
        Me.Panel18.TabIndex = 52
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Location = New System.Drawing.Point(147, 1)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1, 100)
        Me.Panel7.TabIndex = 51
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(295, 1)
        Me.Panel10.TabIndex = 50
        '
        'But_Cancel
        '
        Me.But_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Cancel.FlatAppearance.BorderSize = 0
        Me.But_Cancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Cancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Cancel.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Cancel.ForeColor = System.Drawing.Color.White
        Me.But_Cancel.Image = My.Resources.Resources.p_deny
        Me.But_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Cancel.Location = New System.Drawing.Point(0, 0)
        Me.But_Cancel.Name = "But_Cancel"
        Me.But_Cancel.Size = New System.Drawing.Size(147, 53)
        Me.But_Cancel.TabIndex = 20
        Me.But_Cancel.Text = "Annuler"
        Me.But_Cancel.UseVisualStyleBackColor = False
        '
        'But_ok
        '
        Me.But_ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_ok.FlatAppearance.BorderSize = 0
        Me.But_ok.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_ok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_ok.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_ok.ForeColor = System.Drawing.Color.White
        Me.But_ok.Image = My.Resources.Resources.p_valid
        Me.But_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_ok.Location = New System.Drawing.Point(148, 0)
        Me.But_ok.Name = "But_ok"
        Me.But_ok.Size = New System.Drawing.Size(146, 53)
        Me.But_ok.TabIndex = 24
        Me.But_ok.Text = "Envoyer"
        Me.But_ok.UseVisualStyleBackColor = False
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Location = New System.Drawing.Point(50, 112)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(235, 77)
        Me.Panel1.TabIndex = 17
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.RadioButton3.ForeColor = System.Drawing.Color.White
        Me.RadioButton3.Location = New System.Drawing.Point(3, 51)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(101, 18)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.RadioButton2.ForeColor = System.Drawing.Color.White
        Me.RadioButton2.Location = New System.Drawing.Point(3, 27)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(101, 18)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Green
        Me.RadioButton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.RadioButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.RadioButton1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.RadioButton1.ForeColor = System.Drawing.Color.White
        Me.RadioButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButton1.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(101, 18)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'L_Title
        '
        Me.L_Title.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Title.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title.ForeColor = System.Drawing.Color.White
        Me.L_Title.Location = New System.Drawing.Point(18, 11)
        Me.L_Title.Name = "L_Title"
        Me.L_Title.Size = New System.Drawing.Size(267, 32)
        Me.L_Title.TabIndex = 16
        Me.L_Title.Text = "- - -"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form_MA_Tempo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(332, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_MA_Tempo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        Me.PanelModeONOFF.ResumeLayout(False)
        CType(Me.PictureModeCal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureModeOFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureModeON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel_Date.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.Num_Hour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Minute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents But_Cancel As System.Windows.Forms.Button
    Friend WithEvents Num_Hour As System.Windows.Forms.NumericUpDown
    Friend WithEvents Num_Minute As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents L_Time As System.Windows.Forms.Label
    Friend WithEvents But_ok As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel_Date As System.Windows.Forms.Panel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents L_Status As System.Windows.Forms.Label
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents PictureModeOFF As System.Windows.Forms.PictureBox
    Friend WithEvents PanelModeONOFF As System.Windows.Forms.Panel
    Friend WithEvents PictureModeON As System.Windows.Forms.PictureBox
    Friend WithEvents PictureModeCal As System.Windows.Forms.PictureBox
End Class
