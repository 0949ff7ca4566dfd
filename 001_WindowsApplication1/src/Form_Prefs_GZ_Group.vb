Public Class Form_Prefs_GZ_Group
    Dim Object_Event_EN As Boolean                        'Booleen pour autoriser ou pas les evenement sur composants

    Private Sub Form_Prefs_GZ_Group_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Keeps the handlers from writing back and flagging uploads while the controls are being
        ' filled. Setting Num_DRA_Site.Value below would otherwise fire its handler.
        Object_Event_EN = False                           'Inhibe les evenements sur composants
        ' Needed so Escape reaches the form's KeyDown while a child control has focus.
        Me.KeyPreview = True

        Me.Location = New Point(Form1.Left + Form1.Width - W_border - Panel_Header.Width, Form1.Top + H_Caption + 55)
        ' The form is 444 wide in the designer; shrinking it to the panel's 414 hides the extra
        ' strip.
        Me.Width = Panel_Header.Width

        Me.L_Title.Text = Intercaler_Espaces(LG_GZ_Group_Prefs_Title(LG_Sel))
        Me.L_Report_Defaut.Text = LG_Report_Defaut(LG_Sel)
        ' The leading spaces keep the text clear of the arrow panel, which overlaps the label's
        ' left edge by 5 pixels.
        Me.Label1.Text = "  " & LG_GZ_Group_Prefs_RepExtTitle(LG_Sel)
        Me.Label2.Text = LG_GZ_Group_Prefs_RepExt1(LG_Sel)
        Me.Label3.Text = LG_GZ_Group_Prefs_RepExt2(LG_Sel)
        Me.Label4.Text = "  " & LG_GZ_Group_Prefs_NRJ(LG_Sel)
        Me.Check_NRJ_LAN_OFF.Text = LG_GZ_Group_Prefs_NRJ_LAN_OFF(LG_Sel)
        Me.Check_NRJ_Switch_OFF.Text = LG_GZ_Group_Prefs_NRJ_Switch_OFF(LG_Sel)
        Me.Label5.Text = "  " & LG_GZ_Group_Prefs_Smartphone_Title(LG_Sel)
        Me.Check_Smartphone.Text = LG_GZ_Group_Prefs_Smartphone_CheckEN(LG_Sel)
        Me.Label6.Text = Lg_Password(LG_Sel)
        Me.L_DRA_SiteLabel.Text = LG_GZ_Group_Prefs_L_DRA_SiteLabel(LG_Sel)
        Me.But_ok.Text = LG_Valid(LG_Sel)
        
        'Charge l'heure de report d'extinction du groupe
        Dim Tmp As New TimeSpan(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Report1_Index15mn * TimeSpan.TicksPerMinute * 15)
        ' Each index step is 15 minutes: index 5 gives 75 minutes, shown as "1h15". "{1,2}" pads
        ' the minutes to two characters with a space, and the Replace turns that into "0", so
        ' index 0 shows "0h00". Only Hours and Minutes are used, so whole days are dropped; the
        ' spinner maximum of 48 (12h00) stays below that.
        L_Def_Rep_Off1.Text = String.Format("{0}h{1,2}", Tmp.Hours, Tmp.Minutes).Replace(" ", "0")
        Tmp = New TimeSpan(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Report2_Index15mn * TimeSpan.TicksPerMinute * 15)
        L_Def_Rep_Off2.Text = String.Format("{0}h{1,2}", Tmp.Hours, Tmp.Minutes).Replace(" ", "0")
        Num_Def_Rep_Off1.Value = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Report1_Index15mn
        Num_Def_Rep_Off2.Value = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Report2_Index15mn

        'Charge le booleen de la mise hors tension de la connexion reseau pour le groupe
        If (RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Flags And &H1) <> 0 Then       'Si ON
            Check_NRJ_LAN_OFF.Checked = True
        Else                                                                        'Si Off
            Check_NRJ_LAN_OFF.Checked = False
        End If

        'Charge le booleen de la mise hors tension du switch ethernet pour le groupe
        'Uniquement activé sur un RS232
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).ID_Firmware = "#" Or RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).ID_Firmware = "A" Then
            Check_NRJ_Switch_OFF.Enabled = True
        Else
            Check_NRJ_Switch_OFF.Enabled = False
        End If
        If (RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Flags And &H2) <> 0 Then       'Si ON   
            Check_NRJ_Switch_OFF.Checked = True
            Check_NRJ_LAN_OFF.Enabled = False
        Else                                                                        'Si Off
            Check_NRJ_Switch_OFF.Checked = False
            Check_NRJ_LAN_OFF.Enabled = True
        End If

        'Charge la validation de l'application smartphone pour ce groupe
        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Smartphone_EN = False Then      'Sans smartphone
            Check_Smartphone.Checked = False
            T_Smartphone_Password.Enabled = False
        Else                                                                        'Avec smartphone
            Check_Smartphone.Checked = True
            T_Smartphone_Password.Enabled = True
        End If

        'Charge le password d'acces de l'application smartphone pour ce groupe
        T_Smartphone_Password.Text = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Smartphone_Password

        'Chargement du numéro de site pour le DRA
        Num_DRA_Site.Value = RGZ(ResGZ_sel).Groups(GroupGZ_sel).DRA_Site
        ' Site 0 shows "- - -". The spinner limits the site to 0..999.
        If Num_DRA_Site.Value = 0 Then
            L_DRA_SiteNum.Text = "- - -"
        Else
            L_DRA_SiteNum.Text = Num_DRA_Site.Value.ToString()
        End If

        ' Must stay last. Any control set after this line runs its handler.
        Object_Event_EN = True                                          'Autorisation des evenements sur composants

    End Sub

    Private Sub Num_Def_Rep_Off1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_Def_Rep_Off1.ValueChanged
        If Not Object_Event_EN Then Exit Sub                                'Sort si évenement inhibé

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Report1_Index15mn = Num_Def_Rep_Off1.Value       'MAJ valeur du report

        Dim Tmp As New TimeSpan(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Report1_Index15mn * TimeSpan.TicksPerMinute * 15)      'MAJ du label
        L_Def_Rep_Off1.Text = String.Format("{0}h{1,2}", Tmp.Hours, Tmp.Minutes).Replace(" ", "0")

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Modified = True                  'Groupe modifié

        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 0 Then           'Si groupe contient quelque chose

            For i As Integer = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                ' Only outlets that follow the group default get a new configuration. An empty
                ' group flags nothing.
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Report_Time1_Default Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Require_Upload_Cfg = True    'Les prizs y reportant chargent la nouvelle valeur
                    ' The group information is always flagged on the first outlet, whichever
                    ' outlet matched.
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
                End If
            Next

        End If

    End Sub
    Private Sub Num_Def_Rep_Off2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_Def_Rep_Off2.ValueChanged
        If Not Object_Event_EN Then Exit Sub                                'Sort si évenement inhibé

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Report2_Index15mn = Num_Def_Rep_Off2.Value       'MAJ valeur du report

        Dim Tmp As New TimeSpan(RGZ(ResGZ_sel).Groups(GroupGZ_sel).Report2_Index15mn * TimeSpan.TicksPerMinute * 15)      'MAJ du label
        L_Def_Rep_Off2.Text = String.Format("{0}h{1,2}", Tmp.Hours, Tmp.Minutes).Replace(" ", "0")

        If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count > 0 Then           'Si groupe contient quelque chose

            For i As Integer = 0 To RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz_Count - 1
                If RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Report_Time2_Default Then
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(i).Require_Upload_Cfg = True    'Les prizs y reportant chargent la nouvelle valeur
                    RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
                End If
            Next

        End If

    End Sub
    Private Sub Check_NRJ_LAN_OFF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_NRJ_LAN_OFF.CheckedChanged
        If Not Object_Event_EN Then Exit Sub        'Sort si evenement inhibés

        If Check_NRJ_LAN_OFF.Checked Then
            ' Bit 0 is LAN off, bit 1 is switch off. Setting or clearing one bit leaves the other
            ' flags as they are.
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Flags = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Flags Or &H1S
        Else
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Flags = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Flags And &HFFFFFFFE
        End If

        ' Group-level settings are marked for upload through the first outlet, Priz(0).
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_Cfg = True                'Prépare pour la lecture du premier switch
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True

    End Sub
    Private Sub Check_NRJ_Switch_OFF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_NRJ_Switch_OFF.CheckedChanged
        If Not Object_Event_EN Then Exit Sub        'Sort si evenement inhibés

        If Check_NRJ_Switch_OFF.Checked Then
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Flags = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Flags Or &H2S

            'Change d'office également le flag du LAN ---
            Object_Event_EN = False
            Check_NRJ_LAN_OFF.Checked = True
            Check_NRJ_LAN_OFF.Enabled = False
            Object_Event_EN = True

        Else
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Flags = RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Flags And &HFFFFFFFD
            ' Unchecking the switch box unlocks the LAN box but leaves it checked.
            Check_NRJ_LAN_OFF.Enabled = True

        End If
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_Cfg = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True

    End Sub

    ''' <summary>
    ''' Every edit has already been written into RGZ by the handlers. This only refreshes Form1's
    ''' displays; But_ok's DialogResult closes the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_ok.Click
        Form1.Aff_Reseau_Infos()
        Form1.Aff_Group_Infos()
        Form1.Aff_Priz_Infos()
        Form1.TV_Reseau_Set_Pictos()
    End Sub

    Private Sub Check_Smartphone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_Smartphone.CheckedChanged
        If Not Object_Event_EN Then Exit Sub        'Sort si evenement inhibés

        If Check_Smartphone.Checked Then    'Si ON
            T_Smartphone_Password.Enabled = True
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Smartphone_EN = True
        Else                                'Si OFF
            T_Smartphone_Password.Enabled = False
            RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Smartphone_EN = False
        End If

        'Prépare pour la le premier switch du groupe
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_Cfg = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True

    End Sub


    Private Sub T_Smartphone_Password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Smartphone_Password.TextChanged
        If Not Object_Event_EN Then Exit Sub        'Sort si evenement inhibés

        ' Runs on every keystroke. MaxLength caps typed input at 10 characters.
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Param_Smartphone_Password = T_Smartphone_Password.Text

        'Prépare pour la le premier switch du groupe
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_Cfg = True
        RGZ(ResGZ_sel).Groups(GroupGZ_sel).Priz(0).Require_Upload_InfoGZ = True
    End Sub

    Private Sub Form_Prefs_GZ_Group_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape only closes with Cancel. Edits already written to RGZ and the upload flags stay
        ' as they are.
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub Num_DRA_Site_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Num_DRA_Site.ValueChanged
        If Not Object_Event_EN Then Exit Sub                                'Sort si évenement inhibé

        If Num_DRA_Site.Value = 0 Then
            L_DRA_SiteNum.Text = "- - -"
        Else
            L_DRA_SiteNum.Text = Num_DRA_Site.Value.ToString()
        End If

        RGZ(ResGZ_sel).Groups(GroupGZ_sel).DRA_Site = Num_DRA_Site.Value
    End Sub
End Class
