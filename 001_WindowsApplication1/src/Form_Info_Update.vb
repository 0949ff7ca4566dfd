''' <summary>
''' Shows a localized information screen about updates beside the main form, with three screenshots
''' and texts picked by the language index LG_Sel. The load handler places and fills the form.
''' Closing it, through the return button or otherwise, disposes the loaded images.
''' </summary>
Public Class Form_Info_Update

    Private Sub Form_Info_Update_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        Opacity = 1.0#
        ' Lines the form's right edge up with Form1's inner right edge and puts it 55 pixels below
        ' the caption; e.g. Form1 Left 100, Width 800, W_border 8, header width 300 gives X = 592.
        Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Width = Panel_Header.Width

        ' Image.FromFile throws if the language-specific file is missing, and it keeps the file
        ' open until the image is disposed.
        Pic_Capt_MJF1.Image = Image.FromFile("Pics\CaptureMJF_1" + "_" + LG_LG(LG_Sel) + ".jpg")
        Pic_Capt_MJF2.Image = Image.FromFile("Pics\CaptureMJF_2" + "_" + LG_LG(LG_Sel) + ".jpg")
        Pic_Capt_MJF3.Image = Image.FromFile("Pics\CaptureMJF_3" + "_" + LG_LG(LG_Sel) + ".jpg")

        L_Title.Text = LG_TitleMajF(LG_Sel)
        L_Intro_MjF.Text = LG_L_Intro_MjF(LG_Sel)
        L_P1_MjF.Text = LG_L_P1_MjF(LG_Sel)
        L_P2_MjF.Text = LG_L_P2_MjF(LG_Sel)
        Label1.Text = LG_L_MOREINF(LG_Sel)
        L_ATN_MGZF.Text = LG_L_atn_MjF(LG_Sel)
        But_UpFirm_Retour.Text = LG_Retourlog(LG_Sel)

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_UpFirm_Retour.Click
        Me.Close()
    End Sub

    Private Sub Form_Info_Update_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposing here frees the file handles that FromFile holds.
        For Each pic As PictureBox In New PictureBox() {Pic_Capt_MJF1, Pic_Capt_MJF2, Pic_Capt_MJF3}
            If pic.Image IsNot Nothing Then
                pic.Image.Dispose()
                pic.Image = Nothing
            End If
        Next
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' Every branch opens the same page, so the language index does not change the target.
        Select Case LG_Sel
            Case 0
                System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/depannez/")
            Case 1
                System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/depannez/")
            Case Else
                System.Diagnostics.Process.Start("http://www.vendor.example/notice/category/depannez/")
        End Select
    End Sub
End Class
