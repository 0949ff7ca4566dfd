''' <summary>
''' About box of the download tool: product name and version.
''' </summary>
Public Class Form_About
    Private Sub Form_About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = LG_Menu_About(Variables_Globales.LG_Sel)
        L_Version.Text = Variables_Globales.Version_Dnl_Conso
    End Sub
End Class
