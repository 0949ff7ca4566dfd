Imports Microsoft.VisualBasic.CompilerServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Send2GZ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Send2GZ))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.But_Quit1 = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.But_Sendf = New System.Windows.Forms.Button()
        Me.Pic_Status = New System.Windows.Forms.PictureBox()
        Me.L_Status = New System.Windows.Forms.Label()
        Me.L_Synch_What = New System.Windows.Forms.Label()
        Me.L_count = New System.Windows.Forms.Label()
        Me.Pic_Tittle = New System.Windows.Forms.PictureBox()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.T_Log = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Progress_Bar2 = New WindowsApplication1.Progress_Bar()
        Me.Progress_Bar1 = New WindowsApplication1.Progress_Bar()
        Me.Panel_Header.SuspendLayout()
        Me.Panel18.SuspendLayout()
        CType(Me.Pic_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Tittle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BackgroundWorker1
        '
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.ReadTimeout = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.Pic_Status)
        Me.Panel_Header.Controls.Add(Me.L_Status)
        Me.Panel_Header.Controls.Add(Me.L_Synch_What)
        Me.Panel_Header.Controls.Add(Me.L_count)
        Me.Panel_Header.Controls.Add(Me.Pic_Tittle)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Progress_Bar2)
        Me.Panel_Header.Controls.Add(Me.Progress_Bar1)
        Me.Panel_Header.Controls.Add(Me.T_Log)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(466, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel18.Controls.Add(Me.Panel1)
        Me.Panel18.Controls.Add(Me.But_Quit1)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_Sendf)
        Me.Panel18.Location = New System.Drawing.Point(5, 585)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(461, 55)
        Me.Panel18.TabIndex = 52
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(229, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 100)
        Me.Panel1.TabIndex = 52
        '
        'But_Quit1
        '
        Me.But_Quit1.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Quit1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Quit1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Quit1.FlatAppearance.BorderSize = 0
        Me.But_Quit1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Quit1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Quit1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Quit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.But_Quit1.ForeColor = System.Drawing.Color.White
        Me.But_Quit1.Image = My.Resources.Resources.p_deny
        Me.But_Quit1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Quit1.Location = New System.Drawing.Point(0, 1)
        Me.But_Quit1.Name = "But_Quit1"
        Me.But_Quit1.Size = New System.Drawing.Size(228, 54)
        Me.But_Quit1.TabIndex = 51
        Me.But_Quit1.Text = "Annuler"
        Me.But_Quit1.UseVisualStyleBackColor = False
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
        'But_Sendf
        '
        Me.But_Sendf.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Sendf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Sendf.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Sendf.FlatAppearance.BorderSize = 0
        Me.But_Sendf.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sendf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Sendf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Sendf.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.But_Sendf.ForeColor = System.Drawing.Color.White
        Me.But_Sendf.Image = My.Resources.Resources.p_valid
        Me.But_Sendf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Sendf.Location = New System.Drawing.Point(230, 0)
        Me.But_Sendf.Name = "But_Sendf"
        Me.But_Sendf.Size = New System.Drawing.Size(232, 55)
        Me.But_Sendf.TabIndex = 1
        Me.But_Sendf.Text = "Synchroniser"
        Me.But_Sendf.UseVisualStyleBackColor = False
        '
        'Pic_Status
        '
        Me.Pic_Status.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Pic_Status.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Status.Location = New System.Drawing.Point(213, 63)
        Me.Pic_Status.Name = "Pic_Status"
        Me.Pic_Status.Size = New System.Drawing.Size(48, 48)
        Me.Pic_Status.TabIndex = 10
        Me.Pic_Status.TabStop = False
        '
        'L_Status
        '
        Me.L_Status.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Status.AutoEllipsis = True
        Me.L_Status.BackColor = System.Drawing.Color.Transparent
        Me.L_Status.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.L_Status.ForeColor = System.Drawing.Color.White
        Me.L_Status.Location = New System.Drawing.Point(23, 159)
        Me.L_Status.Name = "L_Status"
        Me.L_Status.Size = New System.Drawing.Size(428, 31)
        Me.L_Status.TabIndex = 3
        Me.L_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Synch_What
        '
        Me.L_Synch_What.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L_Synch_What.AutoEllipsis = True
        Me.L_Synch_What.BackColor = System.Drawing.Color.Transparent
        Me.L_Synch_What.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.L_Synch_What.ForeColor = System.Drawing.Color.White
        Me.L_Synch_What.Location = New System.Drawing.Point(3, 40)
        Me.L_Synch_What.Name = "L_Synch_What"
        Me.L_Synch_What.Size = New System.Drawing.Size(451, 20)
        Me.L_Synch_What.TabIndex = 11
        Me.L_Synch_What.Text = "Réseau GZ"
        Me.L_Synch_What.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_Synch_What.Visible = False
        '
        'L_count
        '
        Me.L_count.AutoEllipsis = True
        Me.L_count.BackColor = System.Drawing.Color.Transparent
        Me.L_count.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.L_count.ForeColor = System.Drawing.Color.White
        Me.L_count.Location = New System.Drawing.Point(205, 129)
        Me.L_count.Name = "L_count"
        Me.L_count.Size = New System.Drawing.Size(65, 29)
        Me.L_count.TabIndex = 8
        Me.L_count.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pic_Tittle
        '
        Me.Pic_Tittle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Pic_Tittle.BackColor = System.Drawing.Color.Transparent
        Me.Pic_Tittle.Location = New System.Drawing.Point(45, 96)
        Me.Pic_Tittle.Name = "Pic_Tittle"
        Me.Pic_Tittle.Size = New System.Drawing.Size(40, 32)
        Me.Pic_Tittle.TabIndex = 12
        Me.Pic_Tittle.TabStop = False
        Me.Pic_Tittle.Visible = False
        '
        'L_Title
        '
        Me.L_Title.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title.ForeColor = System.Drawing.Color.White
        Me.L_Title.Location = New System.Drawing.Point(6, 0)
        Me.L_Title.Name = "L_Title"
        Me.L_Title.Size = New System.Drawing.Size(457, 32)
        Me.L_Title.TabIndex = 5
        Me.L_Title.Text = "Synchronisation des modules"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T_Log
        '
        Me.T_Log.AcceptsReturn = True
        Me.T_Log.BackColor = System.Drawing.Color.White
        Me.T_Log.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_Log.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.T_Log.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.T_Log.HideSelection = False
        Me.T_Log.Location = New System.Drawing.Point(45, 218)
        Me.T_Log.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T_Log.Multiline = True
        Me.T_Log.Name = "T_Log"
        Me.T_Log.ReadOnly = True
        Me.T_Log.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.T_Log.Size = New System.Drawing.Size(375, 320)
        Me.T_Log.TabIndex = 1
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
        'Progress_Bar2
        '
        Me.Progress_Bar2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Progress_Bar2.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.Progress_Bar2.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Progress_Bar2.Location = New System.Drawing.Point(45, 545)
        Me.Progress_Bar2.Margin = New System.Windows.Forms.Padding(3, 32, 3, 32)
        Me.Progress_Bar2.Maximum = 0
        Me.Progress_Bar2.Name = "Progress_Bar2"
        Me.Progress_Bar2.Size = New System.Drawing.Size(375, 24)
        Me.Progress_Bar2.TabIndex = 16
        Me.Progress_Bar2.Value = 0
        '
        'Progress_Bar1
        '
        Me.Progress_Bar1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Progress_Bar1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Progress_Bar1.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.Progress_Bar1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Progress_Bar1.Location = New System.Drawing.Point(45, 190)
        Me.Progress_Bar1.Margin = New System.Windows.Forms.Padding(3, 39, 3, 39)
        Me.Progress_Bar1.Maximum = 0
        Me.Progress_Bar1.Name = "Progress_Bar1"
        Me.Progress_Bar1.Size = New System.Drawing.Size(375, 10)
        Me.Progress_Bar1.TabIndex = 17
        Me.Progress_Bar1.Value = 0
        '
        'Form_Send2GZ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(480, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Send2GZ"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel_Header.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        CType(Me.Pic_Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Tittle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Pic_Status As System.Windows.Forms.PictureBox
    Friend WithEvents L_Status As System.Windows.Forms.Label
    Friend WithEvents L_Synch_What As System.Windows.Forms.Label
    Friend WithEvents L_count As System.Windows.Forms.Label
    Friend WithEvents Pic_Tittle As System.Windows.Forms.PictureBox
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents Progress_Bar2 As WindowsApplication1.Progress_Bar
    Friend WithEvents Progress_Bar1 As WindowsApplication1.Progress_Bar
    Friend WithEvents T_Log As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents But_Quit1 As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents But_Sendf As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
