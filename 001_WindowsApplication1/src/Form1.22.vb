' Draws one day of energy data as a 24-column bar chart into Conso_Bitmap, then fills the day's
' total, hourly average and cost labels and moves the calendar to that day. Each column can hold
' four bars, one per quarter of the hour, read from Consos_Watt. Bars are coloured by an optional
' alert threshold, and per-phase lines are drawn over them. The scrollbar and calendar handlers
' keep Consos_Offset_Hour and the selected date in step. Trace_Conso sets the shared
' Conso_GZ_Index and lineX_prec state that Conso_Draw_Line_Phases reads and updates, so the phase
' routine is only meaningful when called from inside Trace_Conso's column loop.
Imports System
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "************************ Trace_Graph_Conso ***************************"


    ''' <summary>
    ''' Renders the 24 hours starting at Consos_Offset_Hour. Columns are 22 px wide, the plot
    ''' baseline is y=308 and the hour labels sit below it. Every pen, brush, font and the Graphics
    ''' object are created here and disposed at the end.
    ''' </summary>
    Sub Trace_Conso()
        ' With no selection there is no RGZ entry to read units or alert settings from, so nothing
        ' is drawn.
        If ResGZConso_sel < 0 Then Exit Sub

        Dim Y2 As Integer

        Dim Font_Scala8_8 As New Font("roboto", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim Font_Scala8_10 As New Font("roboto", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim Font_Arial10_8 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim Font_Arial10_10b As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)

        Dim g1 As Graphics
        g1 = Graphics.FromImage(Me.Conso_Bitmap)

        Dim penGrille As New Pen(Color.FromArgb(205, 205, 205))
        Dim penGrille_clair As New Pen(Color.FromArgb(230, 230, 230))
        Dim penVert As New Pen(Color.FromArgb(169, 212, 45))
        Dim penAlerteSeuil As New Pen(Color.Red)
        Dim brushTitre As New SolidBrush(Color.FromArgb(112, 112, 112))

        Dim brushConso_Easy_00 As New SolidBrush(Color.FromArgb(169, 212, 45))
        Dim brushConso_Easy_15 As New SolidBrush(Color.FromArgb(150, 189, 40))
        Dim brushConso_Easy_30 As New SolidBrush(Color.FromArgb(132, 165, 35))
        Dim brushConso_Easy_45 As New SolidBrush(Color.FromArgb(113, 142, 30))
        Dim brushConso_Alerte_00 As New SolidBrush(Color.FromArgb(255, 64, 70))
        Dim brushConso_Alerte_15 As New SolidBrush(Color.FromArgb(227, 57, 62))
        Dim brushConso_Alerte_30 As New SolidBrush(Color.FromArgb(199, 50, 55))
        Dim brushConso_Alerte_45 As New SolidBrush(Color.FromArgb(171, 43, 47))

        Dim brushJourClair As New SolidBrush(Color.FromArgb(237, 237, 237))
        Dim brushJourFonce As New SolidBrush(Color.FromArgb(228, 228, 228))
        Dim brushNuitClair As New SolidBrush(Color.FromArgb(255, 255, 255))
        Dim brushNuitFonce As New SolidBrush(Color.FromArgb(246, 246, 246))

        Dim brushFond_Jour As New SolidBrush(Color.FromArgb(255, 255, 255))
        Dim brushFond_Moy As New SolidBrush(Color.FromArgb(255, 255, 255))
        ' Marge vamut hour
        Dim Y As Integer = 6
        Dim x As Integer
        Dim xx As Integer
        Dim strlng As SizeF
        Dim Jour As DateTime
        Dim d As Integer
        Dim mois As Integer
        Dim Day As Integer
        Dim Conso_Alerte_Hour As Double

        Dim Conso_Hour_Sum1 As Double = 0
        Dim Conso_Hour_Sum2 As Double = 0
        Dim Conso_Hour_ValuePrec_Sum As Double = 0

        ' The threshold is stored in kWh and multiplied by 1000 so it is on the same scale as the
        ' bar values. For example, 1.5 kWh gives 1500. A value of 0 turns off both alert colouring
        ' and the red threshold line.
        If GZConso_sel >= 0 AndAlso RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso_Alerte_En Then
            Conso_Alerte_Hour = RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso_Alerte_kWh * 1000.0
        Else
            Conso_Alerte_Hour = 0
        End If


        ' Clears the 24*22 = 528 px strip under the baseline, where the hour labels are drawn.
        g1.FillRectangle(brushFond_Jour, 0, 309, 24 * 22, 16)


        For h As Integer = 0 To 23

            ' Day index of this hour, found by truncating (offset + h) / 24. For example, offset
            ' 48 and h=5 give 53/24 = 2.2, which truncates to 2. Even and odd days get different
            ' shading. After the loop, Day holds the index for h=23.
            Day = Consos_Offset_Hour + h
            Day = Fix(Day / 24)
            x = h * 44
            If (Day And 1) <> 0 Then
                g1.FillRectangle(brushJourClair, x + 1, 24 * 0 + 1, 23, 307)
                g1.FillRectangle(brushJourFonce, x + 23, 24 * 0 + 1, 23, 307)
            Else
                g1.FillRectangle(brushNuitClair, x + 1, 24 * 0 + 1, 23, 307)
                g1.FillRectangle(brushNuitFonce, x + 23, 24 * 0 + 1, 23, 307)
            End If

        Next

        ' Echelles has two columns per row, so Length/2 is the row count and d is the last row.
        ' For example, Length 20 gives 10 rows and d=9. That row gives the grid step (column 0)
        ' and the number of grid lines (column 1).
        d = CInt(Echelles.Length / 2 - 1)

        For h As Integer = 0 To Echelles(d, 1)
            Dim yy As Double
            yy = Convert.ToDouble(h * Echelles(d, 0)) * VCoef_Graph_Conso

            ' The grid pen depends on the parity of the last column's day, because Day still holds
            ' that value from the shading loop.
            If (Day And 1) <> 0 Then
                g1.DrawLine(penGrille, 0, 308 - CInt(yy), 529, 308 - CInt(yy))
            Else
                g1.DrawLine(penGrille_clair, 0, 308 - CInt(yy), 529, 308 - CInt(yy))
            End If
        Next

        ' A negative lineX_prec tells Conso_Draw_Line_Phases not to join its first point to a
        ' previous one.
        lineX_prec = -1

        For h As Integer = 0 To 23

            If GZConso_sel >= 0 Then
                ' Maps the display hour to an index in the selected item's Conso array. An index
                ' outside 0 to Conso_Count-1 becomes -1, which disables alert checks and phase
                ' lines for this column.
                Conso_GZ_Index = Consos_Offset_Hour + h - Conso_GZ_Delta_Index + 1

                If Conso_GZ_Index >= RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso_Count Or Conso_GZ_Index < 0 Then
                    Conso_GZ_Index = -1
                End If
            Else
                Conso_GZ_Index = -1
                ' With no item selected, the phase-line chain is broken for every column.
                lineX_prec = -1
            End If


            ' Hour-of-day label, wrapped into 0–23. For example, offset 30 gives 6, and h=20 gives
            ' 26, which wraps to 2. Exactly one column among the 24 gets hour 0.
            y = Consos_Offset_Hour Mod 24
            y = y + h

            If y > 23 Then
                y = y - 24
            End If


            ' The data for this column is Consos_Watt(Consos_Offset_Hour + h). Bits 0–3 of its
            ' Flag_Hour say which quarters have values.
            x = h * 22

            If h = 23 Then
                h = 23
            End If


            ' *************************** YYYY ***************************
            mois = Consos_Offset_Hour + h

            ' ******************************************
            If (Consos_Watt(mois).Flag_Hour And &HF) > 0 Then
                ' ************ CONSO NRJ1 : Easy tariff  *************
                If (Consos_Watt(mois).Flag_Hour And &H1) > 0 Then   ' NRJ1 ?

                    ' Bit 0 selects the first-quarter bar at x. The next bits use offsets x+5,
                    ' x+10 and x+15, so four 5 px bars fit inside the 22 px column. Bar height is
                    ' the value times VCoef_Graph_Conso.
                    Y2 = CInt(Consos_Watt(mois).NRJ1_00 * VCoef_Graph_Conso)

                    If Conso_Alerte_Hour > 0 AndAlso Conso_GZ_Index >= 0 Then
                        ' The alert check is passed the hour's Conso index and threshold, but not
                        ' the quarter. All four bars of an hour therefore get the same answer for
                        ' the same inputs.
                        If Control_Seuil_Alerte(ResGZConso_sel, GroupGZConso_sel, GZConso_sel, Conso_GZ_Index, Conso_Alerte_Hour) Then
                            Conso_Draw_Bar(g1, x, Y2, brushConso_Alerte_00)
                        Else
                            Conso_Draw_Bar(g1, x, Y2, brushConso_Easy_00)
                        End If
                    Else
                        Conso_Draw_Bar(g1, x, Y2, brushConso_Easy_00)
                    End If

                    ' Lignes Couleurs Info Phase
                    If Conso_GZ_Index >= 0 Then
                        Conso_Draw_Line_Phases(g1, h, 0)
                    End If
                Else
                    ' A missing quarter breaks the phase line, so the next point is not connected
                    ' across the gap.
                    lineX_prec = -1
                End If


                ' ************ CONSO NRJ1 : Easy tariff  *************
                If (Consos_Watt(mois).Flag_Hour And &H2) > 0 Then   ' NRJ1 ?

                    Y2 = CInt(Consos_Watt(mois).NRJ1_15 * VCoef_Graph_Conso)

                    If Conso_Alerte_Hour > 0 AndAlso Conso_GZ_Index >= 0 Then
                        If Control_Seuil_Alerte(ResGZConso_sel, GroupGZConso_sel, GZConso_sel, Conso_GZ_Index, Conso_Alerte_Hour) Then
                            Conso_Draw_Bar(g1, x + 5, Y2, brushConso_Alerte_15)
                        Else
                            Conso_Draw_Bar(g1, x + 5, Y2, brushConso_Easy_15)
                        End If
                    Else
                        Conso_Draw_Bar(g1, x + 5, Y2, brushConso_Easy_15)
                    End If

                    ' Lignes Couleurs Info Phase
                    If Conso_GZ_Index >= 0 Then
                        Conso_Draw_Line_Phases(g1, h, 1)
                    End If
                Else
                    lineX_prec = -1
                End If

                ' ************ CONSO NRJ1 : Easy tariff  *************
                If (Consos_Watt(mois).Flag_Hour And &H4) > 0 Then   ' NRJ1 ?

                    Y2 = CInt(Consos_Watt(mois).NRJ1_30 * VCoef_Graph_Conso)

                    If Conso_Alerte_Hour > 0 AndAlso Conso_GZ_Index >= 0 Then
                        If Control_Seuil_Alerte(ResGZConso_sel, GroupGZConso_sel, GZConso_sel, Conso_GZ_Index, Conso_Alerte_Hour) Then
                            Conso_Draw_Bar(g1, x + 10, Y2, brushConso_Alerte_30)
                        Else
                            Conso_Draw_Bar(g1, x + 10, Y2, brushConso_Easy_30)
                        End If
                    Else
                        Conso_Draw_Bar(g1, x + 10, Y2, brushConso_Easy_30)
                    End If

                    ' Lignes Couleurs Info Phase
                    If Conso_GZ_Index >= 0 Then
                        Conso_Draw_Line_Phases(g1, h, 2)
                    End If
                Else
                    lineX_prec = -1
                End If


                ' ************ CONSO NRJ1 : Easy tariff  *************
                If (Consos_Watt(mois).Flag_Hour And &H8) > 0 Then   ' NRJ1 ?

                    Y2 = CInt(Consos_Watt(mois).NRJ1_45 * VCoef_Graph_Conso)

                    If Conso_Alerte_Hour > 0 AndAlso Conso_GZ_Index >= 0 Then
                        If Control_Seuil_Alerte(ResGZConso_sel, GroupGZConso_sel, GZConso_sel, Conso_GZ_Index, Conso_Alerte_Hour) Then
                            Conso_Draw_Bar(g1, x + 15, Y2, brushConso_Alerte_45)
                        Else
                            Conso_Draw_Bar(g1, x + 15, Y2, brushConso_Easy_45)
                        End If
                    Else
                        Conso_Draw_Bar(g1, x + 15, Y2, brushConso_Easy_45)
                    End If

                    ' Lignes Couleurs Info Phase
                    If Conso_GZ_Index >= 0 Then
                        Conso_Draw_Line_Phases(g1, h, 3)
                    End If
                Else
                    lineX_prec = -1
                End If

            ElseIf Consos_Watt(Consos_Offset_Hour + h).Flag_Hour = 128 Then

                ' Scan ahead to see if there is some data to display
                y2 = Consos_Offset_Hour + h + 1
                ' Flag 128 with no quarter bits: the next entry is examined. "...." is drawn when
                ' that entry is flagged 192 or the array ends, and "?" is drawn otherwise.
                If y2 < Consos_Watt.Length Then
                    If Consos_Watt(y2).Flag_Hour = 192 Then
                        g1.DrawString("....", Font_Scala8_10, brushTitre, x + 5, 288)
                    Else
                        g1.DrawString("?", Font_Scala8_10, brushTitre, x + 5, 288)
                    End If
                Else
                    g1.DrawString("....", Font_Scala8_10, brushTitre, x + 5, 288)
                End If

                lineX_prec = -1
            Else
                ' Any other flag with no quarter bits shows "...." and also breaks the phase line.
                g1.DrawString("....", Font_Scala8_10, brushTitre, x + 5, 288)

                lineX_prec = -1
            End If

            ' A short tick under each column at x, from 309 to 312.
            g1.DrawLine(penVert, x, 309, x, 312)

            Dim Echelle_Str As String
            Echelle_Str = y.ToString
            Echelle_Str = Echelle_Str + "h"
            strlng = g1.MeasureString(Echelle_Str, Font_Scala8_10)

            ' Centres the label in the 22 px column. For example, a 14 px wide "5h" is shifted by
            ' (22-14)>>1 = 4 px.
            g1.DrawString(Echelle_Str, Font_Scala8_10, brushTitre, x + ((22 - CInt(strlng.Width)) >> 1), 310)

            ' A vertical separator after the 23h column marks the end of a day.
            If y = 23 Then
                g1.DrawLine(penVert, x + 21 + 1, 0, x + 21 + 1, 308)
            End If

            ' At the midnight column, sums 24 hourly values from that column for both energies.
            ' When the scrollbar sets the offset, it is a multiple of 24, so midnight is column 0
            ' and the sums cover exactly the displayed hours. The loop reuses d and mois, so both
            ' are overwritten here.
            If y = 0 Then
                Conso_Hour_Sum1 = 0
                Conso_Hour_Sum2 = 0
                For d = 0 To 23
                    Conso_Hour_Sum1 = Conso_Hour_Sum1 + Conso_Get_Moy_Hour_NRJ1(Consos_Offset_Hour + h + d)
                    Conso_Hour_Sum2 = Conso_Hour_Sum2 + Conso_Get_Moy_Hour_NRJ2(Consos_Offset_Hour + h + d)
                Next
                d = x
                If x <> 0 Then
                    Conso_Hour_ValuePrec_Sum = 0
                    For mois = 0 To 23
                        Conso_Hour_ValuePrec_Sum = Conso_Hour_ValuePrec_Sum + Conso_Get_Moy_Hour_NRJ1(Consos_Offset_Hour + h + mois - 24)
                    Next
                    xx = x - (22 * 24)
                Else
                    xx = 0
                End If
            End If

        Next

        ' recup Date
        Jour = Consos_Date_23h - New System.TimeSpan(3660 - Day - 1, 0, 0, 0)

        d = d + 3

        ' Jour, computed just above, steps back from Consos_Date_23h using the last column's Day.
        ' For example, Day = 3658 subtracts 3660-3658-1 = 1 day. Clearing DTP_Conso_Day_Event
        ' makes the calendar's DateChanged handler exit, so the programmatic selection below does
        ' not move the scrollbar back.
        DTP_Conso_Day_Event = False

        ' Refresh_Max_DateTimePicker is called before any selection beyond the calendar's current
        ' MaxDate.
        If Jour > MonthCalendar2.MaxDate Then
            Refresh_Max_DateTimePicker()
        End If

        MonthCalendar2.SelectionRange.Start = Jour
        MonthCalendar2.SetSelectionRange(Jour, Jour)

        DTP_Conso_Day_Event = True
        ' The language format is filled with day, month and year. Spaces are then turned into
        ' zeros and underscores into spaces, so a space-padded " 5" is shown as "05".
        L_DTP_Conso_Day2.Text = String.Format(Lg_Format_Date(LG_Sel), MonthCalendar2.SelectionRange.Start.Day, MonthCalendar2.SelectionRange.Start.Month, MonthCalendar2.SelectionRange.Start.Year).Replace(" ", "0").Replace("_", " ")

        Dim str_unit As String
        str_unit = Str_EnergyHour_Unit(RGZ(ResGZConso_sel).EnrgeyType1)
        ' Sums are divided by 1000 for display. The unit text comes from the primary energy type.
        L_Conso_Day.Text = String.Format("{0:0.000} {1}", Conso_Hour_Sum1 / 1000.0, str_unit)

        ' Cost is the displayed quantity (sum/1000) times the tariff, followed by the selected
        ' currency text.
        L_PrixCalcTot.Text = String.Format("{0:0.00}", Conso_Hour_Sum1 * CDbl(Num_Tarif_KWh.Value) / 1000.0) & " " & CB_Monnaie.Text

        ' Hourly average over the 24 columns. The cost below uses the same tariff formula.
        Dim Conso_Moy_Hour_Sum1 As Double = Conso_Hour_Sum1 / 24.0

        L_Conso_Day_Moy.Text = String.Format("{0:0.000} {1}", Conso_Moy_Hour_Sum1 / 1000.0, str_unit)
        L_PrixCalcMoy.Text = String.Format("{0:0.00}", Conso_Moy_Hour_Sum1 * CDbl(Num_Tarif_KWh.Value) / 1000.0) & " " & CB_Monnaie.Text

        ' An energy type of 255 means no second energy, so dashes are shown instead of values.
        If RGZ(ResGZConso_sel).EnrgeyType2 <> 255 Then
            str_unit = Str_EnergyHour_Unit(RGZ(ResGZConso_sel).EnrgeyType2)
            L_Conso_Day2.Text = String.Format("{0:0.000} {1}", Conso_Hour_Sum2 / 1000.0, str_unit)
            L_Conso_Day_Moy2.Text = String.Format("{0:0.000} {1}", Conso_Hour_Sum2 / 24.0 / 1000.0, str_unit)
        Else
            L_Conso_Day2.Text = "- - -"
            L_Conso_Day_Moy2.Text = "- - -"
        End If

        ' Frame lines on the left, bottom and top edges. The right edge comes from the per-day
        ' separators.
        g1.DrawLine(penVert, 0, 0, 0, 308)
        g1.DrawLine(penVert, 0, 308, 529, 308)
        g1.DrawLine(penVert, 0, 0, 529, 0)

        If Conso_Alerte_Hour > 0 Then
            ' The threshold is scaled like the bars and drawn as a red line. For example, 1500
            ' times a coefficient of 0.1 gives 150 px, so the line is at y = 308-150 = 158.
            d = CInt(Convert.ToInt32(Conso_Alerte_Hour) * VCoef_Graph_Conso)
            g1.DrawLine(penAlerteSeuil, 1, 308 - d, 527, 308 - d)
        End If

        ' Every GDI object created above is released here.
        g1.Dispose()
        Font_Scala8_8.Dispose() : Font_Scala8_10.Dispose() : Font_Arial10_8.Dispose() : Font_Arial10_10b.Dispose()
        penGrille.Dispose() : penGrille_clair.Dispose() : penVert.Dispose() : penAlerteSeuil.Dispose() : brushTitre.Dispose()
        brushConso_Easy_00.Dispose() : brushConso_Easy_15.Dispose() : brushConso_Easy_30.Dispose() : brushConso_Easy_45.Dispose()
        brushConso_Alerte_00.Dispose() : brushConso_Alerte_15.Dispose() : brushConso_Alerte_30.Dispose() : brushConso_Alerte_45.Dispose()
        brushJourClair.Dispose() : brushJourFonce.Dispose() : brushNuitClair.Dispose() : brushNuitFonce.Dispose()
        brushFond_Jour.Dispose() : brushFond_Moy.Dispose()

        ' Forces the picture box to repaint after the bitmap has been updated.
        Pic_Conso_Courbe.Refresh()

    End Sub
    ''' <summary>
    ''' Draws a 5 px wide bar of height y upward from the baseline at 308, starting at x+1. A height
    ''' of zero or less draws nothing. For example, x=54 fills columns 55–59.
    ''' </summary>
    Sub Conso_Draw_Bar(ByVal g1 As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal Col As SolidBrush)
        If y > 0 Then
            g1.FillRectangle(Col, x + 1, 308 - y, 5, y)
        End If

    End Sub

    ''' <summary>
    ''' Adds one point per phase for quarter q of column h and joins it to the previous point. It
    ''' uses the shared Conso_GZ_Index, lineX_prec and lineY_prec_P1..P3 set by Trace_Conso.
    ''' </summary>
    Sub Conso_Draw_Line_Phases(ByVal g1 As Graphics, ByVal h As Integer, ByVal q As Integer)
        Dim vol1 As Double, vol2 As Double, vol3 As Double
        Dim y As Integer
        Dim x As Integer

        ' ****************** Positionnement  horizontale ******************

        x = (h * 22) + 3 + (q * 5)

        ' Phase lines are drawn only for modes 1 and 2. Mode 1 draws phases 1 and 2, and mode 2
        ' adds phase 3. The point's x is the centre of the quarter's bar: column start + 3 + q*5.
        If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Triphase_Phase_Mode >= 1 AndAlso _
            RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Triphase_Phase_Mode <= 2 Then
            ' ****************** Charge Tableau des Valeurs ******************

            Select Case q

                ' Quarter 0 reads the _00 values. Cases 1 and 2 read _15 and _30, and any other q
                ' reads _45. Each value is divided by 1000 before scaling.
                Case 0
                    vol1 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP1_00) / 1000.0
                    vol2 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP2_00) / 1000.0
                    vol3 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP3_00) / 1000.0

                Case 1
                    vol1 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP1_15) / 1000.0
                    vol2 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP2_15) / 1000.0
                    vol3 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP3_15) / 1000.0

                Case 2
                    vol1 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP1_30) / 1000.0
                    vol2 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP2_30) / 1000.0
                    vol3 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP3_30) / 1000.0

                Case Else
                    vol1 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP1_45) / 1000.0
                    vol2 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP2_45) / 1000.0
                    vol3 = CDbl(RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP3_45) / 1000.0

            End Select

            ' ****************** Phases 1 ******************

            y = CInt(vol1 * VCoef_Graph_Conso)
            ' Converts to a bitmap y measured upward from the baseline.
            y = 308 - y

            ' A segment is drawn only when a previous point exists in the current unbroken run.
            If lineX_prec >= 0 Then
                g1.DrawLine(Pens.DodgerBlue, lineX_prec, lineY_prec_P1, x, y)
            End If

            lineY_prec_P1 = y

            ' ****************** Phases 2 ******************

            y = CInt(vol2 * VCoef_Graph_Conso)
            y = 308 - y

            If lineX_prec >= 0 Then
                g1.DrawLine(Pens.Black, lineX_prec, lineY_prec_P2, x, y)
            End If

            lineY_prec_P2 = y

            ' ****************** Phases 3 ******************

            If RGZ(ResGZConso_sel).Groups(GroupGZConso_sel).Priz(GZConso_sel).Triphase_Phase_Mode = 2 Then
                ' The third phase is plotted only in mode 2. In mode 1, lineY_prec_P3 keeps its
                ' old value.
                y = CInt(vol3 * VCoef_Graph_Conso)
                y = 308 - y

                If lineX_prec >= 0 Then
                    g1.DrawLine(Pens.Orange, lineX_prec, lineY_prec_P3, x, y)
                End If

                lineY_prec_P3 = y
            End If

        End If

        ' Updated in every mode, so the next call joins its points from this x.
        lineX_prec = x

    End Sub


    ' ************************************************************************************************************
    ' Gestion du Scroll et du Calendrier
    ' ************************************************************************************************************

    Private Sub HScrollBar_Consos_ValueChanged(sender As System.Object, e As System.EventArgs) Handles HScrollBar_Consos.ValueChanged
        ' Each scrollbar step is one day, which keeps the window aligned to midnight. The offset
        ' is stored even when network events are disabled, and only the redraw calls below are
        ' skipped.
        Consos_Offset_Hour = HScrollBar_Consos.Value * 24

        If Me.Reseau_Event_EN = False Then Exit Sub
        AFF_Infos_RGZ_Conso()
        Trace_Conso_31_Days()

    End Sub

    Private Sub DTP_Conso_Day_ValueChanged(sender As System.Object, e As System.EventArgs) Handles MonthCalendar2.DateChanged
        Dim Jour As DateTime
        Dim ts As System.TimeSpan
        Dim d As Integer

        ' This flag is cleared while Trace_Conso sets the selection itself. Without the check, a
        ' redraw would feed back into the scrollbar.
        If Me.DTP_Conso_Day_Event = False Then Exit Sub
        If Me.Reseau_Event_EN = False Then Exit Sub

        Jour = MonthCalendar2.SelectionRange.Start
        ts = New TimeSpan(Jour.Ticks - MonthCalendar2.MinDate.Ticks)
        ' Whole days between the selected date and MinDate, with any partial day truncated. For
        ' example, 10 days after MinDate gives 10.
        d = CInt(Fix(ts.TotalDays))

        ' Only dates inside the scrollbar range move it. Setting a new Value raises
        ' HScrollBar_Consos_ValueChanged, which sets the offset to d*24 (for example, 240).
        ' Out-of-range dates leave the chart unchanged, but the label below is still updated.
        If d <= HScrollBar_Consos.Maximum AndAlso d >= HScrollBar_Consos.Minimum Then
            HScrollBar_Consos.Value = d
        End If

        L_DTP_Conso_Day2.Text = String.Format(Lg_Format_Date(LG_Sel), MonthCalendar2.SelectionRange.Start.Day, MonthCalendar2.SelectionRange.Start.Month, MonthCalendar2.SelectionRange.Start.Year).Replace(" ", "0").Replace("_", " ")

    End Sub

#End Region


End Class
