''' <summary>
''' Properties of the modules in the selection of the network tree: each one is polled for its
''' status, and the firmware read back is stored on the plug. The table exports to CSV.
''' </summary>
Public Class Form_Log_GZ
    ''' <summary>
    ''' Set by But_Quit_Click while a read pass runs; once it is True, each remaining group's inner
    ''' loop exits at its first selected plug, so no further plug is polled.
    ''' </summary>
    Private Annuler As Boolean
    ''' <summary>
    ''' True only inside Lire_Modules; it decides whether the Quit button cancels the pass or closes
    ''' the form.
    ''' </summary>
    Private Lecture As Boolean
    Private Statut As Form_Statut

    Private Sub Form_Log_GZ_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = LG_ProprieteTitre(LG_Sel) & " - " & RGZ(ResGZ_sel).Name
        But_Refresh.Text = LG_Refresh(LG_Sel)
        But_Csv.Text = LG_ProprieteCSV(LG_Sel)
        But_Quit.Text = LG_Cancel(LG_Sel)
        ' The order of these titles fixes the column indexes used later: 5 is the status and 7 is
        ' the firmware.
        Dim Titres() As String = {LG_proprieteCSV_Groupe(LG_Sel), LG_proprieteCSV_Localisation(LG_Sel), LG_proprieteCSV_Module(LG_Sel), LG_proprieteCSV_MAC(LG_Sel), LG_proprieteCSV_Type(LG_Sel), LG_proprieteCSV_Statut(LG_Sel), LG_proprieteCSV_Mode(LG_Sel), LG_proprieteCSV_Firmware(LG_Sel)}
        DataGridView1.Columns.Clear()
        For Each Titre As String In Titres
            DataGridView1.Columns.Add(Titre, Titre)
        Next
        L_Status.Text = ""
    End Sub

    ''' <summary>
    ''' The pass runs on Shown, not Load, so the window is already visible while the plugs are
    ''' polled.
    ''' </summary>
    Private Sub Form_Log_GZ_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Lire_Modules()
    End Sub

    ''' <summary>
    ''' One row per module of the selection: the plug, else its location, else its group, else the
    ''' whole network.
    ''' </summary>
    Private Sub Lire_Modules()
        Dim R As Integer = ResGZ_sel
        Dim TypeGZ As String = ""
        Dim Loc As String

        ' A new Form_Statut is made for each pass and is used only for its polling methods. It is
        ' disposed at the end of the pass.
        Statut = New Form_Statut
        Lecture = True
        Annuler = False
        ' Lire_Statut pumps messages while it waits, so Refresh could otherwise start a second
        ' pass inside the first.
        But_Refresh.Enabled = False
        DataGridView1.Rows.Clear()
        L_Status.Text = LG_ProprieteRead(LG_Sel)
        For G As Integer = 0 To RGZ(R).Groups_Count - 1
            ' A negative selection means every group. Likewise GZ_sel below means every plug, and
            ' LocGZ_Sel 0 means every location.
            If GroupGZ_sel >= 0 And G <> GroupGZ_sel Then Continue For
            For Z As Integer = 0 To RGZ(R).Groups(G).Priz_Count - 1
                If GZ_sel >= 0 And Z <> GZ_sel Then Continue For
                If LocGZ_Sel > 0 And RGZ(R).Groups(G).Priz(Z).Location_Index <> LocGZ_Sel Then Continue For
                If Annuler Then Exit For
                With RGZ(R).Groups(G).Priz(Z)
                    Loc = ""
                    ' Location_Index is 1-based, and 0 or any value past Nb_Location leaves the
                    ' cell empty. For example, index 2 with 3 locations shows Location(1).
                    If .Location_Index > 0 And .Location_Index <= RGZ(R).Groups(G).Nb_Location Then Loc = RGZ(R).Groups(G).Location(.Location_Index - 1).Name
                    Form1.Get_GZ_Type(.MAC, TypeGZ)
                    ' The status starts empty and the firmware shows "-" until a reply fills them.
                    ' Ligne is the index of the new row.
                    Dim Ligne As Integer = DataGridView1.Rows.Add(RGZ(R).Groups(G).Name, Loc, .Name, Conv_MAC2String(.MAC), TypeGZ, "", Mode_Texte(.GZ_Mode), "-")
                    ' This paints the row before the poll, which can retry up to 20 times for a
                    ' slave.
                    DataGridView1.Refresh()
                    ' A MAC of 0 is shown as pairing, and AndAlso keeps such a plug from being
                    ' polled.
                    If .MAC <> 0 AndAlso Statut.Lire_Statut(R, G, Z) Then
                        Dim Rx() As Byte = Statut.Reponse_Statut
                        ' These are the same byte positions that Version_Statut formats, so the
                        ' stored firmware matches the text in column 7.
                        If Rx(1) = Asc("U") Then
                            .Hi_Firmware = Rx(34) : .Lo_Firmware = Rx(35) : .ID_Firmware = Chr(Rx(41))
                        Else
                            .Hi_Firmware = Rx(40) : .Lo_Firmware = Rx(41) : .ID_Firmware = Chr(Rx(42))
                        End If
                        DataGridView1.Rows(Ligne).Cells(5).Value = LG_Connexion_Ok(LG_Sel)
                        DataGridView1.Rows(Ligne).Cells(7).Value = Form_Statut.Version_Statut(Rx)
                    ElseIf .MAC = 0 Then
                        DataGridView1.Rows(Ligne).Cells(5).Value = LG_StatutGZPairing(LG_Sel)
                    Else
                        ' Erreur_Statut separates a radio failure, where the master answered, from
                        ' a silent master on the local or remote address.
                        DataGridView1.Rows(Ligne).Cells(5).Value = Statut.Erreur_Statut(R)
                    End If
                End With
            Next
        Next
        Statut.Dispose()
        L_Status.Text = LG_ProprieteEnd(LG_Sel)
        But_Refresh.Enabled = True
        Lecture = False
    End Sub

    Private Function Mode_Texte(ByVal Mode As Byte) As String
        Select Case Mode
            Case 1
                Return LG_Mode_ON_Timer(LG_Sel)
            Case 2
                Return LG_Mode_OFF_Timer(LG_Sel)
            Case Else
                ' Any mode other than 1 or 2, including 0, is shown as calendar.
                Return LG_Mode_Cal(LG_Sel)
        End Select
    End Function

    Private Sub But_Refresh_Click(sender As Object, e As System.EventArgs) Handles But_Refresh.Click
        Lire_Modules()
    End Sub

    Private Sub But_Csv_Click(sender As Object, e As System.EventArgs) Handles But_Csv.Click
        SaveFileDialog1.Filter = "CSV (*.csv)|*.csv"
        SaveFileDialog1.FileName = RGZ(ResGZ_sel).Name & ".csv"
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Save_Properties_Csv(SaveFileDialog1.FileName, DataGridView1)
        End If
    End Sub

    Private Sub But_Quit_Click(sender As Object, e As System.EventArgs) Handles But_Quit.Click
        If Lecture Then
            Annuler = True
            ' This makes Lire_Statut leave its wait loop at once. The pass then ends normally, and
            ' a second click closes the form.
            Statut.AnnulerStatus = True
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub
End Class
