<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Params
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
        Me.L_Err = New System.Windows.Forms.Label()
        Me.L_Folder = New System.Windows.Forms.Label()
        Me.T_Folder = New System.Windows.Forms.TextBox()
        Me.But_Parcourir = New System.Windows.Forms.Button()
        Me.Check_Start_App = New System.Windows.Forms.CheckBox()
        Me.L_Last_Download = New System.Windows.Forms.Label()
        Me.But_Ok = New System.Windows.Forms.Button()
        Me.But_Cancel = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'L_Err
        '
        Me.L_Err.Location = New System.Drawing.Point(12, 12)
        Me.L_Err.Name = "L_Err"
        Me.L_Err.Size = New System.Drawing.Size(396, 48)
        '
        'L_Folder
        '
        Me.L_Folder.AutoSize = True
        Me.L_Folder.Location = New System.Drawing.Point(12, 68)
        Me.L_Folder.Name = "L_Folder"
        '
        'T_Folder
        '
        Me.T_Folder.Location = New System.Drawing.Point(12, 88)
        Me.T_Folder.Name = "T_Folder"
        Me.T_Folder.Size = New System.Drawing.Size(300, 22)
        '
        'But_Parcourir
        '
        Me.But_Parcourir.Location = New System.Drawing.Point(318, 87)
        Me.But_Parcourir.Name = "But_Parcourir"
        Me.But_Parcourir.Size = New System.Drawing.Size(90, 24)
        '
        'Check_Start_App
        '
        Me.Check_Start_App.AutoSize = True
        Me.Check_Start_App.Location = New System.Drawing.Point(12, 122)
        Me.Check_Start_App.Name = "Check_Start_App"
        '
        'L_Last_Download
        '
        Me.L_Last_Download.AutoSize = True
        Me.L_Last_Download.Location = New System.Drawing.Point(12, 150)
        Me.L_Last_Download.Name = "L_Last_Download"
        '
        'But_Ok
        '
        Me.But_Ok.Location = New System.Drawing.Point(222, 180)
        Me.But_Ok.Name = "But_Ok"
        Me.But_Ok.Size = New System.Drawing.Size(90, 26)
        '
        'But_Cancel
        '
        Me.But_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_Cancel.Location = New System.Drawing.Point(318, 180)
        Me.But_Cancel.Name = "But_Cancel"
        Me.But_Cancel.Size = New System.Drawing.Size(90, 26)
        '
        'Form_Params
        '
        Me.AcceptButton = Me.But_Ok
        Me.CancelButton = Me.But_Cancel
        Me.ClientSize = New System.Drawing.Size(420, 218)
        Me.Controls.Add(Me.L_Err)
        Me.Controls.Add(Me.L_Folder)
        Me.Controls.Add(Me.T_Folder)
        Me.Controls.Add(Me.But_Parcourir)
        Me.Controls.Add(Me.Check_Start_App)
        Me.Controls.Add(Me.L_Last_Download)
        Me.Controls.Add(Me.But_Ok)
        Me.Controls.Add(Me.But_Cancel)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Params"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_Err As System.Windows.Forms.Label
    Friend WithEvents L_Folder As System.Windows.Forms.Label
    Friend WithEvents T_Folder As System.Windows.Forms.TextBox
    Friend WithEvents But_Parcourir As System.Windows.Forms.Button
    Friend WithEvents Check_Start_App As System.Windows.Forms.CheckBox
    Friend WithEvents L_Last_Download As System.Windows.Forms.Label
    Friend WithEvents But_Ok As System.Windows.Forms.Button
    Friend WithEvents But_Cancel As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
