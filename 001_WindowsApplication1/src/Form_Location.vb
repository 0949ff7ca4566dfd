''' <summary>
''' Lets the user build and edit the list of location names for the selected group,
''' RGZ(ResGZ_sel).Groups(GroupGZ_sel), copying every change in ListBox1 into that group's Location
''' array and Nb_Location. Priz entries point to locations through a one-based Location_Index, where
''' 0 means no location. Deleting or moving a location renumbers these references so they keep
''' pointing at the same names. TextBox1 edits the selected entry as the user types; the New and
''' Modify buttons show its panels, and they hide again when it loses focus. Enter in the text box
''' returns OK and Escape anywhere on the form returns Cancel.
''' </summary>
Public Class Form_Location

    Private Sub Form_Location_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Locationindex As Integer
        Dim i As Integer

        ' KeyPreview lets the form's KeyDown handler see Escape even when a child control has
        ' focus.
        KeyPreview = True
        ' Places the form against the right inside edge of Form1, 55 pixels below its caption, and
        ' matches its width to the header panel.
        Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Width = Panel_Header.Width
        But_Ok.Text = LG_Ok(LG_Sel)
        ' The editing panels and text box stay hidden until New or Modify is pressed.
        Panel9.Visible = False
        Panel17.Visible = False
        TextBox1.Visible = False
        But_Modif.Enabled = False
        But_Del.Enabled = False

        Label2.Select()

        L_Title.Text = LG_LOCGZ_Title(LG_Sel)
        Label2.Text = LG_LOCGZ_Title2(LG_Sel)
        But_Sel.Text = LG_Sélectionner(LG_Sel)

        ' A value of -1 means no row is preselected.
        Locationindex = -1
        ListBox1.Items.Clear()
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location > 0 Then

            For i = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location - 1
                ListBox1.Items.Add(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(i).Name)
                ' When an item GZ_sel is selected, its one-based Location_Index is turned into a
                ' list position, so index 3 preselects the third row and 0 matches no row.
                If (Not GZ_sel < 0) Then
                    If (i = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Location_Index - 1) Then Locationindex = i
                End If
            Next i

            If Locationindex >= 0 Then
                ListBox1.SelectedIndex = Locationindex
                But_Del.Enabled = True
            End If

            TextBox1.Enabled = True
            But_Sel.Enabled = True
        Else

            ' With no locations there is nothing to edit, delete or select.
            But_Del.Enabled = False

            TextBox1.Enabled = False
            TextBox1.Text = ""
            But_Sel.Enabled = False

        End If


    End Sub


    Private Sub But_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_New.Click
        Dim i As Integer

        Panel9.Visible = True
        Panel17.Visible = True
        TextBox1.Visible = True
        Label1.Text = LG_LOCGZ_Libelle_Ajouter(LG_Sel)

        ' Adds a placeholder name, which the user then overwrites in TextBox1.
        ListBox1.Items.Add(LG_newloc(LG_Sel))

        ' Sizes the Location array to the new count; the loop below refills every name from the
        ' list box, which is the source for them.
        ReDim RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(ListBox1.Items.Count - 1)

        TextBox1.Enabled = True

        ' Selecting the new row loads its text into TextBox1 through SelectedIndexChanged, and
        ' SelectAll lets typing replace the placeholder.
        ListBox1.SelectedIndex = ListBox1.Items.Count - 1
        TextBox1.SelectAll()
        TextBox1.Focus()

        But_Sel.Enabled = True
        But_Del.Enabled = True

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location = ListBox1.Items.Count

        For i = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location - 1
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(i).Name = CStr(ListBox1.Items.Item(i))
        Next i

    End Sub

    Private Sub But_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Del.Click
        Dim index As Integer
        Dim i As Integer, j As Integer

        If (ListBox1.SelectedIndex >= 0) Then

            index = ListBox1.SelectedIndex
            ListBox1.Items.RemoveAt(index)
            If ListBox1.Items.Count = 0 Then
                But_Del.Enabled = False
                TextBox1.Enabled = False
                TextBox1.Text = ""
                But_Sel.Enabled = False
            Else
                ' After a removal, the first remaining row becomes selected.
                ListBox1.SelectedIndex = 0
            End If

            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location = ListBox1.Items.Count
            ' Copying the names back moves every later location down one slot.
            For i = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Nb_Location - 1
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(i).Name = CStr(ListBox1.Items.Item(i))
            Next i

            ' Keeps Priz references consistent: references to the removed location become 0, and
            ' those after it move down by one. Deleting row 1 (Location_Index 2) turns 2 into 0
            ' and 3 into 2, while 1 stays the same.
            For j = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                If (RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Location_Index = index + 1) Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Location_Index = 0
                End If

                If (RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Location_Index > index + 1) Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(j).Location_Index -= 1
                End If
            Next j

        End If

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        If (ListBox1.SelectedIndex >= 0) Then
            But_Modif.Enabled = True
            But_Del.Enabled = True
            ' Loads the selected name for editing, which also fires TextChanged and writes the
            ' same text back.
            TextBox1.Text = CStr(ListBox1.SelectedItem)
        Else
            But_Modif.Enabled = False
            But_Del.Enabled = False
        End If
    End Sub

    'detect when user hit 'Enter'
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Chr(13) is the carriage return that Enter sends.
        If (e.KeyChar = Chr(13)) Then
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If (ListBox1.SelectedIndex >= 0) Then

            ' An empty box would leave a blank row, so the default name is put back and selected
            ' so the next keystroke replaces it.
            If (Not TextBox1.Text = "") Then
                ListBox1.Items.Item(ListBox1.SelectedIndex) = TextBox1.Text
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(ListBox1.SelectedIndex).Name = TextBox1.Text
            Else
                'si label vide -> label = LG_newloc
                ListBox1.Items.Item(ListBox1.SelectedIndex) = LG_newloc(LG_Sel)
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(ListBox1.SelectedIndex).Name = LG_newloc(LG_Sel)
                TextBox1.SelectAll()
            End If


        End If
    End Sub

    Private Sub Form_Location_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        'detect when user cickup 'Escape'
        If e.KeyCode = Keys.Escape Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If


    End Sub

    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        'nothing
    End Sub

    Private Sub But_Modif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Modif.Click
        ' Shows the same editor as New, but for the row already selected; the name itself changes
        ' through TextChanged.
        Panel9.Visible = True
        Panel17.Visible = True
        TextBox1.Visible = True
        Label1.Text = LG_LOCGZ_Libelle_Modifier(LG_Sel)

    End Sub


    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' Leaving the text box closes the editor; the edits were already stored as the user typed.
        Panel9.Visible = False
        Panel17.Visible = False
        TextBox1.Visible = False

    End Sub

    Private Sub But_Quit_Clic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub But_Location_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Location_Up.Click
        Dim Sauv As String, i As Integer, Index As Integer

        Index = ListBox1.SelectedIndex
        ' Row 0 cannot move up.
        If Index < 1 Then Exit Sub

        Sauv = ListBox1.Items.Item(Index)
        ListBox1.Items.Item(Index) = ListBox1.Items.Item(Index - 1)
        ListBox1.Items.Item(Index - 1) = Sauv
        Dim Loc As Str_location = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(Index)
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(Index) = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(Index - 1)
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(Index - 1) = Loc
        ' Swaps the references of the two moved rows: with Index 2, Location_Index 3 becomes 2 and
        ' 2 becomes 3, and all others stay the same.
        For i = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = Index + 1 Then
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = Index
            ElseIf RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = Index Then
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = Index + 1
            End If
        Next
        ' Flags the group's first Priz entry after the order changes.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True

        ' Keeps the moved item selected at its new position.
        ListBox1.SelectedIndex -= 1
    End Sub

    Private Sub But_Location_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Location_Down.Click
        Dim Sauv As String, i As Integer, Index As Integer

        Index = ListBox1.SelectedIndex
        If Index < 0 Then Exit Sub
        ' The last row cannot move down.
        If Index > ListBox1.Items.Count - 2 Then Exit Sub

        Sauv = ListBox1.Items.Item(Index)
        ListBox1.Items.Item(Index) = ListBox1.Items.Item(Index + 1)
        ListBox1.Items.Item(Index + 1) = Sauv
        Dim Loc As Str_location = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(Index)
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(Index) = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(Index + 1)
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Location(Index + 1) = Loc
        ' The same swap shifted by one: with Index 0, Location_Index values 1 and 2 trade places.
        For i = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
            If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = Index + 2 Then
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = Index + 1
            ElseIf RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = Index + 1 Then
                RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Location_Index = Index + 2
            End If
        Next
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True

        ' Keeps the moved item selected at its new position.
        ListBox1.SelectedIndex += 1
    End Sub
End Class
