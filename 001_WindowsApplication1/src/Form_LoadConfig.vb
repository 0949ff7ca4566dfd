''' <summary>
''' Handles the form's own Load event with an empty handler, so loading runs nothing extra.
''' </summary>
Public Class Form_LoadConfig

    Private Sub Form_LoadConfig_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
