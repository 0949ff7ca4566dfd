<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Sel_Calendar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Sel_Calendar))
        Me.L_Title = New System.Windows.Forms.Label()
        Me.But_Aucun = New System.Windows.Forms.Button()
        Me.But_Select = New System.Windows.Forms.Button()
        Me.TV_Calendriers = New System.Windows.Forms.TreeView()
        Me.But_Annuler = New System.Windows.Forms.Button()
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel_Header.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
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
        Me.L_Title.TabIndex = 0
        Me.L_Title.Text = "- - -"
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'But_Aucun
        '
        Me.But_Aucun.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Aucun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Aucun.DialogResult = System.Windows.Forms.DialogResult.No
        Me.But_Aucun.FlatAppearance.BorderSize = 0
        Me.But_Aucun.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Aucun.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Aucun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Aucun.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Aucun.ForeColor = System.Drawing.Color.White
        Me.But_Aucun.Image = Global.WindowsApplication1.My.Resources.Resources.p_auc
        Me.But_Aucun.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Aucun.Location = New System.Drawing.Point(155, 1)
        Me.But_Aucun.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.But_Aucun.Name = "But_Aucun"
        Me.But_Aucun.Size = New System.Drawing.Size(153, 52)
        Me.But_Aucun.TabIndex = 14
        Me.But_Aucun.Text = "Aucun"
        Me.But_Aucun.UseVisualStyleBackColor = False
        '
        'But_Select
        '
        Me.But_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Select.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Select.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Select.FlatAppearance.BorderSize = 0
        Me.But_Select.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Select.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Select.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Select.ForeColor = System.Drawing.Color.White
        Me.But_Select.Image = Global.WindowsApplication1.My.Resources.Resources.p_valid
        Me.But_Select.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Select.Location = New System.Drawing.Point(310, 1)
        Me.But_Select.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.But_Select.Name = "But_Select"
        Me.But_Select.Size = New System.Drawing.Size(151, 52)
        Me.But_Select.TabIndex = 13
        Me.But_Select.Text = "Sélectionner"
        Me.But_Select.UseVisualStyleBackColor = False
        '
        'TV_Calendriers
        '
        Me.TV_Calendriers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TV_Calendriers.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.TV_Calendriers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.TV_Calendriers.HideSelection = False
        Me.TV_Calendriers.Indent = 6
        Me.TV_Calendriers.ItemHeight = 24
        Me.TV_Calendriers.LineColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.TV_Calendriers.Location = New System.Drawing.Point(21, 49)
        Me.TV_Calendriers.Name = "TV_Calendriers"
        Me.TV_Calendriers.Size = New System.Drawing.Size(428, 522)
        Me.TV_Calendriers.TabIndex = 21
        '
        'But_Annuler
        '
        Me.But_Annuler.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Annuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Annuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_Annuler.FlatAppearance.BorderSize = 0
        Me.But_Annuler.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Annuler.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But_Annuler.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Annuler.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.But_Annuler.ForeColor = System.Drawing.Color.White
        Me.But_Annuler.Image = Global.WindowsApplication1.My.Resources.Resources.p_deny
        Me.But_Annuler.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Annuler.Location = New System.Drawing.Point(1, 1)
        Me.But_Annuler.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.But_Annuler.Name = "But_Annuler"
        Me.But_Annuler.Size = New System.Drawing.Size(153, 52)
        Me.But_Annuler.TabIndex = 23
        Me.But_Annuler.Text = "Annuler"
        Me.But_Annuler.UseVisualStyleBackColor = False
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Controls.Add(Me.TV_Calendriers)
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.Panel8)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(466, 639)
        Me.Panel_Header.TabIndex = 39
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel18.Controls.Add(Me.Panel6)
        Me.Panel18.Controls.Add(Me.Panel1)
        Me.Panel18.Controls.Add(Me.But_Annuler)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.But_Select)
        Me.Panel18.Controls.Add(Me.But_Aucun)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(461, 53)
        Me.Panel18.TabIndex = 52
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Location = New System.Drawing.Point(309, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1, 100)
        Me.Panel6.TabIndex = 52
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(154, 0)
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
        'Form_Sel_Calendar
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(534, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Sel_Calendar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents But_Aucun As System.Windows.Forms.Button
    Friend WithEvents But_Select As System.Windows.Forms.Button
    Friend WithEvents TV_Calendriers As System.Windows.Forms.TreeView
    Friend WithEvents But_Annuler As System.Windows.Forms.Button
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
End Class
