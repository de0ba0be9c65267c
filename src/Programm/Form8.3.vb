Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Graphics
Namespace Programm
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level drawing state shared by the handler. Netz is set before each dwl or dwl1 call:
    ''' 10 for gridlines, and 1 to 7 and 0 for the eight curve slots, in the order of the legend
    ''' colors.
    ''' </summary>
    Dim a As Integer
    Dim b As Integer
    Dim c As Integer
    Dim d As Integer
    ''' <summary>
    ''' Inside Button1_Click the EventArgs parameter is also named e, so there the bare name e means
    ''' that parameter and this field is hidden.
    ''' </summary>
    Dim e As Integer
    Dim f As Integer
    Dim Zaehler As Integer
    Dim y1 As Single
    Dim y2 As Single
    Dim dtt As Single
    Dim h As Integer

    ''' <summary>
    ''' Redraws the whole chart on each click. It clears the form, draws the frame and grid, and
    ''' then plots the checked curves in a fixed order into at most eight legend slots. Coordinates
    ''' passed to dwl are offsets from the lower-left corner, in hours after Stundemin and in kelvin
    ''' above tmin.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' While Sperre is 1 the click does nothing, and whatever is on screen stays.
        If Sperre = 1 Then Exit Sub
        ' This Graphics object is only used to wipe the form. Every line of the chart is drawn
        ' later inside drawRahmen, dwl and dwl1, not through dc.
        Dim dc As Graphics
        ' Drawing goes straight onto the form surface instead of through a Paint event, so a
        ' repaint of the window can erase the chart until the next click.
        dc = CreateGraphics()
        ' Filling with BackColor removes the previous chart. Without it, curves whose boxes were
        ' unchecked since the last click would stay visible under the new drawing.
        dc.Clear(BackColor)
        ' Disposing right after Clear releases what CreateGraphics acquired, so dc must not be
        ' used past this line.
        dc.Dispose()

        ' Korrekturzahl_BQ is reset to 0 on every click. Korrekturzahl_BT below works differently:
        ' it is set once and then left at 1.
        Korrekturzahl_BQ = 0

        ' Results are loaded only on the first click. Kontrolle stays 1 afterwards, so later
        ' clicks reuse the loaded arrays.
        If Kontrolle = 0 Then
            ' The load runs before the frame block reads BSmax and before any curve array such as
            ' tKV, VSim, t11 or toben is read, so this order has to be kept.
            Call ERGEBNISLADUNG()
            ' Kontrolle is set only after the load returns. If ERGEBNISLADUNG raises an error,
            ' Kontrolle stays 0 and the next click tries the load again.
            Kontrolle = 1
        End If

        '**************************BILDRAHMEN
        'Rahmengröße
        If Korrekturzahl_BT = 0 Then
            ' These axis defaults are applied once. After Korrekturzahl_BT becomes 1, later clicks
            ' keep whatever tmin, tmax, Stundemin, Stundemax and Teilung hold at that moment, so
            ' values changed between clicks are drawn as they are.
            tmin = -10
            tmax = 30
            Stundemin = 0
            ' The hour axis defaults to the whole range from 0 to BSmax. Every curve loop below
            ' reads its arrays up to index Stundemax, so BSmax must stay within their upper bound.
            Stundemax = BSmax
            Korrekturzahl_BT = 1
            ' With Teilung 4 and the −10..30 range, the temperature axis gets four major divisions
            ' of (30 − (−10)) / 4 = 10 K each, and the grid loop below makes 20 passes.
            Teilung = 4
        End If

        ' TextBox18 is emptied on each click and is not written again anywhere in this handler.
        TextBox18.Text = ""

        ' Label for the middle of the temperature axis. Int rounds toward minus infinity, so
        ' −10..30 gives 10, while −5..2 gives −1.5 and shows −2.
        tMittel = (tmax + tmin) / 2
        tMittel = Int(tMittel)
        TextBox17.Text = tMittel.ToString
        ' Hour labels at the quarter marks, cut to whole hours. For 0..8760 they are 2190, 4380
        ' and 6570; for 0..10 they are 2, 5 and 7.
        Stundeteil = (Stundemax - Stundemin) / 4
        Stundea = Int(Stundemin + Stundeteil)
        Stundeb = Int(Stundemin + 2 * Stundeteil)
        Stundec = Int(Stundemin + 3 * Stundeteil)

        ' The five hour labels go to TextBox10, 11, 12, 13 and 15, in order from Stundemin to
        ' Stundemax.
        TextBox10.Text = Stundemin.ToString
        TextBox11.Text = Stundea.ToString
        TextBox12.Text = Stundeb.ToString
        TextBox13.Text = Stundec.ToString
        TextBox15.Text = Stundemax.ToString
        ' TextBox16 shows Teilung, the number of major temperature divisions that the grid loop
        ' below uses.
        TextBox16.Text = Teilung.ToString



        'Inhalte löschen
        TextBox5.Text = ""
        ' Together with TextBox5 above, these are the eight legend boxes. They stay empty while
        ' the curves are drawn and are filled from cc1 to cc8 only at the end of the handler.
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox9.Text = ""
        TextBox21.Text = ""
        TextBox22.Text = ""
        TextBox20.Text = ""
        TextBox19.Text = ""
        TextBox4.Text = ""
        ' TextBox1 gets the chart title, and TextBox2 and TextBox3 get tmax and tmin as the two
        ' end values of the temperature axis.
        TextBox1.Text = "Temperaturverläufe"
        TextBox2.Text = tmax.ToString
        TextBox3.Text = tmin.ToString

        ' The frame is drawn after the clear and before the grid and the curves. Each later line
        ' is painted on top, so curves cover gridlines where they cross.
        Call drawRahmen()

        ' Gridlines use Netz 10, a value that no curve slot uses.
        Netz = 10
        ' Length of the short temperature ticks: 1 % of the hour span, for example 87.6 for 8760
        ' hours.
        x = CSng((Stundemax - Stundemin) / 100)
        ' Teilung major divisions, each cut into 5 steps. For −10..30 with Teilung 4, dHH = 40 / 5
        ' / 4 = 2 K and k runs from 1 to 20. Every fifth step (10, 20, 30 and 40 K above tmin)
        ' gets a full-width line and the rest get short ticks. If tmax equals tmin, dHH is 0 and
        ' every line lands on the bottom edge.
        dHH = (tmax - tmin) / 5 / Teilung
        ' k starts at 1, so the grid adds nothing at y = 0. The last pass, k = Teilung * 5, lands
        ' on y = tmax − tmin, the top edge.
        For k = 1 To (Teilung * 5) Step 1
            ' For −10..30, k = 3 gives y = 6, a short tick at −4 °C, and k = 5 gives y = 10, a
            ' full line at 0 °C.
            y = k * dHH
            ' True only when k is a multiple of 5.
            If (k / 5 = Int(k / 5)) Then
                ' This is a full-width line from the left edge (x = 0) to the right edge, whose x
                ' equals the hour span.
                Call dwl(0, y, Stundemax - Stundemin, y)
            Else
                ' This is a short tick from the left edge out to x, the 1 % length computed above.
                Call dwl(0, y, x, y)
            End If
        Next

        ' Netz is set to the grid value again before the hour lines, so they are drawn with the
        ' same setting as the temperature gridlines.
        Netz = 10

        ' Height of the short hour ticks along the bottom: 1/50 of the temperature span, which is
        ' 0.8 K for −10..30.
        y = (tmax - tmin) / 50
        ' Full-height lines at one quarter, one half and three quarters of the span and at its
        ' end, matching the hour labels set above.
        x1 = CSng((Stundemax - Stundemin) / 4)
        ' For 0..8760 this vertical line runs at x = 2190 from y = 0 up to y = 40, which is the
        ' full height for −10..30.
        Call dwl(x1, 0, x1, tmax - tmin)
        ' The half-span line, at 4380 for 0..8760, lines up with the Stundeb label.
        x1 = CSng((Stundemax - Stundemin) / 2)
        Call dwl(x1, 0, x1, tmax - tmin)
        x1 = CSng(((Stundemax - Stundemin) * 3) / 4)
        Call dwl(x1, 0, x1, tmax - tmin)
        ' The last vertical line sits at the right edge, where x equals the whole hour span.
        x1 = Stundemax - Stundemin
        Call dwl(x1, 0, x1, tmax - tmin)



        ' Short ticks at every twelfth of the span except 3/12, 6/12 and 9/12, which already carry
        ' full-height lines. Here 1/6 and 1/3 are 2/12 and 4/12.
        x1 = CSng((Stundemax - Stundemin) / 12)
        ' For 0..8760 the short ticks fall at 730, 1460, 2920, 3650, 5110, 5840, 7300 and 8030
        ' hours after Stundemin, each y high, which is 0.8 K for −10..30.
        Call dwl(x1, 0, x1, y)
        x1 = CSng((Stundemax - Stundemin) / 6)
        Call dwl(x1, 0, x1, y)
        x1 = CSng((Stundemax - Stundemin) / 3)
        Call dwl(x1, 0, x1, y)
        x1 = CSng(((Stundemax - Stundemin) * 5) / 12)
        Call dwl(x1, 0, x1, y)
        x1 = CSng(((Stundemax - Stundemin) * 7) / 12)
        Call dwl(x1, 0, x1, y)
        x1 = CSng(((Stundemax - Stundemin) * 8) / 12)
        Call dwl(x1, 0, x1, y)
        x1 = CSng(((Stundemax - Stundemin) * 10) / 12)
        Call dwl(x1, 0, x1, y)
        x1 = CSng(((Stundemax - Stundemin) * 11) / 12)
        Call dwl(x1, 0, x1, y)

        '*********************Stundemin = Stunde, von der an gerechnet wird
        '*********************Stundemax = Stunde, bis zu der gerechnet wird


        cc1 = ""
        cc2 = ""
        cc3 = ""
        cc4 = ""
        cc5 = ""
        cc6 = ""
        cc7 = ""
        cc8 = ""


        ' TextBox4 gets the unit label of the temperature axis.
        TextBox4.Text = " °C"

        '******************Vorlauf
        Zahl = 0

        ' CheckState 1 is Checked, so an indeterminate box (2) is not plotted.
        If (CheckBox1.CheckState = 1 And Zahl < 8) Then
            ' Zahl counts the legend slots taken so far. Because of the Zahl < 8 test, at most
            ' eight curves are drawn, and a checked box met after the eighth slot is skipped with
            ' no line and no legend entry.
            Zahl = Zahl + 1
            ' Zahl was below 8 before the increment, so it is now 1 to 8, and exactly one branch
            ' fills that slot's legend text and sets its Netz.
            If Zahl = 1 Then
                cc1 = "Kollektorvorlauf (Eintritt) - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Kollektorvorlauf (Eintritt) - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Kollektorvorlauf (Eintritt) - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Kollektorvorlauf (Eintritt) - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Kollektorvorlauf (Eintritt) - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Kollektorvorlauf (Eintritt) - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Kollektorvorlauf (Eintritt) - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Kollektorvorlauf (Eintritt) - schwarz"
                Netz = 0
            End If

            ' The loop reads Stunde + 1, so tKV, tKR and VSim must hold entries through Stundemax.
            ' A span shorter than one hour draws nothing.
            For Stunde = Stundemin To Stundemax - 1

                ' t1 and t2 are the flow temperatures at the two ends of the hour step from Stunde
                ' to Stunde + 1.
                t1 = tKV(Stunde)
                t2 = tKV(Stunde + 1)

                ' x is counted from the left edge. With Stundemin 100 and Stunde 105, the segment
                ' runs from x1 = 5 to x2 = 6.
                x1 = CSng(Stunde - Stundemin)
                x2 = CSng(Stunde + 1 - Stundemin)

                ' A segment is drawn only where VSim is positive at both ends. Where VSim turns
                ' positive at the next hour, a flat segment at that next hour's temperature fills
                ' the step. Where VSim at the next hour is 0 or less, the curve has a gap.
                If VSim(Stunde) > 0 And VSim(Stunde + 1) > 0 Then
                    ' Spans over 500 hours go through dwl1 instead of dwl, with the same
                    ' arguments. Only the flow and return curves switch; the ground and sun-air
                    ' curves always use dwl.
                    If (Stundemax - Stundemin) > 500 Then
                        ' y is the temperature above tmin. With tKV 45 and tmin −10 it is 55,
                        ' which lies above the frame top of 40 for −10..30, and it is passed to
                        ' dwl1 unchanged.
                        Call dwl1(x1, t1 - tmin, x2, t2 - tmin)
                    Else
                        Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                    End If
                Else
                    ' The remaining case, VSim positive at Stunde but 0 or less at Stunde + 1,
                    ' matches neither branch, so that step stays blank.
                    If VSim(Stunde) <= 0 And VSim(Stunde + 1) > 0 Then
                        If (Stundemax - Stundemin) > 500 Then
                            ' Example: VSim(10) = 0, VSim(11) = 2 and tKV(11) = 35 with tmin −10
                            ' give a horizontal line at y = 45 from x1 to x2. The curve therefore
                            ' starts one hour early, at its first running value.
                            Call dwl1(x1, t2 - tmin, x2, t2 - tmin)
                        Else
                            Call dwl(x1, t2 - tmin, x2, t2 - tmin)
                        End If
                    End If
                End If

            Next

        End If

        '**************************Rücklauf

        If (CheckBox2.CheckState = 1 And Zahl < 8) Then
            ' Slots are handed out in the fixed order of these blocks, not by which box was
            ' checked first. With flow and return both checked, flow takes slot 1 (magenta, Netz
            ' 1) and return takes slot 2 (blue, Netz 2); with only return checked, return takes
            ' slot 1.
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Kollektorrücklauf (Austritt) - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Kollektorrücklauf (Austritt) - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Kollektorrücklauf (Austritt) - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Kollektorrücklauf (Austritt) - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Kollektorrücklauf (Austritt) - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Kollektorrücklauf (Austritt) - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Kollektorrücklauf (Austritt) - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Kollektorrücklauf (Austritt) - schwarz"
                Netz = 0
            End If

            ' Same hour range and VSim gap rules as the flow curve, applied to tKR.
            For Stunde = Stundemin To Stundemax - 1


                t1 = tKR(Stunde)
                t2 = tKR(Stunde + 1)


                x1 = CSng(Stunde - Stundemin)
                x2 = CSng(Stunde + 1 - Stundemin)

                ' The return curve is gated by VSim, the same array as the flow curve, so both
                ' curves have gaps over the same hours.
                If VSim(Stunde) > 0 And VSim(Stunde + 1) > 0 Then
                    If (Stundemax - Stundemin) > 500 Then
                        Call dwl1(x1, t1 - tmin, x2, t2 - tmin)
                    Else
                        Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                    End If
                Else
                    ' Here tKR(Stunde + 1) sets the height of the flat segment, just as tKV did
                    ' for the flow curve.
                    If VSim(Stunde) <= 0 And VSim(Stunde + 1) > 0 Then
                        If (Stundemax - Stundemin) > 500 Then
                            Call dwl1(x1, t2 - tmin, x2, t2 - tmin)
                        Else
                            Call dwl(x1, t2 - tmin, x2, t2 - tmin)
                        End If
                    End If
                End If
            Next
        End If


        '***********************Erdreich t11


        If (CheckBox4.CheckState = 1 And Zahl < 8) Then
            ' Ground point 1 reads t11. Point n reads t{r}{c} with r = ((n − 1) Mod 4) + 1 and c =
            ' (n − 1) \ 4 + 1. So point 6 gives r = 2 and c = 2, the array t22, and point 9 gives
            ' r = 1 and c = 3, the array t13.
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 1 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 1 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 1 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 1 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 1 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 1 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 1 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 1 - schwarz"
                Netz = 0
            End If

            '*********************Stundemin = Stunde, von der an gerechnet wird
            '*********************Stundemax = Stunde, bis zu der gerechnet wird

            For Stunde = Stundemin + 2 To Stundemax

                ' Ground curves read Stunde − 1 and start at Stundemin + 1, so the first drawn
                ' segment runs from x = 1 to x = 2 and no segment starts at x = 0. The arrays must
                ' hold entries through Stundemax.
                t1 = t11(Stunde - 1)
                t2 = t11(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                ' A value of −273 or below at either end suppresses the segment, which leaves a
                ' gap on both sides of that hour. Nothing is clipped here: values outside
                ' tmin..tmax are passed on as they are.
                If t1 > -273 And t2 > -273 Then
                    ' Example: with Stundemin 0 and only t11(50) at −273, the segments from x = 49
                    ' to 50 and from x = 50 to 51 are both skipped, while the rest of the curve is
                    ' drawn.
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        '***********************Erdreich t21


        If (CheckBox5.CheckState = 1 And Zahl < 8) Then
            ' Point 2 reads t21 and is switched by CheckBox5. From here on, each ground block
            ' differs only in its checkbox, its array and its legend name.
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 2 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 2 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 2 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 2 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 2 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 2 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 2 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 2 - schwarz"
                Netz = 0
            End If


            ' When Stundemax is less than Stundemin + 2, for example a span from 0 to 1, this loop
            ' body never runs. The curve then stays empty while still holding its legend slot.
            For Stunde = Stundemin + 2 To Stundemax

                t1 = t21(Stunde - 1)
                t2 = t21(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        '***********************************Erdreich tKSt3


        If (CheckBox6.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 3 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 3 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 3 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 3 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 3 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 3 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 3 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 3 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t31(Stunde - 1)
                t2 = t31(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        '***********************************tKSt4


        If (CheckBox7.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 4 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 4 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 4 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 4 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 4 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 4 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 4 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 4 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t41(Stunde - 1)
                t2 = t41(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        '***********************************tKSt5 (neu)

        If (CheckBox11.CheckState = 1 And Zahl < 8) Then
            ' Points 5 to 8 take CheckBox11, 10, 9 and 8 in that order, so block order, not
            ' checkbox number, decides which curve gets the earlier slot. With only CheckBox8 and
            ' CheckBox11 checked, point 5 (CheckBox11) gets slot 1 and point 8 gets slot 2.
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 5 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 5 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 5 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 5 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 5 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 5 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 5 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 5 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                ' t12 holds point 5, the first point of the second group of four, so its first
                ' digit goes back to 1.
                t1 = t12(Stunde - 1)
                t2 = t12(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        '***********************************tKSt6 (neu)


        If (CheckBox10.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 6 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 6 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 6 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 6 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 6 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 6 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 6 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 6 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t22(Stunde - 1)
                t2 = t22(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If


        ' Point 7 (CheckBox9, t32) and point 8 (CheckBox8, t42) close the second group of four.
        If (CheckBox9.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 7 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 7 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 7 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 7 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 7 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 7 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 7 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 7 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t32(Stunde - 1)
                t2 = t32(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        If (CheckBox8.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 8 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 8 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 8 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 8 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 8 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 8 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 8 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 8 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t42(Stunde - 1)
                t2 = t42(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        ' Ausgang tKSt09

        If (CheckBox15.CheckState = 1 And Zahl < 8) Then
            ' Points 9 to 12 use CheckBox15 down to CheckBox12, together with the arrays t13, t23,
            ' t33 and t43.
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 9 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 9 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 9 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 9 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 9 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 9 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 9 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 9 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t13(Stunde - 1)
                t2 = t13(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        ' Ausgang tKSt10

        If (CheckBox14.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 10 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 10 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 10 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 10 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 10 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 10 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 10 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 10 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t23(Stunde - 1)
                t2 = t23(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        ' Ausgang tKSt11

        If (CheckBox13.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 11 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 11 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 11 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 11 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 11 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 11 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 11 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 11 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t33(Stunde - 1)
                t2 = t33(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        ' Ausgang tKSt12

        If (CheckBox12.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 12 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 12 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 12 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 12 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 12 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 12 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 12 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 12 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t43(Stunde - 1)
                t2 = t43(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        ' Ausgang tKSt13

        If (CheckBox20.CheckState = 1 And Zahl < 8) Then
            ' Points 13 to 16 use CheckBox20, 19, 18 and 16, together with t14, t24, t34 and t44.
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 13 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 13 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 13 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 13 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 13 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 13 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 13 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 13 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t14(Stunde - 1)
                t2 = t14(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        ' Ausgang tKSt14

        If (CheckBox19.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 14 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 14 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 14 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 14 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 14 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 14 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 14 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 14 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t24(Stunde - 1)
                t2 = t24(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        ' Ausgang tKSt15

        If (CheckBox18.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 15 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 15 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 15 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 15 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 15 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 15 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 15 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 15 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t34(Stunde - 1)
                t2 = t34(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If

        ' Ausgang tKSt16

        If (CheckBox16.CheckState = 1 And Zahl < 8) Then
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Erdreich Punkt 16 - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Erdreich Punkt 16 - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Erdreich Punkt 16 - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Erdreich Punkt 16 - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Erdreich Punkt 16 - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Erdreich Punkt 16 - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Erdreich Punkt 16 - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Erdreich Punkt 16 - schwarz"
                Netz = 0
            End If

            For Stunde = Stundemin + 2 To Stundemax

                t1 = t44(Stunde - 1)
                t2 = t44(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If


        'Ausgänge
        If (CheckBox26.CheckState = 1 And Zahl < 8) Then

            ' The sun-air block comes last, so it gets a slot only when fewer than eight of the
            ' boxes above are checked. With eight of them checked, it is skipped and nothing
            ' signals the omission.
            Zahl = Zahl + 1
            If Zahl = 1 Then
                cc1 = "Sonnenlufttemperatur - magenta"
                Netz = 1
            ElseIf Zahl = 2 Then
                cc2 = "Sonnenlufttemperatur - blau"
                Netz = 2
            ElseIf Zahl = 3 Then
                cc3 = "Sonnenlufttemperatur - grün"
                Netz = 3
            ElseIf Zahl = 4 Then
                cc4 = "Sonnenlufttemperatur - braun"
                Netz = 4
            ElseIf Zahl = 5 Then
                cc5 = "Sonnenlufttemperatur - grau"
                Netz = 5
            ElseIf Zahl = 6 Then
                cc6 = "Sonnenlufttemperatur - rot"
                Netz = 6
            ElseIf Zahl = 7 Then
                cc7 = "Sonnenlufttemperatur - blaugrün"
                Netz = 7
            ElseIf Zahl = 8 Then
                cc8 = "Sonnenlufttemperatur - schwarz"
                Netz = 0
            End If

            ' toben is read from index Stundemin + 1 through Stundemax. Its first segment
            ' therefore starts one hour later than those of the flow and return curves, which read
            ' from index Stundemin.
            For Stunde = Stundemin + 2 To Stundemax

                ' Sun-air temperature uses the same hour range and −273 gap rule as the ground
                ' curves.
                t1 = toben(Stunde - 1)
                t2 = toben(Stunde)

                x1 = CSng(Stunde - 1 - Stundemin)
                x2 = CSng(Stunde - Stundemin)

                If t1 > -273 And t2 > -273 Then
                    Call dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next
        End If


        ' All eight legend boxes are written on every click, so a slot left unused this time shows
        ' empty. The slot-to-box order is not the control-number order: slot 1 → TextBox6, 2 →
        ' TextBox5, 3 → TextBox7, 4 → TextBox9, 5 → TextBox21, 6 → TextBox22, 7 → TextBox20, 8 →
        ' TextBox19.
        TextBox6.Text = cc1
        TextBox5.Text = cc2
        TextBox7.Text = cc3
        TextBox9.Text = cc4
        TextBox21.Text = cc5
        TextBox22.Text = cc6
        TextBox20.Text = cc7
        TextBox19.Text = cc8

    End Sub


End Class
End Namespace
