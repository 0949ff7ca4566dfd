<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_About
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
        Me.L_Product = New System.Windows.Forms.Label()
        Me.L_Version = New System.Windows.Forms.Label()
        Me.But_Ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'L_Product
        '
        Me.L_Product.AutoSize = True
        Me.L_Product.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Product.Location = New System.Drawing.Point(12, 14)
        Me.L_Product.Name = "L_Product"
        Me.L_Product.Text = "MySelviVik Relevé Automatique"
        '
        'L_Version
        '
        Me.L_Version.AutoSize = True
        Me.L_Version.Location = New System.Drawing.Point(12, 42)
        Me.L_Version.Name = "L_Version"
        '
        'But_Ok
        '
        Me.But_Ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.But_Ok.Location = New System.Drawing.Point(182, 70)
        Me.But_Ok.Name = "But_Ok"
        Me.But_Ok.Size = New System.Drawing.Size(80, 26)
        Me.But_Ok.Text = "OK"
        '
        'Form_About
        '
        Me.AcceptButton = Me.But_Ok
        Me.CancelButton = Me.But_Ok
        Me.ClientSize = New System.Drawing.Size(274, 108)
        Me.Controls.Add(Me.L_Product)
        Me.Controls.Add(Me.L_Version)
        Me.Controls.Add(Me.But_Ok)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_Product As System.Windows.Forms.Label
    Friend WithEvents L_Version As System.Windows.Forms.Label
    Friend WithEvents But_Ok As System.Windows.Forms.Button
End Class
