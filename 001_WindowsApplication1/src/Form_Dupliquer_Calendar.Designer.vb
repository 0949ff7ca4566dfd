<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Dupliquer_Calendar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Dupliquer_Calendar))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.L_Title = New System.Windows.Forms.Label
        Me.Check_Lun = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Check_Mar = New System.Windows.Forms.CheckBox
        Me.Check_Mer = New System.Windows.Forms.CheckBox
        Me.Check_Jeu = New System.Windows.Forms.CheckBox
        Me.Check_Ven = New System.Windows.Forms.CheckBox
        Me.Check_Sam = New System.Windows.Forms.CheckBox
        Me.Check_Dim = New System.Windows.Forms.CheckBox
        Me.Check_NoHolidays = New System.Windows.Forms.CheckBox
        Me.Panel_Header = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Header.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.p_valid
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(149, 1)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(147, 53)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Valider"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.p_deny
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(0, 1)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(147, 53)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Annuler"
        Me.Button2.UseVisualStyleBackColor = False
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
        Me.L_Title.TabIndex = 0
        Me.L_Title.Text = "D u p l i q u e r   l a   s e m a i n e"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Check_Lun
        '
        Me.Check_Lun.AutoEllipsis = True
        Me.Check_Lun.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lun.Checked = True
        Me.Check_Lun.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Lun.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Lun.ForeColor = System.Drawing.Color.White
        Me.Check_Lun.Location = New System.Drawing.Point(70, 312)
        Me.Check_Lun.Name = "Check_Lun"
        Me.Check_Lun.Size = New System.Drawing.Size(118, 20)
        Me.Check_Lun.TabIndex = 10
        Me.Check_Lun.Text = "lun."
        Me.Check_Lun.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(15, 547)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 23)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Dupliquer la semaine sur les "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.NumericUpDown1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.NumericUpDown1.Location = New System.Drawing.Point(70, 120)
        Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(42, 22)
        Me.NumericUpDown1.TabIndex = 5
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(117, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 23)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "prochaines semaines"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Check_Mar
        '
        Me.Check_Mar.AutoEllipsis = True
        Me.Check_Mar.BackColor = System.Drawing.Color.Transparent
        Me.Check_Mar.Checked = True
        Me.Check_Mar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Mar.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Mar.ForeColor = System.Drawing.Color.White
        Me.Check_Mar.Location = New System.Drawing.Point(70, 338)
        Me.Check_Mar.Name = "Check_Mar"
        Me.Check_Mar.Size = New System.Drawing.Size(118, 20)
        Me.Check_Mar.TabIndex = 11
        Me.Check_Mar.Text = "mar."
        Me.Check_Mar.UseVisualStyleBackColor = False
        '
        'Check_Mer
        '
        Me.Check_Mer.AutoEllipsis = True
        Me.Check_Mer.BackColor = System.Drawing.Color.Transparent
        Me.Check_Mer.Checked = True
        Me.Check_Mer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Mer.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Mer.ForeColor = System.Drawing.Color.White
        Me.Check_Mer.Location = New System.Drawing.Point(70, 364)
        Me.Check_Mer.Name = "Check_Mer"
        Me.Check_Mer.Size = New System.Drawing.Size(118, 20)
        Me.Check_Mer.TabIndex = 12
        Me.Check_Mer.Text = "mer."
        Me.Check_Mer.UseVisualStyleBackColor = False
        '
        'Check_Jeu
        '
        Me.Check_Jeu.AutoEllipsis = True
        Me.Check_Jeu.BackColor = System.Drawing.Color.Transparent
        Me.Check_Jeu.Checked = True
        Me.Check_Jeu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Jeu.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Jeu.ForeColor = System.Drawing.Color.White
        Me.Check_Jeu.Location = New System.Drawing.Point(70, 390)
        Me.Check_Jeu.Name = "Check_Jeu"
        Me.Check_Jeu.Size = New System.Drawing.Size(118, 20)
        Me.Check_Jeu.TabIndex = 13
        Me.Check_Jeu.Text = "jeu."
        Me.Check_Jeu.UseVisualStyleBackColor = False
        '
        'Check_Ven
        '
        Me.Check_Ven.AutoEllipsis = True
        Me.Check_Ven.BackColor = System.Drawing.Color.Transparent
        Me.Check_Ven.Checked = True
        Me.Check_Ven.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Ven.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Ven.ForeColor = System.Drawing.Color.White
        Me.Check_Ven.Location = New System.Drawing.Point(70, 416)
        Me.Check_Ven.Name = "Check_Ven"
        Me.Check_Ven.Size = New System.Drawing.Size(118, 20)
        Me.Check_Ven.TabIndex = 14
        Me.Check_Ven.Text = "ven."
        Me.Check_Ven.UseVisualStyleBackColor = False
        '
        'Check_Sam
        '
        Me.Check_Sam.AutoEllipsis = True
        Me.Check_Sam.BackColor = System.Drawing.Color.Transparent
        Me.Check_Sam.Checked = True
        Me.Check_Sam.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Sam.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Sam.ForeColor = System.Drawing.Color.White
        Me.Check_Sam.Location = New System.Drawing.Point(70, 442)
        Me.Check_Sam.Name = "Check_Sam"
        Me.Check_Sam.Size = New System.Drawing.Size(118, 20)
        Me.Check_Sam.TabIndex = 15
        Me.Check_Sam.Text = "sam."
        Me.Check_Sam.UseVisualStyleBackColor = False
        '
        'Check_Dim
        '
        Me.Check_Dim.AutoEllipsis = True
        Me.Check_Dim.BackColor = System.Drawing.Color.Transparent
        Me.Check_Dim.Checked = True
        Me.Check_Dim.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Dim.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_Dim.ForeColor = System.Drawing.Color.White
        Me.Check_Dim.Location = New System.Drawing.Point(70, 468)
        Me.Check_Dim.Name = "Check_Dim"
        Me.Check_Dim.Size = New System.Drawing.Size(118, 20)
        Me.Check_Dim.TabIndex = 16
        Me.Check_Dim.Text = "dim."
        Me.Check_Dim.UseVisualStyleBackColor = False
        '
        'Check_NoHolidays
        '
        Me.Check_NoHolidays.AutoEllipsis = True
        Me.Check_NoHolidays.BackColor = System.Drawing.Color.Transparent
        Me.Check_NoHolidays.Checked = True
        Me.Check_NoHolidays.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_NoHolidays.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.Check_NoHolidays.ForeColor = System.Drawing.Color.White
        Me.Check_NoHolidays.Location = New System.Drawing.Point(70, 215)
        Me.Check_NoHolidays.Name = "Check_NoHolidays"
        Me.Check_NoHolidays.Size = New System.Drawing.Size(287, 20)
        Me.Check_NoHolidays.TabIndex = 17
        Me.Check_NoHolidays.Text = "Ne pas dupliquer les jours fériés"
        Me.Check_NoHolidays.UseVisualStyleBackColor = False
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.Panel7)
        Me.Panel_Header.Controls.Add(Me.Panel6)
        Me.Panel_Header.Controls.Add(Me.Panel13)
        Me.Panel_Header.Controls.Add(Me.Panel11)
        Me.Panel_Header.Controls.Add(Me.Panel9)
        Me.Panel_Header.Controls.Add(Me.Panel17)
        Me.Panel_Header.Controls.Add(Me.Label2)
        Me.Panel_Header.Controls.Add(Me.Check_Dim)
        Me.Panel_Header.Controls.Add(Me.NumericUpDown1)
        Me.Panel_Header.Controls.Add(Me.Check_NoHolidays)
        Me.Panel_Header.Controls.Add(Me.Label1)
        Me.Panel_Header.Controls.Add(Me.Check_Sam)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.Check_Ven)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Check_Jeu)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Controls.Add(Me.Check_Mer)
        Me.Panel_Header.Controls.Add(Me.Check_Mar)
        Me.Panel_Header.Controls.Add(Me.Check_Lun)
        Me.Panel_Header.Location = New System.Drawing.Point(3, 2)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(300, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel7.Location = New System.Drawing.Point(5, 287)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(465, 15)
        Me.Panel7.TabIndex = 61
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel6.Location = New System.Drawing.Point(5, 190)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(465, 15)
        Me.Panel6.TabIndex = 59
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.White
        Me.Panel13.Controls.Add(Me.Label5)
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Location = New System.Drawing.Point(5, 255)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(465, 30)
        Me.Panel13.TabIndex = 60
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(43, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(418, 30)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Filtrer des journées*"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel14
        '
        Me.Panel14.BackgroundImage = My.Resources.Resources.p_fleche_accordeon_d_b
        Me.Panel14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel14.Location = New System.Drawing.Point(18, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(30, 30)
        Me.Panel14.TabIndex = 30
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.Controls.Add(Me.Label4)
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Location = New System.Drawing.Point(5, 163)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(465, 30)
        Me.Panel11.TabIndex = 58
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(43, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(418, 30)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Jours fériés*"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.Label3)
        Me.Panel9.Controls.Add(Me.Panel16)
        Me.Panel9.Location = New System.Drawing.Point(5, 60)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(465, 30)
        Me.Panel9.TabIndex = 57
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(43, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(418, 30)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Dupliquer sur les ...*"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel17.Location = New System.Drawing.Point(5, 90)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(465, 15)
        Me.Panel17.TabIndex = 56
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel18.Controls.Add(Me.Panel1)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.Button2)
        Me.Panel18.Controls.Add(Me.Button1)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(295, 54)
        Me.Panel18.TabIndex = 52
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(148, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 100)
        Me.Panel1.TabIndex = 51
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
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(5, 639)
        Me.Panel8.TabIndex = 40
        '
        'Form_Dupliquer_Calendar
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(333, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Dupliquer_Calendar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents Check_Lun As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Check_Mar As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Mer As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Jeu As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Ven As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Sam As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Dim As System.Windows.Forms.CheckBox
    Friend WithEvents Check_NoHolidays As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel

End Class
