' Draws and drives the consumption views of the form: a 31-day strip of daily bars with a hover
' panel, and a left-hand scale for the hourly curve. Hourly records in Consos_Watt are read
' through the quarter-hour helpers, which add up, or take the maximum of, the samples whose
' Flag_Hour bit is set. Trace_Conso_31_Days calls Conso_GetMaxMonth first, so VCoef_Graph_Conso30J
' is set before any bar is scaled. DayMax, set by GetMaxDay, feeds the scale chosen in
' Trace_Echelle_Conso. Drawing and mouse hit-testing share one window of days:
' HScrollBar_Consos.Value minus 15, clamped to 0..3629, where each day is a 17-pixel column
' covering 24 entries of Consos_Watt.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ' Cette partie de la classe form1 regroupe l'ensemble des fonctions qui gèrent l'affichage
    '  de la consommation instantanée en watt et par jours sur 24h


    Private Sub Pic_Consos_40_Days_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_Consos_40_Days.MouseMove
        Dim i, Offset, ind, Hindex, Px, Left_Fly As Integer
        Dim A1 As Double
        ' A pointer in the top 5 pixels, or no selected network (ResGZConso_sel negative), hides
        ' the panel and its arrow and leaves before any array is read.
        If e.Y < 5 Or ResGZConso_sel < 0 Then
            P_Fly_Conso.Visible = False
            Pic_Fly_Conso.Visible = False
            Exit Sub   ' On quitte immédiatement si l'on est en dehors du graphique ou sans réseau choisi
        End If

        ' Same window as Trace_Conso_31_Days, so the day under the pointer is the bar drawn there.
        Offset = HScrollBar_Consos.Value - 15
        If Offset < 0 Then Offset = 0
        If Offset > 3629 Then Offset = 3629

        ' Columns are 17 pixels wide and start at x=2; e.g. e.X=40 gives Fix(38/17)=2, the third
        ' day. Fix truncates toward zero, so x=0 or 1 also gives 0.
        ind = Fix((e.X - 2) / 17)  'détermine le jour sur lequel se trouve la souris 

        ' Only the 31 drawn columns (0..30) get a panel; anything further right falls to the Else
        ' branch.
        If ind >= 0 And ind < 31 Then   ' Gère le dépassement à droite
            ' Index of the day's first hour in Consos_Watt: absolute day number times 24.
            Hindex = (Offset + ind) * 24

            Dim cal As DateTime

            Dim ech As Double
            Dim JSel As Integer


            ' The shared hover totals are reset before the 24 hours of the day are summed.
            Conso_Fly_Moy = 0
            Conso_Fly_max = 0
            Conso_Fly_total = 0


            ' Each hour contributes the sum of its flagged quarter-hour samples; an hour with no
            ' flags adds 0.
            For i = 0 To 23
                A1 = Conso_Get_Moy_Hour_NRJ1(Hindex + i)
                Conso_Fly_total = Conso_Fly_total + A1
                If A1 > Conso_Fly_max Then
                    Conso_Fly_max = A1
                End If
            Next

            ' The mean is always over 24 hours, even when some hours have no samples.
            Conso_Fly_Moy = Conso_Fly_total / 24


            ' Couleur et image en fonction du niveau par rapport à la limite atteinte
            Dim VMax As Double = 0
            ' The threshold applies only when an outlet is selected and its alert is enabled; the
            ' kWh setting is multiplied by 1000 before it is compared with the hourly peak.
            If GZConso_sel >= 0 Then
                If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso_Alerte_En = True Then
                    VMax = RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso_Alerte_kWh * 1000
                End If
            End If

            ' The panel turns red when a single hour exceeds the threshold, not the daily total;
            ' VMax of 0 means no alert and keeps the green style.
            If VMax > 0 AndAlso Conso_Fly_max > VMax Then
                CType(L_Fly1, Control).BackColor = Color.FromArgb((171), (43), (47))
                CType(L_Fly2, Control).BackColor = Color.FromArgb((199), (50), (55))
                CType(L_Fly3, Control).BackColor = Color.FromArgb((199), (50), (55))
                Pic_Fly_Conso.Image = My.Resources.arrow_conso_red
            Else
                CType(L_Fly1, Control).BackColor = Color.FromArgb((112), (140), (29))
                CType(L_Fly2, Control).BackColor = Color.FromArgb((132), (165), (35))
                CType(L_Fly3, Control).BackColor = Color.FromArgb((132), (165), (35))
                Pic_Fly_Conso.Image = My.Resources.arrow_conso2
            End If

            'affichage titre
            cal = MonthCalendar2.MinDate.AddDays(Offset + ind)
            ' Spaces in the localized date become zeros, so a day padded as " 5" shows as "05".
            L_Fly1.Text = String.Format(LG_Format_Date(LG_Sel), cal.Day, cal.Month, cal.Year).Replace(" ", "0")



            JSel = CInt((Echelles.Length / 2) - 1)
            ech = CDbl(Echelles(JSel, 0) * Echelles(JSel, 1))


            ' Values are shown divided by 1000, with more decimals as they shrink: 2345 gives 2.3,
            ' 450 gives 0.45, 45 gives 0.045.
            Select Case Conso_Fly_total  ' Total
                Case Is >= 1000
                    L_Fly2.Text = LG_Conso_Fly_Total(LG_Sel) & String.Format("{0:0.0} ", Conso_Fly_total / 1000) & Str_EnergyHour_Unit(RGZ(ResGZConso_sel).EnrgeyType1)
                Case Is >= 100
                    L_Fly2.Text = LG_Conso_Fly_Total(LG_Sel) & String.Format("{0:0.00} ", Conso_Fly_total / 1000) & Str_EnergyHour_Unit(RGZ(ResGZConso_sel).EnrgeyType1)
                Case Else
                    L_Fly2.Text = LG_Conso_Fly_Total(LG_Sel) & String.Format("{0:0.000} ", Conso_Fly_total / 1000) & Str_EnergyHour_Unit(RGZ(ResGZConso_sel).EnrgeyType1)
            End Select

            ' Same thresholds for the hourly mean; e.g. a daily total of 1200 gives a mean of 50,
            ' shown as 0.050.
            Select Case Conso_Fly_Moy 'Moy
                Case Is >= 1000
                    L_Fly3.Text = LG_Conso_Fly_Moy(LG_Sel) & String.Format("{0:0.0} ", Conso_Fly_Moy / 1000) & Str_EnergyHour_Unit(RGZ(ResGZConso_sel).EnrgeyType1)
                Case Is >= 100
                    L_Fly3.Text = LG_Conso_Fly_Moy(LG_Sel) & String.Format("{0:0.00} ", Conso_Fly_Moy / 1000) & Str_EnergyHour_Unit(RGZ(ResGZConso_sel).EnrgeyType1)
                Case Else
                    L_Fly3.Text = LG_Conso_Fly_Moy(LG_Sel) & String.Format("{0:0.000} ", Conso_Fly_Moy / 1000) & Str_EnergyHour_Unit(RGZ(ResGZConso_sel).EnrgeyType1)
            End Select

            'positionne le bloc sur le survol
            Left_Fly = e.X - 75   ' Centré sur le clic 
            ' The panel starts 75 pixels left of the pointer and the arrow 4 pixels left of it;
            ' both are then clamped to the picture.
            Px = e.X - 4

            ' Keeps the panel from starting left of the picture or running past its right edge;
            ' e.g. e.X=10 gives -65, clamped to 0.
            If Left_Fly < 0 Then
                Left_Fly = 0
            ElseIf Left_Fly > (Pic_Consos_40_Days.Width - P_Fly_Conso.Width) Then
                Left_Fly = Pic_Consos_40_Days.Width - P_Fly_Conso.Width
            End If

            ' The arrow offset stays between 1 and Width-8, so the arrow stays over the picture.
            If Px < 1 Then
                Px = 1
            ElseIf Px >= Pic_Consos_40_Days.Width - 8 Then
                Px = Pic_Consos_40_Days.Width - 8
            End If

            P_Fly_Conso.Left = Pic_Consos_40_Days.Left + Left_Fly
            P_Fly_Conso.Visible = True

            Pic_Fly_Conso.Left = Pic_Consos_40_Days.Left + Px
            Pic_Fly_Conso.Visible = True
            ' Forces an immediate repaint of the overlay and both graphs while the mouse moves.
            P_Fly_Conso.Refresh()
            Pic_Fly_Conso.Refresh()
            Pic_Conso_Courbe.Refresh()
            Pic_Consos_40_Days.Refresh()
        Else ' Dépassement du graphique
            P_Fly_Conso.Visible = False
            Pic_Fly_Conso.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Leaving the strip hides the panel and arrow; MouseMove shows them again at the next valid
    ''' position.
    ''' </summary>
    Private Sub Pic_Consos_40_Days_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Consos_40_Days.MouseLeave

        ' masque le panneau de survol
        P_Fly_Conso.Visible = False
        Pic_Fly_Conso.Visible = False
    End Sub


    ''' <summary>
    ''' DayMax becomes the largest single quarter-hour sample over the 24 hours from
    ''' Consos_Offset_Hour. Conso_Get_Max_Hour_NRJ1 returns the peak times 4, which is divided back
    ''' here. Trace_Echelle_Conso reads DayMax to pick its scale.
    ''' </summary>
    Sub GetMaxDay() ' récupère le max d'une courbe par rapport aux décalages.

        Dim A1 As Double
        DayMax = 0
        For i = 0 To 23
            A1 = Conso_Get_Max_Hour_NRJ1(Consos_Offset_Hour + i) / 4
            If A1 > DayMax Then
                DayMax = A1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds the NRJ1 samples whose bit is set in Flag_Hour (1=:00, 2=:15, 4=:30, 8=:45) and does
    ''' not divide the sum; e.g. Flag_Hour=5 gives NRJ1_00+NRJ1_30. Unflagged quarters count as 0.
    ''' ind must be a valid index into Consos_Watt.
    ''' </summary>
    Public Function Conso_Get_Moy_Hour_NRJ1(ind As Integer) As Double
        ' récupère la moyenne sur l'heure en cours du compteur NRJ1 sans offset
        Dim M As Double = 0


        If (Consos_Watt(ind).Flag_Hour And 1) > 0 Then
            M = M + Consos_Watt(ind).NRJ1_00
        End If

        If (Consos_Watt(ind).Flag_Hour And 2) > 0 Then
            M = M + Consos_Watt(ind).NRJ1_15
        End If

        If (Consos_Watt(ind).Flag_Hour And 4) > 0 Then
            M = M + Consos_Watt(ind).NRJ1_30
        End If

        If (Consos_Watt(ind).Flag_Hour And 8) > 0 Then
            M = M + Consos_Watt(ind).NRJ1_45
        End If


        Return M
    End Function

    ''' <summary>
    ''' Same flagged sum as the NRJ1 version, applied to the NRJ2 samples.
    ''' </summary>
    Public Function Conso_Get_Moy_Hour_NRJ2(ind As Integer) As Double
        ' récupère la moyenne sur l'heure en cours du compteur NRJ2 sans offset
        Dim M As Double = 0

        If (Consos_Watt(ind).Flag_Hour And 1) > 0 Then
            M = M + Consos_Watt(ind).NRJ2_00

        End If

        If (Consos_Watt(ind).Flag_Hour And 2) > 0 Then
            M = M + Consos_Watt(ind).NRJ2_15

        End If

        If (Consos_Watt(ind).Flag_Hour And 4) > 0 Then
            M = M + Consos_Watt(ind).NRJ2_30

        End If

        If (Consos_Watt(ind).Flag_Hour And 8) > 0 Then
            M = M + Consos_Watt(ind).NRJ2_45

        End If


        Return M
    End Function

    ''' <summary>
    ''' Keeps the largest flagged NRJ1 sample and multiplies it by 4; e.g. flagged samples of 100
    ''' and 250 give 1000. Because M starts at 0, no flags or only negative samples return 0.
    ''' </summary>
    Public Function Conso_Get_Max_Hour_NRJ1(ind As Integer) As Double
        ' récupère la valeur max sur l'heure en cours du compteur NRJ1 sans offset
        Dim M As Double = 0

        If (Consos_Watt(ind).Flag_Hour And 1) > 0 AndAlso Consos_Watt(ind).NRJ1_00 > M Then
            M = Consos_Watt(ind).NRJ1_00
        End If

        If (Consos_Watt(ind).Flag_Hour And 2) > 0 AndAlso Consos_Watt(ind).NRJ1_15 > M Then
            M = Consos_Watt(ind).NRJ1_15
        End If

        If (Consos_Watt(ind).Flag_Hour And 4) > 0 AndAlso Consos_Watt(ind).NRJ1_30 > M Then
            M = Consos_Watt(ind).NRJ1_30
        End If

        If (Consos_Watt(ind).Flag_Hour And 8) > 0 AndAlso Consos_Watt(ind).NRJ1_45 > M Then
            M = Consos_Watt(ind).NRJ1_45
        End If

        Return M * 4
    End Function

    ''' <summary>
    ''' Picks the vertical scale of the 31-day strip from the largest daily total in the window and
    ''' writes the 100% and 50% labels.
    ''' </summary>
    Sub Conso_GetMaxMonth()
        ' Détermine l'echelle permettant un affichage optimale
        Dim i, Offset, ind, JSel As Integer
        Dim ech, val As Double

        ' récupere le maxi 
        Dim DAY_OFFSET = HScrollBar_Consos.Value
        Dim Hindex As Integer
        Dim VAL_DAY As Double = 0
        Dim passage As Double = 0
        ' Same 31-day window as the strip and the mouse hit-test.
        Offset = DAY_OFFSET - 15
        If Offset < 0 Then Offset = 0
        If Offset > 3629 Then Offset = 3629


        For j = 0 To 30
            Hindex = (Offset + j) * 24
            VAL_DAY = 0
            For i = 0 To 23
                val = Conso_Get_Moy_Hour_NRJ1(Hindex + i)
                VAL_DAY = VAL_DAY + val        ' somme du jour 

            Next
            ' passage ends as the largest of the 31 daily sums, or 0 if every day is empty.
            If VAL_DAY > passage Then
                passage = VAL_DAY
            End If
        Next

        ' Echelles has two columns (step, step count), so it has Length/2 rows, and the search
        ' starts at the last row. Walking down, JSel stops one row above the first row whose
        ' product is at or below passage, or it reaches 0. With products 500, 1000, 2000, 5000 and
        ' passage 1200, the loop exits at row 1, so JSel=2 and the full scale is 2000.
        JSel = CInt((Echelles.Length / 2) - 1)
        For i = JSel - 1 To 0 Step -1
            ech = CDbl(Echelles(i, 0) * Echelles(i, 1))
            If passage >= ech Then
                Exit For
            End If
            JSel = JSel - 1
        Next
        ' calcule le coeff 300/PasseMax
        VCoef_Graph_Conso30J = 300 / CDbl(Echelles(JSel, 0) * Echelles(JSel, 1))

        ' After VCoef_Graph_Conso30J becomes 300 over the full scale, ind holds that full scale to
        ' choose the label precision: 2000 gives "2.0" and "1.0", 12000 gives "12" and "6", 500
        ' gives "0.50" and "0.25".
        ind = Echelles(JSel, 0) * Echelles(JSel, 1)

        If ind >= 10000 Then
            L_Ech30J_100pc.Text = String.Format("{0}", CInt(CDbl(CDbl(ind) / 1000)))
            L_Ech30J_50pc.Text = String.Format("{0}", CInt(CDbl(CDbl(ind) / 2000)))
        ElseIf ind >= 1000 Then
            L_Ech30J_100pc.Text = String.Format("{0:0.0}", CDbl((CDbl(ind) / 1000)))
            L_Ech30J_50pc.Text = String.Format("{0:0.0}", CDbl((CDbl(ind) / 2000)))
        Else
            L_Ech30J_100pc.Text = String.Format("{0:0.00}", CDbl((CDbl(ind) / 1000)))
            L_Ech30J_50pc.Text = String.Format("{0:0.00}", CDbl((CDbl(ind) / 2000)))
        End If
        ' The unit reads RGZ at the selected index, so it is skipped when no network is chosen.
        If ResGZConso_sel >= 0 Then
            L_Ech30J_unit.Text = Str_EnergyHour_Unit(RGZ(ResGZConso_sel).EnrgeyType1)
        End If

    End Sub

    ''' <summary>
    ''' Redraws the left axis of the hourly curve on Conso_Watt_Bitmap and sets VCoef_Graph_Conso to
    ''' 300 over the chosen full scale; DayMax must already hold the day's peak.
    ''' </summary>
    Sub Trace_Echelle_Conso()
        ' Echelle sur un plus lattérale
        ' gère l'echelle en  W sur l'axe de gauche
        Dim g As Graphics = Graphics.FromImage(Conso_Watt_Bitmap)
        Dim MyBrush As New SolidBrush(Color.White)
        Dim MyBrush_1 As New SolidBrush(Color.FromArgb((112), (112), (112)))
        Dim MyPen As Pen = New Pen(Color.FromArgb(169, 212, 45), 2)
        Dim Fo As Font = New Font("roboto", 7, FontStyle.Regular, GraphicsUnit.Point)
        Dim Fo2 As Font = New Font("roboto", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim E As SizeF
        Dim St, Ts As String
        Dim R As Double
        Dim J, i As Integer

        L_Conso_Moy.Text = LG_Conso_moy(LG_Sel)
        'efface le canevas 
        g.FillRectangle(MyBrush, 0, 0, Pic_Watt_Echelle.Width, Pic_Watt_Echelle.Height)


        ' Same downward search as Conso_GetMaxMonth, but run on DayMax scaled by MARGEAFF.
        J = CInt((Echelles.Length / 2) - 1)
        For i = J - 1 To 0 Step -1
            If DayMax * MARGEAFF >= CDbl(Echelles(i, 0) * Echelles(i, 1)) Then    ' recherche l'echelle couvrant le max du jour avec la marge
                Exit For
            End If
            J = J - 1
        Next
        ' calcule le coeff 300/PasseMax
        VCoef_Graph_Conso = 300 / CDbl(Echelles(J, 0) * Echelles(J, 1))

        ' One tick per step. Each value i*Echelles(J,0) sits R = value*coef pixels above y=335,
        ' with its label right-aligned to x=32 and 9 pixels higher. E.g. with step 500 and 4
        ' steps, coef is 0.15, and the 1000 tick gives R=150, a line at y=185 and the label "1.0".
        For i = 0 To Echelles(J, 1)
            ' trace et l'echelle chiffrée
            If i * Echelles(J, 0) >= 10000 Then
                St = String.Format("{0}", CInt(CDbl(CDbl(i * Echelles(J, 0)) / 1000)))
            ElseIf i * Echelles(J, 0) >= 1000 Then
                St = String.Format("{0:0.0}", (CDbl(CDbl(i * Echelles(J, 0)) / 1000)))
            Else
                St = String.Format("{0:0.00}", (CDbl(CDbl(i * Echelles(J, 0)) / 1000)))
            End If
            E = g.MeasureString(St, Fo)
            R = (CDbl(i * Echelles(J, 0))) * VCoef_Graph_Conso
            g.DrawString(St, Fo, MyBrush_1, 32 - E.Width, 326 - CInt(R))
            g.DrawLine(MyPen, 30, 335 - CInt(R), 38, 335 - CInt(R))       ' echelle a gauuche 
        Next


        ' The energy labels read RGZ at the selected index, so they are skipped when no network is
        ' chosen.
        If ResGZConso_sel >= 0 Then
            ' affiche T1 total
            L_T_Total2.Text = LG_Total2(LG_Sel, RGZ(ResGZConso_sel).EnrgeyType2)
            L_T_Moy2.Text = LG_Moyenne2(LG_Sel, RGZ(ResGZConso_sel).EnrgeyType2)

            ' affiche kWh
            Ts = Str_Energy_Unit(RGZ(ResGZConso_sel).EnrgeyType1)
            g.DrawString(Ts, Fo2, MyBrush_1, 0.0!, 10.0!)
        End If
        '  redessine 

        g.Dispose()
        MyBrush.Dispose()
        MyBrush_1.Dispose()
        MyPen.Dispose()
        Fo.Dispose()
        Fo2.Dispose()
        ' The bitmap is shown only after its Graphics object has been released.
        Pic_Watt_Echelle.Image = Conso_Watt_Bitmap
    End Sub


    ''' <summary>
    ''' Builds a 529x80 strip of 31 day columns, each 17 pixels wide. Bars sit above the baseline at
    ''' y=51, with weekday letters and day numbers below it. Month names run along the top, and a
    ''' bracket marks the scrollbar's day.
    ''' </summary>
    Sub Trace_Conso_31_Days()
        ' redessine le bitmap des consommations journalières des 31 jours affichés

        Dim MyBrush_1 As New SolidBrush(Color.FromArgb((112), (112), (112)))    ' 112
        Dim MyBrush_2 As New SolidBrush(Color.FromArgb(160, 0, 0, 0))
        Dim MyBrush_3 As New SolidBrush(Color.FromArgb(255, 255, 255))
        Dim MyBrush_4 As New SolidBrush(Color.FromArgb(169, 212, 45))    ' abC02d col jour normal
        Dim MyBrush_5 As New SolidBrush(Color.FromArgb(255, 64, 70))     '&HFF4046&

        Dim PenAxe_line As Pen ' 1 pixel blanc = proche style 
        Dim Pen_limit_axe As Pen
        Dim P_MOIS_Pen As Pen
        Dim Pen_FWheel, Pen_FBar As Pen

        Pen_FWheel = New Pen(Color.FromArgb(244, 244, 244))     ' 244
        Pen_FBar = New Pen(Color.FromArgb(255, 180, 190))

        PenAxe_line = New Pen(Color.FromArgb(255, 255, 255))
        Pen_limit_axe = New Pen(Color.FromArgb(61, 69, 102))
        P_MOIS_Pen = New Pen(Color.FromArgb((112), (112), (112)))   ' limite trait de noun du premier 

        Dim g As Graphics = Graphics.FromImage(Conso_40_Day_Bitmap)
        Dim F1 As Font = New Font("roboto", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim FM As Font = New Font("roboto", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim FM2 As Font = New Font("roboto", 10, FontStyle.Regular, GraphicsUnit.Point)
        ' manage échelle 
        Dim LimWatt As Integer = 0

        Dim offsetX As Integer
        Dim Offset As Integer
        Dim ind As Integer

        Dim C_OF() As Integer
        Dim tt As String
        Dim Y_Light As Integer
        Dim Y_Light2 As Integer
        Dim Y_Conso As Integer
        Dim C As Date
        Dim Per As Integer
        Dim SP As Integer
        Dim O As DateTime
        Dim P_Debut As Integer
        Dim D_Debut As DateTime

        ' récupere la limite g_alerte_kWh prise sélect en Watt

        Conso_GetMaxMonth()

        ' LimWatt is the alert threshold in the strip's scaled units: kWh*1000 times
        ' VCoef_Graph_Conso30J, which Conso_GetMaxMonth has just set. 0 means no outlet is
        ' selected or its alert is off.
        If GZConso_sel >= 0 Then
            If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso_Alerte_En = True Then
                LimWatt = RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso_Alerte_kWh * 1000 * VCoef_Graph_Conso30J  ' W max gardé comme ref
            End If
        End If
        C_OF = New Integer(6) {}
        g.FillRectangle(MyBrush_3, 0, 0, 529, 80)

        g.DrawLine(Pen_FWheel, 1, 25, 527, 25)

        ' Bars use a sixth of the scaled value, so the 300-unit full scale is 50 pixels tall above
        ' y=51; the alert line follows the same rule.
        If LimWatt > 0 Then g.DrawLine(Pen_FBar, 1, 51 - CInt(LimWatt / 6), 527, 51 - CInt(LimWatt / 6))

        ind = HScrollBar_Consos.Value
        Offset = ind - 15
        If Offset < 0 Then Offset = 0
        If Offset > 3629 Then Offset = 3629
        ' offsetX is the scrollbar's day within the window: 15 in the middle of the range, less
        ' near the start where Offset is clamped to 0. It places the cursor bracket.
        offsetX = ind - Offset

        ' affiche le libellé des jours de la semaine axe haut
        C_OF(0) = CInt((17 - g.MeasureString(LG_ShortDayOfWeek(LG_Sel, 0).Substring(0, 1), F1).Width) / 2)
        ' C_OF(n) centers the first letter of weekday n in a 17-pixel column; the indices follow
        ' DayOfWeek, with 0 for Sunday.
        C_OF(1) = CInt((17 - g.MeasureString(LG_ShortDayOfWeek(LG_Sel, 1).Substring(0, 1), F1).Width) / 2)
        C_OF(2) = CInt((17 - g.MeasureString(LG_ShortDayOfWeek(LG_Sel, 2).Substring(0, 1), F1).Width) / 2)
        C_OF(3) = CInt((17 - g.MeasureString(LG_ShortDayOfWeek(LG_Sel, 3).Substring(0, 1), F1).Width) / 2)
        C_OF(4) = CInt((17 - g.MeasureString(LG_ShortDayOfWeek(LG_Sel, 4).Substring(0, 1), F1).Width) / 2)
        C_OF(5) = CInt((17 - g.MeasureString(LG_ShortDayOfWeek(LG_Sel, 5).Substring(0, 1), F1).Width) / 2)
        C_OF(6) = CInt((17 - g.MeasureString(LG_ShortDayOfWeek(LG_Sel, 6).Substring(0, 1), F1).Width) / 2)

        For j = 0 To 30
            Per = 0          ' aucun mode présentation 
            SP = 0          ' Aucun mode presentation
            ' ind is reused as the day's first hour index; the sum and peak are gathered as in the
            ' hover panel.
            ind = (Offset + j) * 24
            Dim Hindex As Integer
            Dim VAL_DAY As Double = 0
            Dim VAL_MAX As Double = 0
            Dim val As Double
            For i = 0 To 23
                val = Conso_Get_Moy_Hour_NRJ1(ind + i)
                VAL_DAY = VAL_DAY + val        ' somme du jour 
                If val > VAL_MAX Then
                    VAL_MAX = val
                End If
            Next
            ' Y_Conso, the scaled hourly peak, is what is compared with LimWatt. Y_Light, the
            ' scaled daily total divided by 6, is the bar height; e.g. with full scale 2000 (coef
            ' 0.15), a total of 1200 gives 180/6 = 30 pixels.
            Y_Conso = CInt(VAL_MAX * VCoef_Graph_Conso30J)
            Y_Light = CInt(VAL_DAY * VCoef_Graph_Conso30J / 6)
            Y_Light2 = CInt(VAL_MAX * VCoef_Graph_Conso30J / 6)
            Hindex = j * 17
            C = MonthCalendar2.MinDate     ' mini 
            O = C.AddDays(Offset + j)
            Dim D = O.Day
            Dim N As Integer  ' composé du nom de la journée

            ' Single-digit day numbers shift 2 pixels right to stay centered in the column.
            If D < 10 Then
                g.DrawString(D.ToString, FM, MyBrush_1, Hindex + 5, 63)
            Else
                g.DrawString(D.ToString, FM, MyBrush_1, Hindex + 3, 63)

            End If
            N = O.DayOfWeek

            g.DrawString(LG_ShortDayOfWeek(LG_Sel, N).Substring(0, 1), F1, MyBrush_1, Hindex + C_OF(N), 51)

            ' Each first of the month gets a darker separator and sets P_Debut/D_Debut. Any 31
            ' consecutive days contain a first of the month, so these always end up holding the
            ' last one in the window.
            If O.Day = 1 Then           ' on test sur un premier du mois 
                g.DrawLine(P_MOIS_Pen, Hindex, 1, Hindex, 79)
                P_Debut = Hindex          ' position premier du mois 
                D_Debut = O              ' date debut du mois en cours
            Else
                g.DrawLine(Pen_FWheel, Hindex, 1, Hindex, 79)
            End If

            ' The bar is red and outlined when the day's hourly peak passes the alert line, green
            ' otherwise; both kinds are 11 pixels wide, starting 4 pixels into the column.
            If Y_Light > 0 Then            ' affiche mode lumière 
                If LimWatt > 0 AndAlso Y_Conso > LimWatt Then    ' barres en rouge si conso > limites
                    g.FillRectangle(MyBrush_5, Hindex + 4, 51 - Y_Light, 11, Y_Light)               ' 190 *** Std 
                    g.DrawLine(Pen_limit_axe, Hindex + 4, 51 - Y_Light, Hindex + 4 + 11, 51 - Y_Light)  ' limite haut 1 px 
                    g.DrawLine(Pen_limit_axe, Hindex + 4 + 11, 51 - Y_Light, Hindex + 4 + 11, 50)          ' limite droit 

                    g.DrawLine(Pen_limit_axe, Hindex + 4 - 1, 51 - Y_Light, Hindex + 4 - 1, 50)              ' valeur droite a supprimer si fin 
                Else
                    g.FillRectangle(MyBrush_4, Hindex + 4, 51 - Y_Light, 11, Y_Light)               ' 190 *** Std 
                    g.DrawLine(PenAxe_line, Hindex + 4, 51 - Y_Light, Hindex + 4 + 11, 51 - Y_Light)  ' limite haut 1 px 
                    g.DrawLine(PenAxe_line, Hindex + 4 + 11, 51 - Y_Light, Hindex + 4 + 11, 50)          ' limite droit 

                    g.DrawLine(PenAxe_line, Hindex + 4 - 1, 51 - Y_Light, Hindex + 4 - 1, 50)              ' valeur droite a supprimer si fin 
                End If

            ElseIf Y_Light2 > 0 Then

                ' When the bar height is zero, a 1-pixel mark is drawn at the scaled peak level
                ' instead.
                g.FillRectangle(MyBrush_4, Hindex + 4, 51 - Y_Light2, 11, 1)               ' 190 *** Std 
            End If
        Next
        ' The month name is written 3 pixels right of the last first-of-month in the window.
        tt = LG_Months(LG_Sel, D_Debut.Month - 1) & " " & D_Debut.Year.ToString

        g.DrawString(tt, FM2, MyBrush_2, P_Debut + 3, -2)  'placer la lib en limite de mois 

        ' Walks back a day at a time, moving 17 pixels left each step, to the previous first of
        ' the month, at most 31 days earlier, and labels it. That x can be negative, so only the
        ' end of the label shows at the left edge.
        For i = -1 To -40 Step -1
            P_Debut = P_Debut - 17
            C = D_Debut.AddDays(i)
            If C.Day = 1 Then
                tt = LG_Months(LG_Sel, D_Debut.AddDays(i).Month - 1) & " " & D_Debut.AddDays(i).Year.ToString
                g.DrawString(tt, FM2, MyBrush_2, P_Debut + 3, -2)  'placeer la lieb en limite de mois 
                Exit For
            End If
        Next

        'gère les limites de curseurs 
        g.DrawLine(Pen_limit_axe, offsetX * 17 + 1, 52, offsetX * 17 + 1, 78)         ' superieur droit 
        ' The bracket around column offsetX marks the scrollbar's day in the lower band, from y=52
        ' to y=78.
        g.DrawLine(Pen_limit_axe, offsetX * 17 + 17, 52, offsetX * 17 + 17, 78)        ' bas droit 
        g.DrawLine(Pen_limit_axe, offsetX * 17 + 1, 52, offsetX * 17 + 4, 52)         ' derniere
        g.DrawLine(Pen_limit_axe, offsetX * 17 + 17, 52, offsetX * 17 + 14, 52)       ' derniere 

        g.DrawLine(Pen_limit_axe, offsetX * 17 + 1, 78, offsetX * 17 + 4, 78)         ' derniere
        g.DrawLine(Pen_limit_axe, offsetX * 17 + 17, 78, offsetX * 17 + 14, 78)       ' derniere 

        ' The frame and baseline are drawn after the bars, so no bar covers them.
        g.DrawRectangle(P_MOIS_Pen, 0, 0, 528, 79)

        g.DrawLine(P_MOIS_Pen, 1, 51, 529, 51)

        g.Dispose()
        MyBrush_1.Dispose()
        MyBrush_2.Dispose()
        MyBrush_3.Dispose()
        MyBrush_4.Dispose()
        MyBrush_5.Dispose()
        PenAxe_line.Dispose()
        Pen_limit_axe.Dispose()
        P_MOIS_Pen.Dispose()
        Pen_FWheel.Dispose()
        Pen_FBar.Dispose()
        F1.Dispose()
        FM.Dispose()
        FM2.Dispose()
        ' Assigned after the Graphics object is disposed; Invalidate then repaints the picture
        ' with the new strip.
        Pic_Consos_40_Days.Image = Conso_40_Day_Bitmap
        Pic_Consos_40_Days.Invalidate()

    End Sub
End Class
