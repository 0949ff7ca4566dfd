<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_About))
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.But_Quit = New System.Windows.Forms.Button()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.Pic_About = New System.Windows.Forms.PictureBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel4.SuspendLayout()
        Me.Panel_Header.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        CType(Me.Pic_About, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Panel_Header)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(464, 637)
        Me.Panel4.TabIndex = 44
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.Controls.Add(Me.PictureBox1)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Pic_About)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(466, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.WindowsApplication1.My.Resources.Resources.logo_gz
        Me.PictureBox1.Location = New System.Drawing.Point(10, 59)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(450, 185)
        Me.PictureBox1.TabIndex = 53
        Me.PictureBox1.TabStop = False
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_Quit)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel18.Location = New System.Drawing.Point(5, 584)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(461, 55)
        Me.Panel18.TabIndex = 52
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
        'But_Quit
        '
        Me.But_Quit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Quit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Quit.FlatAppearance.BorderSize = 0
        Me.But_Quit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Quit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Quit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Quit.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Quit.ForeColor = System.Drawing.Color.White
        Me.But_Quit.Image = Global.WindowsApplication1.My.Resources.Resources.p_valid
        Me.But_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Quit.Location = New System.Drawing.Point(0, 1)
        Me.But_Quit.Name = "But_Quit"
        Me.But_Quit.Size = New System.Drawing.Size(461, 53)
        Me.But_Quit.TabIndex = 1
        Me.But_Quit.Text = "Petit message sympa"
        Me.But_Quit.UseVisualStyleBackColor = False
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
        Me.L_Title.Size = New System.Drawing.Size(433, 32)
        Me.L_Title.TabIndex = 36
        Me.L_Title.Text = "- - -"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pic_About
        '
        Me.Pic_About.BackColor = System.Drawing.Color.Transparent
        Me.Pic_About.Location = New System.Drawing.Point(10, 252)
        Me.Pic_About.Name = "Pic_About"
        Me.Pic_About.Size = New System.Drawing.Size(450, 330)
        Me.Pic_About.TabIndex = 0
        Me.Pic_About.TabStop = False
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
        'Form_About
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(464, 637)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel4)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_About"
        Me.Opacity = 0.0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel4.ResumeLayout(False)
        Me.Panel_Header.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        CType(Me.Pic_About, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents But_Quit As System.Windows.Forms.Button
    Friend WithEvents Pic_About As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
