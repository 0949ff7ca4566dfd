<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Set_Date
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel_Header = New System.Windows.Forms.Panel()
        Me.L_Title = New System.Windows.Forms.Label()
        Me.components = New System.ComponentModel.Container()
        Me.L_Date_PC = New System.Windows.Forms.Label()
        Me.L_Status = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.But_Quit = New System.Windows.Forms.Button()
        Me.But_Ok = New System.Windows.Forms.Button()
        Me.Panel_Header.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Header
        '
        Me.Panel_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Panel_Header.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.Panel_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Header.Controls.Add(Me.L_Title)
        Me.Panel_Header.Controls.Add(Me.L_Date_PC)
        Me.Panel_Header.Controls.Add(Me.L_Status)
        Me.Panel_Header.Controls.Add(Me.Panel18)
        Me.Panel_Header.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Header.Name = "Panel_Header"
        Me.Panel_Header.Size = New System.Drawing.Size(250, 639)
        '
        'L_Title
        '
        Me.L_Title.BackColor = System.Drawing.Color.Transparent
        Me.L_Title.Font = New System.Drawing.Font("Roboto", 12.0!, System.Drawing.FontStyle.Bold)
        Me.L_Title.ForeColor = System.Drawing.Color.White
        Me.L_Title.Location = New System.Drawing.Point(18, 11)
        Me.L_Title.Name = "L_Title"
        Me.L_Title.Size = New System.Drawing.Size(217, 32)
        Me.L_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Date_PC
        '
        Me.L_Date_PC.BackColor = System.Drawing.Color.Transparent
        Me.L_Date_PC.ForeColor = System.Drawing.Color.White
        Me.L_Date_PC.Location = New System.Drawing.Point(10, 70)
        Me.L_Date_PC.Name = "L_Date_PC"
        Me.L_Date_PC.Size = New System.Drawing.Size(237, 40)
        Me.L_Date_PC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Status
        '
        Me.L_Status.BackColor = System.Drawing.Color.Transparent
        Me.L_Status.Font = New System.Drawing.Font("Roboto", 11.25!, System.Drawing.FontStyle.Bold)
        Me.L_Status.ForeColor = System.Drawing.Color.White
        Me.L_Status.Location = New System.Drawing.Point(10, 120)
        Me.L_Status.Name = "L_Status"
        Me.L_Status.Size = New System.Drawing.Size(237, 60)
        Me.L_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel18.Controls.Add(Me.But_Quit)
        Me.Panel18.Controls.Add(Me.But_Ok)
        Me.Panel18.Location = New System.Drawing.Point(5, 588)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(245, 53)
        '
        'But_Quit
        '
        Me.But_Quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Quit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_Quit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Quit.ForeColor = System.Drawing.Color.White
        Me.But_Quit.Image = My.Resources.Resources.p_deny
        Me.But_Quit.Location = New System.Drawing.Point(1, 1)
        Me.But_Quit.Name = "But_Quit"
        Me.But_Quit.Size = New System.Drawing.Size(122, 52)
        Me.But_Quit.TabIndex = 3
        Me.But_Quit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.But_Quit.UseVisualStyleBackColor = False
        '
        'But_Ok
        '
        Me.But_Ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.But_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.But_Ok.ForeColor = System.Drawing.Color.White
        Me.But_Ok.Image = My.Resources.Resources.p_valid
        Me.But_Ok.Location = New System.Drawing.Point(124, 1)
        Me.But_Ok.Name = "But_Ok"
        Me.But_Ok.Size = New System.Drawing.Size(121, 52)
        Me.But_Ok.TabIndex = 2
        Me.But_Ok.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.But_Ok.UseVisualStyleBackColor = False
        '
        'Form_Set_Date
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(250, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Header)
        Me.Font = New System.Drawing.Font("Roboto", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form_Set_Date"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel_Header.ResumeLayout(False)
        Me.Panel_Header.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Header As System.Windows.Forms.Panel
    Friend WithEvents L_Title As System.Windows.Forms.Label
    Friend WithEvents L_Date_PC As System.Windows.Forms.Label
    Friend WithEvents L_Status As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents But_Quit As System.Windows.Forms.Button
    Friend WithEvents But_Ok As System.Windows.Forms.Button
End Class
