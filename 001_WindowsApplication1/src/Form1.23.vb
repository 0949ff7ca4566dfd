' Draws the hourly consumption graph and, while the mouse is over it, a tooltip for the 15-minute
' slot under the cursor plus its whole hour. MouseMove turns the cursor X into an hour and a
' quarter, reads that hour's record in Consos_Watt, stores values, labels and a bar height in
' Conso_Heure_* fields, then invalidates the picture. Paint reads those fields back to lay out and
' fill the tooltip. MouseLeave sets Conso_Heure_Y to -2 so the next paint shows only the bitmap.
' Other handlers acknowledge consumption alerts, place the actions menu and limit the date pickers
' to the stored span.
#Region "Imports"
Imports System
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Math
#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints the prepared Conso_Bitmap, then overlays a tooltip of two stacked boxes and a small
    ''' arrow: the top box holds the 15-minute value, with per-phase lines when the Priz has phases;
    ''' the bottom box holds the hourly sum. Everything it shows comes from fields that
    ''' Pic_Conso_Courbe_MouseMove sets before it invalidates the picture.
    ''' </summary>
    Private Sub Pic_Conso_Courbe_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic_Conso_Courbe.Paint
        Dim P2 As PointF
        Dim P1 As PointF
        Dim P3 As PointF

        ' The bitmap goes down first on every paint, so the overlay from the previous mouse
        ' position is erased before the new one is drawn.
        e.Graphics.DrawImage(Conso_Bitmap, 0, 0)

        ' -2 (set by MouseLeave, or by MouseMove when the hour has no quarter flags) skips all
        ' overlay work. -1 gets past this test, but the inner Conso_Heure_Y <> -1 test still
        ' leaves out the tooltip.
        If Conso_Heure_Y >= -1 Then

            Dim Fond_Brush_1 As SolidBrush
            Dim Fond_Brush_2 As SolidBrush
            Dim Text_Brush As SolidBrush
            Dim Graph_FillMode As System.Drawing.Drawing2D.FillMode
            Dim Graph_DrawPen As Pen
            Dim Max_Font As Font
            Dim Min_Font As Font
            Dim Grap_Font As Font
            Dim TextSize As SizeF

            Dim STR_Conso1 As String = ""
            Dim STR_Conso2 As String = ""
            Dim STR_Conso1_NRJ2 As String = ""
            Dim STR_Conso2_NRJ2 As String = ""

            Dim STR_Conso1_P1 As String = ""
            Dim STR_Conso1_P1_2 As String = ""
            Dim STR_Conso1_P2 As String = ""
            Dim STR_Conso1_P2_2 As String = ""
            Dim STR_Conso1_P3 As String = ""
            Dim STR_Conso1_P3_2 As String = ""

            Dim STR_Unit_NRJ1 As String = "kWh"
            Dim STR_Unit_NRJ2 As String = ""
            Dim STR_Unit_NRJ1_MoyH As String = "kWh"
            Dim STR_Unit_NRJ2_MoyH As String = ""

            Graph_DrawPen = New Pen(Color.White)
            Text_Brush = New SolidBrush(Color.White)
            Max_Font = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            Min_Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
            Grap_Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)

            Graph_FillMode = Drawing2D.FillMode.Winding

            Fond_Brush_2 = New SolidBrush(Color.FromArgb(50, 0, 0, 0))

            Dim MaxKWh_pixels As Integer = 0

            If GZConso_sel >= 0 Then
                If RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso_Alerte_En Then
                    ' The alert threshold is scaled the same way as Conso_Heure_Y (stored energy ×
                    ' VCoef_Graph_Conso), so the two compare in pixels. For example, 2 kWh with
                    ' VCoef_Graph_Conso = 0.01 gives 2 × 1000 × 0.01 = 20 pixels.
                    MaxKWh_pixels = RGZ(ResGzConso_Sel).Groups(GroupGzConso_Sel).Priz(GzConso_Sel).Conso_Alerte_kWh * 1000 * VCoef_Graph_Conso
                End If
            End If

            Fond_Brush_2.Dispose()

            ' Red header and body are used only when an alert threshold is set and the hovered bar
            ' is higher than it. Otherwise the boxes are green.
            If MaxKWh_pixels > 0 Then

                If Conso_Heure_Y > MaxKWh_pixels Then
                    Fond_Brush_1 = New SolidBrush(Color.FromArgb(216, 225, 54, 59))
                    Fond_Brush_2 = New SolidBrush(Color.FromArgb(210, 255, 64, 70))
                Else
                    Fond_Brush_1 = New SolidBrush(Color.FromArgb(210, 112, 140, 29))
                    Fond_Brush_2 = New SolidBrush(Color.FromArgb(210, 132, 165, 35))
                End If
            Else
                Fond_Brush_1 = New SolidBrush(Color.FromArgb(210, 112, 140, 29))
                Fond_Brush_2 = New SolidBrush(Color.FromArgb(210, 132, 165, 35))
            End If

            ' H1 is the height of the 15-minute box, and it grows to 72 or 84 for two or three
            ' phase lines. H2 is the height of the hourly box.
            Dim H1 As Integer = 40
            Dim H2 As Integer = 40


            ' W_NRJ2 is the full box width. W_NRJ1 is the column used to centre the first energy's
            ' value. With a second energy the box widens to 200 and the first column shrinks to
            ' 100, leaving the right part for the second energy.
            Dim W_NRJ2 As Integer = 165
            Dim W_NRJ1 As Integer = 165

            If Conso_Heure_Y <> -1 Then
                If Conso_GZ_Index <> -1 Then
                    If GZConso_sel >= 0 Then
                        ' Unit names, the second-energy column and the phase lines are only filled
                        ' for a Priz of Type 10. For any other type the box keeps the "kWh"
                        ' defaults and a single column.
                        If RGZ(ResGZConso_sel).Groups(GroupGZConso_Sel).Priz(GZConso_sel).Type = 10 Then
                            STR_Unit_NRJ1 = Str_Energy_Unit(RGZ(ResGZConso_Sel).EnrgeyType1)
                            STR_Unit_NRJ1_MoyH = Str_EnergyHour_Unit(RGZ(ResGZConso_Sel).EnrgeyType1)

                            ' An EnrgeyType2 of 255 means no second energy. In that case the NRJ2
                            ' strings stay empty, and the later drawing code tests for that.
                            If RGZ(ResGZConso_Sel).EnrgeyType2 <> 255 Then
                                W_NRJ2 = 200
                                W_NRJ1 = 100
                                STR_Unit_NRJ2 = Str_Energy_Unit(RGZ(ResGZConso_Sel).EnrgeyType2)
                                STR_Unit_NRJ2_MoyH = Str_EnergyHour_Unit(RGZ(ResGZConso_Sel).EnrgeyType2)

                                STR_Conso1_NRJ2 = String.Format("{0:0.000} {1}", Conso_Heure_NRJ2 / 1000, STR_Unit_NRJ2)
                                STR_Conso2_NRJ2 = String.Format("{0:0.000} {1}", Conso_Heure_NRJ2_MoyH / 1000, STR_Unit_NRJ2_MoyH)
                            End If

                            If RGZ(ResGZConso_Sel).Groups(GroupGzConso_Sel).Priz(GzConso_Sel).Triphase_Phase_Mode > 0 Then
                                H1 = 72
                                ' Phase values are divided by 1,000,000, while the NRJ totals are
                                ' divided by 1,000.
                                STR_Conso1_P1 = String.Format("P1: {0:0.000} {1}", Conso_Heure_P1 / 1000000, STR_Unit_NRJ1)
                                STR_Conso1_P2 = String.Format("P2: {0:0.000} {1}", Conso_Heure_P2 / 1000000, STR_Unit_NRJ1)

                                If RGZ(ResGZConso_Sel).EnrgeyType2 <> 255 Then
                                    STR_Conso1_P1_2 = String.Format("P1: {0:0.000} {1}", Conso_Heure_P1_2 / 1000000, STR_Unit_NRJ2)
                                    STR_Conso1_P2_2 = String.Format("P2: {0:0.000} {1}", Conso_Heure_P2_2 / 1000000, STR_Unit_NRJ2)
                                End If

                                If RGZ(ResGZConso_Sel).Groups(GroupGzConso_Sel).Priz(GzConso_Sel).Triphase_Phase_Mode > 1 Then
                                    H1 = 84
                                    STR_Conso1_P3 = String.Format("P3: {0:0.000} {1}", Conso_Heure_P3 / 1000000, STR_Unit_NRJ1)

                                    If RGZ(ResGZConso_Sel).EnrgeyType2 <> 255 Then
                                        STR_Conso1_P3_2 = String.Format("P3: {0:0.000} {1}", Conso_Heure_P3_2 / 1000000, STR_Unit_NRJ2)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                Dim H3 As Integer

                ' The box is centred on the cursor and then clamped into the range 3 to 529 - W -
                ' 3. For example, with W = 165 and Conso_Heure_X = 300, X1 = 300 - 82.5 - 1 =
                ' 216.5, which rounds to 216. At X = 10, X1 comes out negative and is clamped to
                ' 3.
                Dim X1 As Integer = Conso_Heure_X - (W_NRJ2 / 2) - 1
                If X1 < 3 Then X1 = 3
                If X1 > 529 - W_NRJ2 - 3 Then X1 = (529 - W_NRJ2 - 3)
                ' The arrow tip follows the raw cursor X but is clamped separately, so it can
                ' still point at the bar when the box itself is pinned to an edge.
                Dim X2 = Conso_Heure_X
                If X2 < 4 Then X2 = 4
                If X2 > 524 Then X2 = 524

                H3 = H1 + H2

                Dim Y3 As Integer

                ' 306 is used as the baseline and Conso_Heure_Y as the bar height in pixels. When
                ' there is room above the bar, the boxes sit above it with a downward arrow. For
                ' example, with H3 = 80 and Y = 50, Y3 = 170 and the tip lands at 256 = 306 - 50,
                ' the top of the bar. Otherwise the boxes go below the bar top with the arrow
                ' pointing up.
                If Conso_Heure_Y < (306 - H3 - 5 - 5) Then
                    Y3 = 306 - H3 - 5 - 1 - Conso_Heure_Y
                    P1 = New PointF(X2 + 0 - 6, Y3 + H3)
                    P2 = New PointF(X2 + 0, Y3 + H3 + 6)
                    P3 = New PointF(X2 + 0 + 6, Y3 + H3)
                Else
                    Y3 = 306 - Conso_Heure_Y + 12
                    P1 = New PointF(X2 + 0 - 6, Y3 - 1)
                    P2 = New PointF(X2 + 0, Y3 - 6 - 1)
                    P3 = New PointF(X2 + 0 + 6, Y3 - 1)
                End If

                ' These three points form the arrow triangle: it is filled with the body colour
                ' and then outlined in white.
                Dim Courbe() As PointF = New PointF() {P1, P2, P3}

                e.Graphics.FillPolygon(Fond_Brush_2, Courbe, Graph_FillMode)
                e.Graphics.DrawLines(Graph_DrawPen, Courbe)

                ' Each box has an 18-pixel header strip for the time label, drawn with
                ' Fond_Brush_1, above a body drawn with Fond_Brush_2.
                e.Graphics.FillRectangle(Fond_Brush_1, X1, Y3, W_NRJ2, 18)
                e.Graphics.FillRectangle(Fond_Brush_2, X1, Y3 + 18, W_NRJ2, H1 - 18)
                e.Graphics.DrawRectangle(Graph_DrawPen, X1 - 1, Y3 - 1, W_NRJ2 + 1, H1 + 1)

                If Conso_Heure_Y <> -1 Then
                    STR_Conso1 = String.Format("{0:0.000} {1}", Conso_Heure_NRJ1 / 1000, STR_Unit_NRJ1)
                    STR_Conso2 = String.Format("{0:0.000} {1}", Conso_Heure_NRJ1_MoyH / 1000, STR_Unit_NRJ1_MoyH)
                Else
                    STR_Conso1 = "?"
                    STR_Conso2 = "?"
                End If

                TextSize = e.Graphics.MeasureString(Conso_Plage_15mn, Min_Font)
                ' Labels are centred by measuring the string and offsetting half of the spare
                ' width. The time label uses the full box width, while the value uses only the
                ' first-energy column.
                e.Graphics.DrawString(Conso_Plage_15mn, Min_Font, Text_Brush, X1 + (W_NRJ2 - TextSize.Width) / 2 + 1, Y3 + 1)
                TextSize = e.Graphics.MeasureString(STR_Conso1, Max_Font)
                e.Graphics.DrawString(STR_Conso1, Max_Font, Text_Brush, X1 + (W_NRJ1 - TextSize.Width) / 2 + 1, Y3 + 19)

                If STR_Conso1_NRJ2 <> "" Then
                    TextSize = e.Graphics.MeasureString(STR_Conso1_NRJ2, Max_Font)
                    ' The second energy's value is centred in a column of the same W_NRJ1 width
                    ' that starts 101 pixels to the right.
                    e.Graphics.DrawString(STR_Conso1_NRJ2, Max_Font, Text_Brush, X1 + 101 + (W_NRJ1 - TextSize.Width) / 2 + 1, Y3 + 19)
                End If

                If STR_Conso1_P1 <> "" Then

                    ' Each phase line has a small coloured square marker (blue, black, orange) for
                    ' P1 to P3. The second-energy phase values at X1 + 104 have no marker.
                    e.Graphics.FillRectangle(Brushes.DodgerBlue, X1 + 2, Y3 + 46, 4, 4)
                    e.Graphics.DrawString(STR_Conso1_P1, Grap_Font, Text_Brush, X1 + 6, Y3 + 41)
                End If

                If STR_Conso1_P2 <> "" Then
                    e.Graphics.FillRectangle(Brushes.Black, X1 + 2, Y3 + 60, 4, 4)
                    e.Graphics.DrawString(STR_Conso1_P2, Grap_Font, Text_Brush, X1 + 6, Y3 + 54)
                End If

                If STR_Conso1_P3 <> "" Then
                    e.Graphics.FillRectangle(Brushes.Orange, X1 + 2, Y3 + 73, 4, 4)
                    e.Graphics.DrawString(STR_Conso1_P3, Grap_Font, Text_Brush, X1 + 6, Y3 + 67)
                End If

                If STR_Conso1_P1_2 <> "" Then
                    e.Graphics.DrawString(STR_Conso1_P1_2, Grap_Font, Text_Brush, X1 + 104, Y3 + 41)
                End If

                If STR_Conso1_P2_2 <> "" Then
                    e.Graphics.DrawString(STR_Conso1_P2_2, Grap_Font, Text_Brush, X1 + 104, Y3 + 54)
                End If

                If STR_Conso1_P3_2 <> "" Then
                    e.Graphics.DrawString(STR_Conso1_P3_2, Grap_Font, Text_Brush, X1 + 104, Y3 + 67)
                End If

                ' The hourly box is stacked directly under the 15-minute box, at Y3 + H1, with the
                ' same header and body layout.
                e.Graphics.FillRectangle(Fond_Brush_1, X1, Y3 + H1, W_NRJ2, 18)
                e.Graphics.FillRectangle(Fond_Brush_2, X1, Y3 + H1 + 18, W_NRJ2, H2 - 18)
                e.Graphics.DrawRectangle(Graph_DrawPen, X1 - 1, Y3 + H1 - 1, W_NRJ2 + 1, H2 + 1)

                TextSize = e.Graphics.MeasureString(Conso_Plage_60mn, Min_Font)
                e.Graphics.DrawString(Conso_Plage_60mn, Min_Font, Text_Brush, X1 + (W_NRJ2 - TextSize.Width) / 2 + 1, Y3 + H1 + 1)

                TextSize = e.Graphics.MeasureString(STR_Conso2, Max_Font)
                e.Graphics.DrawString(STR_Conso2, Max_Font, Text_Brush, X1 + (W_NRJ1 - TextSize.Width) / 2 + 1, Y3 + H1 + 19)

                ' The hourly NRJ2 value is gated on the 15-minute NRJ2 string, because both
                ' strings are built together in the EnrgeyType2 branch.
                If STR_Conso1_NRJ2 <> "" Then
                    TextSize = e.Graphics.MeasureString(STR_Conso2_NRJ2, Max_Font)
                    e.Graphics.DrawString(STR_Conso2_NRJ2, Max_Font, Text_Brush, X1 + 101 + (W_NRJ1 - TextSize.Width) / 2 + 1, Y3 + H1 + 19)
                End If
            End If

            ' Every pen, brush and font created in this block is disposed here, whether or not the
            ' tooltip was drawn.
            Graph_DrawPen.Dispose()
            Text_Brush.Dispose()
            Fond_Brush_1.Dispose()
            Fond_Brush_2.Dispose()
            Max_Font.Dispose()
            Min_Font.Dispose()
            Grap_Font.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Maps an energy type index to the unit shown on the hourly line: 0 and 1 give kWh, 2 and 3
    ''' give kvarh, 4 gives kVAh, and anything else gives an empty string, so no unit appears.
    ''' </summary>
    Function Str_EnergyHour_Unit(ByVal ind As Integer) As String
        Select Case ind
            Case 0, 1   ' kWh
                Return "kWh"
            Case 2, 3   'kVARh
                Return "kvarh"
            Case 4      'kVAh
                Return "kVAh"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Same mapping as Str_EnergyHour_Unit, used for the 15-minute value and the phase lines.
    ''' </summary>
    Function Str_Energy_Unit(ByVal ind As Integer) As String
        Select Case ind
            Case 0, 1   ' kWh
                Return "kWh"
            Case 2, 3   'kVARh
                Return "kvarh"
            Case 4      'kVAh
                Return "kVAh"
            Case Else
                Return ""
        End Select
    End Function

    Private Sub Pic_Conso_Courbe_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Conso_Courbe.MouseLeave
        ' -2 makes the next paint show only the bitmap.
        Conso_Heure_Y = -2
        Pic_Conso_Courbe.Invalidate()
    End Sub

    ''' <summary>
    ''' Converts the mouse X into an hour column and a quarter, fills the Conso_Heure_* fields and
    ''' both time labels that Paint uses, then asks for a repaint.
    ''' </summary>
    Private Sub Pic_Conso_Courbe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic_Conso_Courbe.MouseMove

        Dim j As Integer
        Dim k As Integer
        Dim h As Integer
        Dim m As Integer

        ' Each hour column is 22 pixels wide and there are 24 of them. Fix truncates, so X = 100
        ' gives hour 4 (100 / 22 = 4.54). Clamping keeps any X past the last column on hour 23.
        Conso_Offset_Heure = Fix(e.X / 22)

        If Conso_Offset_Heure > 23 Then
            Conso_Offset_Heure = 23
        ElseIf Conso_Offset_Heure < 0 Then
            Conso_Offset_Heure = 0
        End If

        Conso_Heure_X = e.X

        m = 0

        ' The offset inside the column picks the quarter: 0–5 gives :00, 6–10 gives :15, 11–15
        ' gives :30, and the rest gives :45. For example, X = 100 gives h = 100 - 88 = 12, so :30.
        ' m carries the end hour forward only for :45.
        h = e.X - (Conso_Offset_Heure * 22)
        If h <= 5 Then
            j = 0
        ElseIf h <= 10 Then
            j = 15
        ElseIf h <= 15 Then
            j = 30
        Else
            j = 45
            m = 1
        End If

        ' Spaces are used as padding and underscores as the real separators, so replacing spaces
        ' with "0" pads the minutes and then "_" becomes a space. For example, hour 4 at :45 gives
        ' "4:45_-_5: 0", then "4:45 - 5:00". Hour 23 wraps to "23:45 - 0:00". Replace applies only
        ' to the formatted part, not to the language prefix.
        Conso_Plage_15mn = LG_Conso_Periode(LG_Sel) & String.Format("{0}:{1,2}_-_{2}:{3,2}", Conso_Offset_Heure, j, ((Conso_Offset_Heure + m) Mod 24), (j + 15) Mod 60).Replace(" ", "0").Replace("_", " ")
        Conso_Plage_60mn = LG_Conso_Horaire(LG_Sel) & String.Format("{0}:00-{1}:00", Conso_Offset_Heure, ((Conso_Offset_Heure + 1) Mod 24)).Replace(" ", "0")

        If GZConso_sel >= 0 Then
            ' Maps the hour on screen to a record of the selected Priz's Conso array. Any index
            ' outside 0 to Conso_Count - 1 becomes -1, and the phase lookups below and the Paint
            ' phase lines are then skipped.
            Conso_GZ_Index = Consos_Offset_Hour + Conso_Offset_Heure - Conso_GZ_Delta_Index + 1

            If Conso_GZ_Index >= RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GzConso_Sel).Conso_Count Or Conso_GZ_Index < 0 Then Conso_GZ_Index = -1
        Else
            Conso_GZ_Index = -1
        End If

        ' k is the Consos_Watt record of the hovered hour, which the flag tests and the value
        ' reads below use.
        k = Consos_Offset_Hour + Conso_Offset_Heure

        Conso_Heure_NRJ1_MoyH = 0
        Conso_Heure_NRJ2_MoyH = 0

        ' Bits 0 to 3 of Flag_Hour mark which quarters (:00, :15, :30, :45) have data. The hourly
        ' sum adds only the flagged quarters, for each energy separately.
        If (Consos_Watt(k).Flag_Hour And &HF) > 0 Then

            If (Consos_Watt(k).Flag_Hour And 1) > 0 Then
                Conso_Heure_NRJ1_MoyH += Consos_Watt(k).NRJ1_00
            End If
            If (Consos_Watt(k).Flag_Hour And 2) > 0 Then
                Conso_Heure_NRJ1_MoyH += Consos_Watt(k).NRJ1_15
            End If
            If (Consos_Watt(k).Flag_Hour And 4) > 0 Then
                Conso_Heure_NRJ1_MoyH += Consos_Watt(k).NRJ1_30
            End If
            If (Consos_Watt(k).Flag_Hour And 8) > 0 Then
                Conso_Heure_NRJ1_MoyH += Consos_Watt(k).NRJ1_45
            End If

            If (Consos_Watt(k).Flag_Hour And 1) > 0 Then
                Conso_Heure_NRJ2_MoyH += Consos_Watt(k).NRJ2_00
            End If
            If (Consos_Watt(k).Flag_Hour And 2) > 0 Then
                Conso_Heure_NRJ2_MoyH += Consos_Watt(k).NRJ2_15
            End If
            If (Consos_Watt(k).Flag_Hour And 4) > 0 Then
                Conso_Heure_NRJ2_MoyH += Consos_Watt(k).NRJ2_30
            End If
            If (Consos_Watt(k).Flag_Hour And 8) > 0 Then
                Conso_Heure_NRJ2_MoyH += Consos_Watt(k).NRJ2_45
            End If

            ' 0 is a temporary marker. A missing quarter sets it to -1, and otherwise it is
            ' replaced by the bar height below.
            Conso_Heure_Y = 0

            If j = 0 Then ' Ecart de  0 a 15
                If (Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).Flag_Hour And 1) > 0 Then
                    Conso_Heure_NRJ1 = Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).NRJ1_00
                    Conso_Heure_NRJ2 = Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).NRJ2_00

                    ' When the Conso index is -1, the phase fields keep their earlier values.
                    ' Paint also tests Conso_GZ_Index before showing them, so those values are
                    ' never displayed.
                    If Conso_GZ_Index <> -1 Then
                        Conso_Heure_P1 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP1_00
                        Conso_Heure_P2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP2_00
                        Conso_Heure_P3 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP3_00

                        Conso_Heure_P1_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP1_00
                        Conso_Heure_P2_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP2_00
                        Conso_Heure_P3_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP3_00

                    End If
                Else
                    Conso_Heure_Y = -1      ' pas de data
                End If
            ElseIf j = 15 Then
                If (Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).Flag_Hour And 2) > 0 Then
                    Conso_Heure_NRJ1 = Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).NRJ1_15
                    Conso_Heure_NRJ2 = Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).NRJ2_15

                    If Conso_GZ_Index <> -1 Then
                        Conso_Heure_P1 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP1_15
                        Conso_Heure_P2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP2_15
                        Conso_Heure_P3 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP3_15

                        Conso_Heure_P1_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP1_15
                        Conso_Heure_P2_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP2_15
                        Conso_Heure_P3_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP3_15
                    End If

                Else
                    Conso_Heure_Y = -1      ' pas de data
                End If
            ElseIf j = 30 Then
                If (Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).Flag_Hour And 4) > 0 Then
                    Conso_Heure_NRJ1 = Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).NRJ1_30
                    Conso_Heure_NRJ2 = Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).NRJ2_30

                    If Conso_GZ_Index <> -1 Then
                        Conso_Heure_P1 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP1_30
                        Conso_Heure_P2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP2_30
                        Conso_Heure_P3 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP3_30

                        Conso_Heure_P1_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP1_30
                        Conso_Heure_P2_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP2_30
                        Conso_Heure_P3_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP3_30
                    End If

                Else
                    Conso_Heure_Y = -1      ' pas de data
                End If
            Else
                If (Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).Flag_Hour And 8) > 0 Then
                    Conso_Heure_NRJ1 = Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).NRJ1_45
                    Conso_Heure_NRJ2 = Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).NRJ2_45

                    If Conso_GZ_Index <> -1 Then
                        Conso_Heure_P1 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP1_45
                        Conso_Heure_P2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP2_45
                        Conso_Heure_P3 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy1.ValueP3_45

                        Conso_Heure_P1_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP1_45
                        Conso_Heure_P2_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP2_45
                        Conso_Heure_P3_2 = RGZ(ResGZConso_sel).Groups(GroupGzConso_Sel).Priz(GZConso_sel).Conso(Conso_GZ_Index).Energy2.ValueP3_45
                    End If

                Else
                    Conso_Heure_Y = -1      ' pas de data
                End If
            End If

            If Conso_Heure_Y = 0 Then
                ' The bar height in pixels is the quarter's first energy times the vertical scale.
                ' A zero value therefore gives 0, which still shows the tooltip.
                Conso_Heure_Y = Conso_Heure_NRJ1 * VCoef_Graph_Conso
            End If
        Else
            ' With no quarter flagged, a Flag_Hour of exactly 0 gives -1, while any other value,
            ' such as 192 set by Init_Scr_Consos, gives -2, which hides the overlay.
            If Consos_Watt(Consos_Offset_Hour + Conso_Offset_Heure).Flag_Hour = 0 Then
                Conso_Heure_Y = -1
            Else
                Conso_Heure_Y = -2
            End If
        End If
        Pic_Conso_Courbe.Invalidate()
    End Sub

    ''' <summary>
    ''' Shows the actions menu at a fixed offset below the form's title bar and 330 pixels in from
    ''' its border.
    ''' </summary>
    Private Sub But_Actions_Conso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Actions_Conso.Click
        Dim el_top As Integer
        Dim i As Integer

        Menu_Actions_Consos.Visible = True
        Panel_OptionsActionsCalTreeView.Visible = True
        el_top = Me.Top + TitlebarHeight + 60 + 32

        ' The position is reassigned up to 101 times and the loop stops as soon as Top reads back
        ' as the requested value.
        For i = 0 To 100
            Menu_Actions_Consos.Top = el_top
            Menu_Actions_Consos.Left = Me.Left + BorderWidth + 330
            If Menu_Actions_Consos.Top = el_top Then
                Exit For
            End If
        Next
        Menu_Actions_Consos.Refresh()
    End Sub

    Private Sub AcquitterLesAlertesDeConsommationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcquitterLesAlertesDeConsommationToolStripMenuItem.Click, But_Acquit_Alarm.Click
        ' Records the acknowledgement time as a count of 15-minute steps since 2001-01-01, using
        ' the current time truncated to the hour. For example, 2001-01-02 00:00 gives 1 day / 15
        ' min = 96. Since DT2 is a whole hour, the count is always a multiple of 4.
        Dim DatTime_Current As DateTime = New Date(2001, 1, 1)
        Dim DT As DateTime = DateTime.Now
        Dim DT2 As DateTime = New Date(DT.Year, DT.Month, DT.Day, DT.Hour, 0, 0, 0)
        Dim Num As Integer

        Num = ((DT2.Ticks - DatTime_Current.Ticks) / (TimeSpan.TicksPerMinute * 15))   ' 15 mns de précision dans les dates de derniére acquitement

        Prefs_AlerteConso_Date_Acq = Num     ' Date courante en cours de la dernière accusée

        ' The alert state is re-evaluated only after the new acknowledgement count is stored, and
        ' the tree icons are refreshed last so they reflect the result.
        Control_Alerte_Conso()
        Control_Date_Consommations()
        TV_Reseau_Conso_Set_Pictos()
    End Sub

    ''' <summary>
    ''' Prepares the consumption screen: it sets the calendar and the four date pickers to a span
    ''' ending today, marks every hourly record as holding no quarter data, then rebuilds the tree,
    ''' computes the data and draws the views.
    ''' </summary>
    Sub Init_Scr_Consos()
        Dim Hour_Pointer As Integer
        Dim DT_previous As TimeSpan
        Dim DT As DateTime = DateTime.Now

        ' Both event flags are cleared while the date controls are changed, and
        ' DTP_Conso_Day_Event is set back to True once the values are in place.
        Conso_Event_EN = False
        DT_previous = New TimeSpan(1, 0, 0, 0)

        DTP_Conso_Day_Event = False
        ' The span runs from midnight 3659 days ago to 23:59:59.099 today, which is 3660 days in
        ' total.
        MonthCalendar2.MaxDate = New DateTime(DT.Year, DT.Month, DT.Day, 23, 59, 59, 99)
        MonthCalendar2.MinDate = New DateTime(DT.Year, DT.Month, DT.Day, 0, 0, 0, 0).Subtract(New TimeSpan(3659, 0, 0, 0))
        MonthCalendar2.SelectionRange.Start = DT
        MonthCalendar2.SetSelectionRange(DT, DT)

        DTP_Du_1.MaxDate = MonthCalendar2.MaxDate
        DTP_Du_1.MinDate = MonthCalendar2.MinDate
        DTP_Au_1.MaxDate = MonthCalendar2.MaxDate
        DTP_Au_1.MinDate = MonthCalendar2.MinDate
        DTP_Du_2.MaxDate = MonthCalendar2.MaxDate
        DTP_Du_2.MinDate = MonthCalendar2.MinDate
        DTP_Au_2.MaxDate = MonthCalendar2.MaxDate
        DTP_Au_2.MinDate = MonthCalendar2.MinDate

        ' The pickers' values are set only after their MinDate and MaxDate, so the current time
        ' falls inside the new range.
        DTP_Du_1.Value = DT
        DTP_Du_2.Value = DT
        DTP_Au_1.Value = DT
        DTP_Au_2.Value = DT

        DTP_Conso_Day_Event = True

        ' 366 × 24 × 10 = 87,840 hourly records, which equals the 3660 days the calendar allows.
        ' 192 leaves bits 0 to 3 clear, so MouseMove counts no quarter in any hour until the
        ' records are filled.
        For Hour_Pointer = 0 To (366 * 24 * 10 - 1)
            Consos_Watt(Hour_Pointer).Flag_Hour = 192
        Next

        Conso_Event_EN = True
        ' The tree is rebuilt only when Req_Rebuild_TV_conso is set. The calls that follow
        ' recompute and redraw on every call.
        If Req_Rebuild_TV_conso Then Create_TreeView_Conso()

        TV_Reseau_Conso_Set_Pictos()
        Calcul_Conso_GZ()
        AFF_Infos_RGZ_Conso()
        Aff_Conso_Range()
        Trace_Conso_31_Days()

        TV_Reseau_Conso_Set_Pictos()
        Set_Buttons_GZ_Conso_TreeView()

    End Sub

    ''' <summary>
    ''' Moves the upper limit of the calendar and of all four pickers to the end of the current day,
    ''' leaving the lower limits as they are.
    ''' </summary>
    Sub Refresh_Max_DateTimePicker()
        Dim DatT As DateTime = DateTime.Now
        Dim Moins1H As TimeSpan
        Dim EP As Boolean

        Moins1H = New TimeSpan(1, 0, 0, 0)

        ' The previous event flag is saved and restored rather than forced back to True, so a
        ' caller that had events disabled keeps them disabled.
        EP = DTP_Conso_Day_Event
        DTP_Conso_Day_Event = False
        MonthCalendar2.MaxDate = New DateTime(DatT.Year, DatT.Month, DatT.Day, 23, 59, 59, 99)
        DTP_Du_1.MaxDate = MonthCalendar2.MaxDate
        DTP_Au_1.MaxDate = MonthCalendar2.MaxDate
        DTP_Du_2.MaxDate = MonthCalendar2.MaxDate
        DTP_Au_2.MaxDate = MonthCalendar2.MaxDate
        DTP_Conso_Day_Event = EP
    End Sub

End Class
