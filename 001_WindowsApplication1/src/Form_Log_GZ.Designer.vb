<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Log_GZ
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.L_Status = New System.Windows.Forms.Label()
        Me.But_Refresh = New System.Windows.Forms.Button()
        Me.But_Csv = New System.Windows.Forms.Button()
        Me.But_Quit = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(8, 8)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(784, 380)
        Me.DataGridView1.TabIndex = 0
        '
        'L_Status
        '
        Me.L_Status.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.L_Status.Location = New System.Drawing.Point(8, 400)
        Me.L_Status.Name = "L_Status"
        Me.L_Status.Size = New System.Drawing.Size(420, 26)
        Me.L_Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'But_Refresh
        '
        Me.But_Refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Refresh.Location = New System.Drawing.Point(436, 398)
        Me.But_Refresh.Name = "But_Refresh"
        Me.But_Refresh.Size = New System.Drawing.Size(116, 30)
        Me.But_Refresh.TabIndex = 1
        '
        'But_Csv
        '
        Me.But_Csv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Csv.Location = New System.Drawing.Point(556, 398)
        Me.But_Csv.Name = "But_Csv"
        Me.But_Csv.Size = New System.Drawing.Size(116, 30)
        Me.But_Csv.TabIndex = 2
        '
        'But_Quit
        '
        Me.But_Quit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Quit.Location = New System.Drawing.Point(676, 398)
        Me.But_Quit.Name = "But_Quit"
        Me.But_Quit.Size = New System.Drawing.Size(116, 30)
        Me.But_Quit.TabIndex = 3
        '
        'Form_Log_GZ
        '
        Me.ClientSize = New System.Drawing.Size(800, 436)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.L_Status)
        Me.Controls.Add(Me.But_Refresh)
        Me.Controls.Add(Me.But_Csv)
        Me.Controls.Add(Me.But_Quit)
        Me.Font = New System.Drawing.Font("Roboto", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_Log_GZ"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents L_Status As System.Windows.Forms.Label
    Friend WithEvents But_Refresh As System.Windows.Forms.Button
    Friend WithEvents But_Csv As System.Windows.Forms.Button
    Friend WithEvents But_Quit As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
