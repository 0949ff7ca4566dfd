<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_NewGZ
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_NewGZ))
        Me.But_Add_New = New System.Windows.Forms.Button()
        Me.But_Quit_New = New System.Windows.Forms.Button()
        Me.Label1_New = New System.Windows.Forms.Label()
        Me.L_inputname_New = New System.Windows.Forms.TextBox()
        Me.L_Title_New = New System.Windows.Forms.Label()
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.L_Commentaire_New = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel_Header.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
        '
        'But_Add_New
        '
        Me.But_Add_New.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Add_New.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Add_New.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Add_New.FlatAppearance.BorderSize = 0
        Me.But_Add_New.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Add_New.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Add_New.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Add_New.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Add_New.ForeColor = System.Drawing.Color.White
        Me.But_Add_New.Image = My.Resources.Resources.p_valid
        Me.But_Add_New.Location = New System.Drawing.Point(124, 1)
        Me.But_Add_New.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.But_Add_New.Name = "But_Add_New"
        Me.But_Add_New.Size = New System.Drawing.Size(121, 52)
        Me.But_Add_New.TabIndex = 1
        Me.But_Add_New.Text = "Ajouter"
        Me.But_Add_New.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Add_New.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.But_Add_New.UseVisualStyleBackColor = False
        '
        'But_Quit_New
        '
        Me.But_Quit_New.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Quit_New.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Quit_New.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_Quit_New.FlatAppearance.BorderSize = 0
        Me.But_Quit_New.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Quit_New.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.But_Quit_New.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Quit_New.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Quit_New.ForeColor = System.Drawing.Color.White
        Me.But_Quit_New.Image = My.Resources.Resources.p_deny
        Me.But_Quit_New.Location = New System.Drawing.Point(1, 1)
        Me.But_Quit_New.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.But_Quit_New.Name = "But_Quit_New"
        Me.But_Quit_New.Size = New System.Drawing.Size(122, 52)
        Me.But_Quit_New.TabIndex = 2
        Me.But_Quit_New.Text = "Annuler"
        Me.But_Quit_New.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.But_Quit_New.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.But_Quit_New.UseVisualStyleBackColor = False
        '
        'Label1_New
        '
        Me.Label1_New.Font = New System.Drawing.Font("Roboto", 14.0!)
        Me.Label1_New.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.Label1_New.Location = New System.Drawing.Point(49, 0)
        Me.Label1_New.Name = "Label1_New"
        Me.Label1_New.Size = New System.Drawing.Size(378, 30)
        Me.Label1_New.TabIndex = 3
        Me.Label1_New.Text = "Label1"
        Me.Label1_New.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_inputname_New
        '
        Me.L_inputname_New.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.L_inputname_New.Location = New System.Drawing.Point(22, 113)
        Me.L_inputname_New.MaxLength = 30
        Me.L_inputname_New.Name = "L_inputname_New"
        Me.L_inputname_New.Size = New System.Drawing.Size(213, 21)
        Me.L_inputname_New.TabIndex = 0
        '
        'L_Title_New
        '
        Me.L_Title_New.BackColor = System.Drawing.Color.Transparent
        Me.L_Title_New.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title_New.ForeColor = System.Drawing.Color.White
        Me.L_Title_New.Location = New System.Drawing.Point(18, 11)
        Me.L_Title_New.Name = "L_Title_New"
        Me.L_Title_New.Size = New System.Drawing.Size(217, 32)
        Me.L_Title_New.TabIndex = 0
        Me.L_Title_New.Text = "Title"
        Me.L_Title_New.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.L_Commentaire_New)
        Me.Panel_Header.Controls.Add(Me.L_inputname_New)
        Me.Panel_Header.Controls.Add(Me.L_Title_New)
        Me.Panel_Header.Controls.Add(Me.Panel9)
        Me.Panel_Header.Controls.Add(Me.Panel17)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(250, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'L_Commentaire_New
        '
        Me.L_Commentaire_New.BackColor = System.Drawing.Color.Transparent
        Me.L_Commentaire_New.Font = New System.Drawing.Font("Roboto", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Commentaire_New.ForeColor = System.Drawing.Color.Red
        Me.L_Commentaire_New.Location = New System.Drawing.Point(10, 140)
        Me.L_Commentaire_New.Name = "L_Commentaire_New"
        Me.L_Commentaire_New.Size = New System.Drawing.Size(237, 32)
        Me.L_Commentaire_New.TabIndex = 57
        Me.L_Commentaire_New.Text = "Commentaire"
        Me.L_Commentaire_New.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.Panel16)
        Me.Panel9.Controls.Add(Me.Label1_New)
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
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.BackgroundImage = My.Resources.Resources.fd_b
        Me.Panel17.Location = New System.Drawing.Point(5, 91)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(465, 15)
        Me.Panel17.TabIndex = 55
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel18.Controls.Add(Me.But_Quit_New)
        Me.Panel18.Controls.Add(Me.But_Add_New)
        Me.Panel18.Controls.Add(Me.Panel1)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(245, 53)
        Me.Panel18.TabIndex = 52
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(123, 1)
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
        Me.Panel10.Size = New System.Drawing.Size(245, 1)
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
        'Form_NewGZ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(293, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_NewGZ"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TransparencyKey = System.Drawing.Color.Magenta
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel_Header.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents But_Add_New As System.Windows.Forms.Button
    Friend WithEvents But_Quit_New As System.Windows.Forms.Button
    Friend WithEvents Label1_New As System.Windows.Forms.Label
    Friend WithEvents L_inputname_New As System.Windows.Forms.TextBox
    Friend WithEvents L_Title_New As System.Windows.Forms.Label
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents L_Commentaire_New As System.Windows.Forms.Label
End Class
