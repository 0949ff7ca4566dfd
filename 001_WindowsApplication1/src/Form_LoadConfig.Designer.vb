<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_LoadConfig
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

    'Windows Form Tasarımcısı için gereklidir.
    Private components As System.ComponentModel.IContainer

    'NOT: Aşağıdaki yordam Windows Form Tasarımcısı için gereklidir.
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyicisi kullanılarak değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Form_LoadConfig_Charg = New System.Windows.Forms.Label()
        Me.Load_FormConfig_Num_Res = New System.Windows.Forms.Label()
        Me.Pic_FormConfig_LogoMyGreenPriz = New System.Windows.Forms.PictureBox()
        CType(Me.Pic_FormConfig_LogoMyGreenPriz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Form_LoadConfig_Charg
        '
        Me.Form_LoadConfig_Charg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Form_LoadConfig_Charg.AutoSize = True
        Me.Form_LoadConfig_Charg.BackColor = System.Drawing.Color.Transparent
        Me.Form_LoadConfig_Charg.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Form_LoadConfig_Charg.ForeColor = System.Drawing.Color.White
        Me.Form_LoadConfig_Charg.Location = New System.Drawing.Point(17, 58)
        Me.Form_LoadConfig_Charg.Name = "Form_LoadConfig_Charg"
        Me.Form_LoadConfig_Charg.Size = New System.Drawing.Size(0, 16)
        Me.Form_LoadConfig_Charg.TabIndex = 0
        '
        'Load_FormConfig_Num_Res
        '
        Me.Load_FormConfig_Num_Res.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Load_FormConfig_Num_Res.AutoSize = True
        Me.Load_FormConfig_Num_Res.BackColor = System.Drawing.Color.Transparent
        Me.Load_FormConfig_Num_Res.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load_FormConfig_Num_Res.ForeColor = System.Drawing.Color.White
        Me.Load_FormConfig_Num_Res.Location = New System.Drawing.Point(17, 100)
        Me.Load_FormConfig_Num_Res.MinimumSize = New System.Drawing.Size(394, 28)
        Me.Load_FormConfig_Num_Res.Name = "Load_FormConfig_Num_Res"
        Me.Load_FormConfig_Num_Res.Size = New System.Drawing.Size(394, 28)
        Me.Load_FormConfig_Num_Res.TabIndex = 1
        Me.Load_FormConfig_Num_Res.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pic_FormConfig_LogoMyGreenPriz
        '
        Me.Pic_FormConfig_LogoMyGreenPriz.BackColor = System.Drawing.Color.Transparent
        Me.Pic_FormConfig_LogoMyGreenPriz.BackgroundImage = My.Resources.Resources.logo_mgz
        Me.Pic_FormConfig_LogoMyGreenPriz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_FormConfig_LogoMyGreenPriz.InitialImage = Nothing
        Me.Pic_FormConfig_LogoMyGreenPriz.Location = New System.Drawing.Point(132, 0)
        Me.Pic_FormConfig_LogoMyGreenPriz.Name = "Pic_FormConfig_LogoMyGreenPriz"
        Me.Pic_FormConfig_LogoMyGreenPriz.Size = New System.Drawing.Size(171, 55)
        Me.Pic_FormConfig_LogoMyGreenPriz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pic_FormConfig_LogoMyGreenPriz.TabIndex = 9
        Me.Pic_FormConfig_LogoMyGreenPriz.TabStop = False
        '
        'Form_LoadConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.FD_Pop_up
        Me.ClientSize = New System.Drawing.Size(432, 151)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pic_FormConfig_LogoMyGreenPriz)
        Me.Controls.Add(Me.Load_FormConfig_Num_Res)
        Me.Controls.Add(Me.Form_LoadConfig_Charg)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(434, 153)
        Me.Name = "Form_LoadConfig"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.Pic_FormConfig_LogoMyGreenPriz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Form_LoadConfig_Charg As System.Windows.Forms.Label
    Friend WithEvents Load_FormConfig_Num_Res As System.Windows.Forms.Label
    Friend WithEvents Pic_FormConfig_LogoMyGreenPriz As System.Windows.Forms.PictureBox
End Class
