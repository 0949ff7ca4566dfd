''' <summary>
''' A calendar picker dialog. Creat_TreeView fills its tree by copying the calendar groups tree from
''' Form1. Load then expands the tree and preselects the calendar recorded on the current prize.
''' Selecting a calendar node copies that calendar's name, group, params and dates (as ticks) into
''' the public fields for the caller. Cancel or Escape closes the dialog with DialogResult.Cancel.
''' </summary>
Public Class Form_Sel_Calendar

    ''' <summary>
    ''' Result fields read by the caller. AfterSelect fills them when a calendar node is picked and
    ''' empties Calendar_Name otherwise.
    ''' </summary>
    Public Calendar_Name As String
    Public Calendar_GroupName As String
    Public Calendar_Date_Début As Long
    Public Calendar_Date_LastAction As Long
    Public Calendar_Params As Byte

    ''' <summary>
    ''' While False, AfterSelect ignores selection changes, so clearing and rebuilding the tree
    ''' cannot overwrite the results.
    ''' </summary>
    Private Calendar_Event_EN As Boolean
    ''' <summary>
    ''' Index of the group and of the calendar inside it, or -1 when none. Parent_sel set with
    ''' Child_sel at -1 means a group node is selected.
    ''' </summary>
    Public Parent_sel, Child_sel As Integer

    Private Sub Form_Sel_Calendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        KeyPreview = True

        ' Puts the dialog's right edge at Form1's inner right edge, 55 pixels below Form1's
        ' caption.
        Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        Me.Width = Panel_Header.Width
        TV_Calendriers.Focus()
        TV_Calendriers.Select()

        But_Select.Text = LG_Sélectionner(LG_Sel)
        But_Aucun.Text = Lg_Aucun(LG_Sel)
        But_Annuler.Text = LG_Cancel(LG_Sel)

        L_Title.Text = Intercaler_Espaces(LG_GZ_Calendar(LG_Sel))

        Parent_sel = -1 : Child_sel = -1
        But_Select.Enabled = False

        TV_Calendriers.ExpandAll()
        ' Runs only when a prize is selected. It matches the group by top-level node text, then
        ' the calendar by child text. It stops at the first matching group even when no child
        ' matches.
        If GZ_sel >= 0 AndAlso TV_Calendriers.Nodes.Count > 0 Then ' cherche la sélection de groupe courante
            For I As Integer = 0 To TV_Calendriers.Nodes.Count - 1
                If TV_Calendriers.Nodes(I).Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Group Then
                    If TV_Calendriers.Nodes(I).Nodes.Count <= 0 Then Exit For
                    For J As Integer = 0 To TV_Calendriers.Nodes(I).Nodes.Count - 1
                        If TV_Calendriers.Nodes(I).Nodes(J).Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(GZ_sel).Calendar_Name Then
                            TV_Calendriers.SelectedNode = TV_Calendriers.Nodes(I).Nodes(J)
                            Exit For
                        End If
                    Next
                    Exit For
                End If
            Next
        End If

        Calendar_Event_EN = True

    End Sub

    Public Sub Creat_TreeView()

        Dim TN As TreeNode
        Calendar_Event_EN = False
        TV_Calendriers.Nodes.Clear()
        TV_Calendriers.ImageList = Form1.ImageList_Picto16x16
        ' Clone copies each node with its subtree, so the dialog's tree is separate from Form1's.
        For Each TN In Form1.TV_Calendriers.Nodes
            TV_Calendriers.Nodes.Add(CType(TN.Clone, TreeNode))
        Next TN
        Parent_sel = -1 : Child_sel = -1
        But_Select.Enabled = False
        Calendar_Event_EN = True

    End Sub

    Private Sub TV_Calendriers_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV_Calendriers.AfterSelect

        If Calendar_Event_EN = False Then Exit Sub

        Parent_sel = -1 : Child_sel = -1

        If Calendar_Groups_Count > 0 Then
            For I As Integer = 0 To Calendar_Groups_Count - 1
                If TV_Calendriers.Nodes(I).IsSelected = True Then
                    Parent_sel = I
                    Exit For
                Else
                    If Calendar_Groups(I).Count > 0 Then
                        For J As Integer = 0 To Calendar_Groups(I).Count - 1
                            If TV_Calendriers.Nodes(I).Nodes(J).IsSelected = True Then
                                Parent_sel = I : Child_sel = J
                                Exit For
                            End If
                        Next
                        If Child_sel <> -1 Then Exit For
                    End If
                End If
            Next
        End If

        ' Only a calendar node enables Select; a group node leaves Child_sel at -1.
        If Child_sel <> -1 Then
            Try
                Calendar_Name = Calendar_Groups(Parent_sel).Calendar_Infos(Child_sel).Name
                Calendar_Params = Calendar_Groups(Parent_sel).Calendar_Infos(Child_sel).params
                Calendar_Date_Début = Calendar_Groups(Parent_sel).Calendar_Infos(Child_sel).Date_Début.Ticks
                Calendar_Date_LastAction = Calendar_Groups(Parent_sel).Calendar_Infos(Child_sel).Date_LastAction.Ticks
                Calendar_GroupName = Calendar_Groups(Parent_sel).Name
                But_Select.Enabled = True
            Catch ex As Exception
                But_Select.Enabled = False
                Calendar_Name = ""
            End Try
        Else
            But_Select.Enabled = False
            Calendar_Name = ""
        End If

    End Sub

    Private Sub But_Annuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Annuler.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Form_Sel_Calendar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' This works even when the tree has focus, because Load sets KeyPreview.
        If (e.KeyCode = Keys.Escape) Then DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
