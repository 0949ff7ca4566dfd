''' <summary>
''' Modal dialog for typing a new category name: Load sets the dialog to Form1's right edge and
''' width and fills its texts from language tables indexed by LG_Sel, Enter in T_Category closes it
''' with OK, and Escape closes it with Cancel.
''' </summary>
Public Class Form_New_Categorie

    Public CatSel1 As String = ""
    Public CatSel2 As String = ""
    Public CatSel3 As String = ""
    Public CatDepth As Integer = Nothing

    Private Sub Form_New_Categorie_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Needed so the form's KeyDown sees Escape even while the text box has focus.
        Me.KeyPreview = True

        ' Right edge sits W_border inside Form1's right edge; top sits 55 pixels below Form1's
        ' caption.
        Me.Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width

        'Contenu des vignettes
        Label1.Text = LG_New_Categorie(LG_Sel)
        L_Title.Text = CStr(Intercaler_Espaces(LG_Add_Categorie_Title(LG_Sel)))
        But_Quit.Text = LG_Cat_Cancel(LG_Sel)
        But_Ok.Text = LG_Cat_Ok(LG_Sel)

        ' Focus can fail before the form is visible, so Shown repeats it.
        T_Category.Focus()

    End Sub

    Private Sub Form_New_Categorie_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        T_Category.Focus()
    End Sub

    Private Sub T_Category_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T_Category.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' Stops the Enter character from reaching the text box.
            e.Handled = True
        End If
    End Sub

    Private Sub But_Quit_GotFocus(sender As Object, e As EventArgs) Handles But_Quit.GotFocus
        L_Title.Select()
    End Sub

    Private Sub Form_New_Categorie_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Setting DialogResult closes the modal dialog.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub
End Class
