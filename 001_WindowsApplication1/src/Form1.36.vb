''' <summary>
''' Network tab: the explanation of the categories.
''' </summary>
Partial Public Class Form1
    Private Sub But_Info_Categorie_Click(sender As Object, e As EventArgs) Handles But_Info_Categorie.Click
        MsgBox(LG_ExplCats(LG_Sel), MsgBoxStyle.Information)
    End Sub
End Class
