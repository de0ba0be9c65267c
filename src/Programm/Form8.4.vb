' Loads an hourly simulation results file once and plots the selected hourly series as line
' segments on a scaled chart drawn straight onto the form. Button5 checks and stores a new scale,
' and Button7 marks the default frame to be restored. Button4 does the work: it loads the data on
' first use, applies the default scale if needed, fills the axis labels, draws frame and grid
' through drawRahmen and dwl, then draws one segment per hour for each checked series. drawRahmen
' must run before any dwl or dwl1 call, because it sets the origin and the pixels-per-unit values
' they use. Sperre, Kontrolle and Korrekturzahl_BQ are shared flags that gate drawing, loading and
' default scaling.
Namespace Programm
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prefix for the results file name that ERGEBNISLADUNG opens.
    ''' </summary>
    Public Objektbezeichnung As Object

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' A failed scale entry in Button5 leaves Sperre at 1, so nothing is drawn until Button5
        ' succeeds or Button7 clears it.
        If Sperre = 1 Then Exit Sub
        ' Erases earlier drawing. Lines painted through CreateGraphics are not kept, so a repaint
        ' of the form removes the chart until the button is pressed again.
        Dim f As Graphics = CreateGraphics()
        f.Clear(BackColor)
        f.Dispose()
        Korrekturzahl_BT = 0
        ' The file is read only on the first click. Kontrolle is set after the call, so if reading
        ' throws, the next click tries again.
        If Kontrolle = 0 Then ERGEBNISLADUNG() : Kontrolle = 1
        ' Korrekturzahl_BQ is 0 on first use and after Button7; the default frame of -50 to 50
        ' over all loaded hours then replaces any scale stored by Button5.
        If Korrekturzahl_BQ = 0 Then
            tmin = -50 : tmax = 50 : Stundemin = 0 : Stundemax = BSmax
            Korrekturzahl_BQ = 1 : Teilung = 4
        End If
        TextBox18.Text = ""
        ' Midpoint label, cut to an integer by Int: tmin -50 and tmax 50 give 0, while tmin -5 and
        ' tmax 10 give 2.
        tMittel = (tmax + tmin) / 2 : tMittel = Int(tMittel)
        TextBox17.Text = tMittel.ToString
        ' Hour labels sit at quarters of the span, each floored; for 0 to 10, Stundeteil is 2.5
        ' and the labels are 2, 5 and 7.
        Stundeteil = (Stundemax - Stundemin) / 4
        Stundea = Int(Stundemin + Stundeteil)
        Stundeb = Int(Stundemin + 2 * Stundeteil)
        Stundec = Int(Stundemin + 3 * Stundeteil)
        TextBox10.Text = Stundemin.ToString
        TextBox11.Text = Stundea.ToString
        TextBox12.Text = Stundeb.ToString
        TextBox13.Text = Stundec.ToString
        TextBox15.Text = Stundemax.ToString
        TextBox16.Text = Teilung.ToString
        ' Legend boxes are blanked first and refilled at the end from cc1 to cc8.
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox9.Text = ""
        TextBox21.Text = ""
        TextBox22.Text = ""
        TextBox20.Text = ""
        TextBox19.Text = ""
        TextBox4.Text = ""
        TextBox1.Text = "Leistungsverläufe"
        TextBox2.Text = tmax.ToString
        TextBox3.Text = tmin.ToString
        drawRahmen()
        ' Netz selects the pen inside dwl; 10 is the thin gray grid pen.
        Netz = 10
        x = (Stundemax - Stundemin) / 100
        ' Horizontal grid: the value range is split into 5 * Teilung steps. Every fifth step gets
        ' a full-width line, the rest a short tick one hundredth of the hour span long. With -50
        ' to 50 and Teilung 4, dHH is 5 and full lines fall at offsets 25, 50, 75 and 100, which
        ' are the values -25, 0, 25 and 50.
        dHH = (tmax - tmin) / 5 / Teilung
        For k = 1 To 5 * Teilung
            y = k * dHH
            ' True only when k is a multiple of 5.
            If k / 5 = Int(k / 5) Then
                dwl(0, y, Stundemax - Stundemin, y)
            Else
                dwl(0, y, x, y)
            End If
        Next k
        Netz = 10
        ' Vertical grid: full-height lines at each quarter of the hour span, and ticks one
        ' fiftieth of the value range high at the other twelfths. The 3rd, 6th, 9th and 12th
        ' twelfths already carry quarter lines.
        y = (tmax - tmin) / 50
        x1 = (Stundemax - Stundemin) / 4 : dwl(x1, 0, x1, tmax - tmin)
        x1 = (Stundemax - Stundemin) / 2 : dwl(x1, 0, x1, tmax - tmin)
        x1 = (Stundemax - Stundemin) * 3 / 4 : dwl(x1, 0, x1, tmax - tmin)
        x1 = (Stundemax - Stundemin) : dwl(x1, 0, x1, tmax - tmin)
        x1 = (Stundemax - Stundemin) / 12 : dwl(x1, 0, x1, y)
        x1 = (Stundemax - Stundemin) / 6 : dwl(x1, 0, x1, y)
        x1 = (Stundemax - Stundemin) / 3 : dwl(x1, 0, x1, y)
        x1 = (Stundemax - Stundemin) * 5 / 12 : dwl(x1, 0, x1, y)
        x1 = (Stundemax - Stundemin) * 7 / 12 : dwl(x1, 0, x1, y)
        x1 = (Stundemax - Stundemin) * 8 / 12 : dwl(x1, 0, x1, y)
        x1 = (Stundemax - Stundemin) * 10 / 12 : dwl(x1, 0, x1, y)
        x1 = (Stundemax - Stundemin) * 11 / 12 : dwl(x1, 0, x1, y)
        ' cc4 to cc8 are not set in this method, so their legend boxes stay empty.
        cc1 = "" : cc2 = "" : cc3 = "" : cc4 = "" : cc5 = "" : cc6 = "" : cc7 = "" : cc8 = ""
        If CheckBox21.CheckState = CheckState.Checked Then
            cc1 = "Kollektorleistung - magenta"
            TextBox4.Text = " W/m²"
            Netz = 1
            ' Each hour is joined to the next by one segment. All y values are passed as offsets
            ' above tmin, and values outside tmin to tmax are drawn past the frame.
            For Stunde = Stundemin To Stundemax - 1
                t1 = Arbeit(Stunde)
                t2 = Arbeit(Stunde + 1)
                x1 = Stunde - Stundemin
                x2 = Stunde + 1 - Stundemin
                ' Collector power is drawn only where VSim is above 0 at both ends. Where VSim
                ' turns positive at the next hour, a flat segment at the next hour's value is
                ' drawn instead. Stretches where the next hour has VSim at or below 0 stay blank.
                If VSim(Stunde) > 0 And VSim(Stunde + 1) > 0 Then
                    ' Spans over 500 hours use dwl1, whose colored pens are 4 pixels wide instead
                    ' of 2.
                    If Stundemax - Stundemin > 500 Then
                        dwl1(x1, t1 - tmin, x2, t2 - tmin)
                    Else
                        dwl(x1, t1 - tmin, x2, t2 - tmin)
                    End If
                ElseIf VSim(Stunde) <= 0 And VSim(Stunde + 1) > 0 Then
                    If Stundemax - Stundemin > 500 Then
                        dwl1(x1, t2 - tmin, x2, t2 - tmin)
                    Else
                        dwl(x1, t2 - tmin, x2, t2 - tmin)
                    End If
                End If
            Next Stunde
        End If
        If CheckBox17.CheckState = CheckState.Checked Then
            cc2 = "Wärmestromdichte von Erdsohle - blau"
            TextBox4.Text = " W/m²"
            Netz = 2
            For Stunde = Stundemin To Stundemax - 1
                t1 = QErde(Stunde)
                t2 = QErde(Stunde + 1)
                x1 = Stunde - Stundemin
                x2 = Stunde + 1 - Stundemin
                ' Segments starting at hour 0 are skipped; ERGEBNISLADUNG fills these arrays from
                ' index 1.
                If Stunde > 0 Then
                    dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next Stunde
        End If
        If CheckBox22.CheckState = CheckState.Checked Then
            cc3 = "Wärmestromdichte von Erdoberfläche - grün"
            TextBox4.Text = " W/m²"
            Netz = 3
            For Stunde = Stundemin To Stundemax - 1
                t1 = QSonne(Stunde)
                t2 = QSonne(Stunde + 1)
                x1 = Stunde - Stundemin
                x2 = Stunde + 1 - Stundemin
                If Stunde > 0 Then
                    dwl(x1, t1 - tmin, x2, t2 - tmin)
                End If
            Next Stunde
        End If
        TextBox6.Text = cc1
        TextBox5.Text = cc2
        TextBox7.Text = cc3
        TextBox9.Text = cc4
        TextBox21.Text = cc5
        TextBox22.Text = cc6
        TextBox20.Text = cc7
        TextBox19.Text = cc8
    End Sub

    ''' <summary>
    ''' Converts offsets in data units (hours from Stundemin, values above tmin) to pixels. x grows
    ''' right from x0 by xLL per hour. y is subtracted from y0 because screen y grows downward: with
    ''' y0 300 and yH 2, dy1 25 maps to pixel 250.
    ''' </summary>
    Private Sub dwl(ByVal dx1 As Double, ByVal dy1 As Double, ByVal dx2 As Double, ByVal dy2 As Double)
        Dim x1 As Single = Convert.ToSingle(x0 + dx1 * xLL)
        Dim y1 As Single = Convert.ToSingle(y0 - dy1 * yH)
        Dim x2 As Single = Convert.ToSingle(x0 + dx2 * xLL)
        Dim y2 As Single = Convert.ToSingle(y0 - dy2 * yH)
        Dim f1 As New Pen(Color.Black, 2)
        Dim f6 As New Pen(Color.Magenta, 2)
        Dim f2 As New Pen(Color.Blue, 2)
        Dim f3 As New Pen(Color.Green, 2)
        Dim f4 As New Pen(Color.Brown, 2)
        Dim f7 As New Pen(Color.Red, 2)
        Dim f8 As New Pen(Color.Gray, 2)
        Dim f9 As New Pen(Color.LightSeaGreen, 2)
        Dim f0 As New Pen(Color.Gray, 1)
        ' The pen follows the shared Netz value: 0 black, 1 magenta, 2 blue, 3 green, 4 brown, 5
        ' gray, 6 red, 7 light sea green, 10 thin gray. Any other value draws nothing. All pens
        ' and the Graphics are created and disposed on every call.
        Dim f As Graphics = CreateGraphics()
        If Netz = 0 Then f.DrawLine(f1, x1, y1, x2, y2) : f.Dispose()
        If Netz = 1 Then f.DrawLine(f6, x1, y1, x2, y2) : f.Dispose()
        If Netz = 2 Then f.DrawLine(f2, x1, y1, x2, y2) : f.Dispose()
        If Netz = 3 Then f.DrawLine(f3, x1, y1, x2, y2) : f.Dispose()
        If Netz = 4 Then f.DrawLine(f4, x1, y1, x2, y2) : f.Dispose()
        If Netz = 5 Then f.DrawLine(f8, x1, y1, x2, y2) : f.Dispose()
        If Netz = 6 Then f.DrawLine(f7, x1, y1, x2, y2) : f.Dispose()
        If Netz = 7 Then f.DrawLine(f9, x1, y1, x2, y2) : f.Dispose()
        If Netz = 10 Then f.DrawLine(f0, x1, y1, x2, y2) : f.Dispose()
        f1.Dispose() : f6.Dispose() : f2.Dispose() : f3.Dispose() : f4.Dispose() : f7.Dispose() : f8.Dispose() : f9.Dispose() : f0.Dispose() : f.Dispose()
    End Sub

    ''' <summary>
    ''' Same mapping and pen choice as dwl, but the colored pens are 4 pixels wide; the Netz 10 grid
    ''' pen stays at 1 pixel.
    ''' </summary>
    Private Sub dwl1(ByVal dx1 As Double, ByVal dy1 As Double, ByVal dx2 As Double, ByVal dy2 As Double)
        Dim x1 As Single = Convert.ToSingle(x0 + dx1 * xLL)
        Dim y1 As Single = Convert.ToSingle(y0 - dy1 * yH)
        Dim x2 As Single = Convert.ToSingle(x0 + dx2 * xLL)
        Dim y2 As Single = Convert.ToSingle(y0 - dy2 * yH)
        Dim f1 As New Pen(Color.Black, 4)
        Dim f6 As New Pen(Color.Magenta, 4)
        Dim f2 As New Pen(Color.Blue, 4)
        Dim f3 As New Pen(Color.Green, 4)
        Dim f4 As New Pen(Color.Brown, 4)
        Dim f7 As New Pen(Color.Red, 4)
        Dim f8 As New Pen(Color.Gray, 4)
        Dim f9 As New Pen(Color.LightSeaGreen, 4)
        Dim f0 As New Pen(Color.Gray, 1)
        Dim f As Graphics = CreateGraphics()
        If Netz = 0 Then f.DrawLine(f1, x1, y1, x2, y2) : f.Dispose()
        If Netz = 1 Then f.DrawLine(f6, x1, y1, x2, y2) : f.Dispose()
        If Netz = 2 Then f.DrawLine(f2, x1, y1, x2, y2) : f.Dispose()
        If Netz = 3 Then f.DrawLine(f3, x1, y1, x2, y2) : f.Dispose()
        If Netz = 4 Then f.DrawLine(f4, x1, y1, x2, y2) : f.Dispose()
        If Netz = 5 Then f.DrawLine(f8, x1, y1, x2, y2) : f.Dispose()
        If Netz = 6 Then f.DrawLine(f7, x1, y1, x2, y2) : f.Dispose()
        If Netz = 7 Then f.DrawLine(f9, x1, y1, x2, y2) : f.Dispose()
        If Netz = 10 Then f.DrawLine(f0, x1, y1, x2, y2) : f.Dispose()
        f1.Dispose() : f6.Dispose() : f2.Dispose() : f3.Dispose() : f4.Dispose() : f7.Dispose() : f8.Dispose() : f9.Dispose() : f0.Dispose() : f.Dispose()
    End Sub

    ''' <summary>
    ''' Takes the chart geometry from the label boxes. The origin is at the horizontal center of
    ''' TextBox10 and the vertical center of TextBox3. The right end is at the center of TextBox15
    ''' and the top at the center of TextBox2, so the labels sit at the axis ends.
    ''' </summary>
    Private Sub drawRahmen()
        Dim f As Graphics = CreateGraphics()
        f.Dispose()
        x0 = TextBox10.Left + TextBox10.Width / 2    'p.X
        y0 = TextBox3.Top + TextBox3.Height / 2      'p.Y
        LL = TextBox15.Left + TextBox15.Width / 2 - x0 'Breite
        HH = y0 - TextBox2.Top - TextBox2.Height / 2  'Höhe
        Netz = 0
        ' Pixels per hour and per value unit; Button5 only accepts spans of at least 2.
        xLL = LL / (Stundemax - Stundemin)
        yH = HH / (tmax - tmin)
        Netz = 0
        'Anfang x-Achse
        dwl(0, 0, Stundemax - Stundemin, 0)
        'Anfang y-Achse
        dwl(0, 0, 0, tmax - tmin)
        'Anfang Nullachse
        If tmin < 0 And tmax > 0 Then
            ' A zero line is drawn only when the range crosses 0; with -50 to 50 it lies at offset
            ' 50, half way up.
            dwl(0, -tmin, Stundemax - Stundemin, -tmin)
        End If
    End Sub

    ''' <summary>
    ''' Reads the results file as sequential text on file number 1. Input takes values one after
    ''' another, so they must be read in exactly the order they were written. The order is: header
    ''' values, then for each hour 1 to BSmax the 23 values VSim, QSonne, QErde, Arbeit, t11 to t44,
    ''' tKV, tKR and toben, then 37 skipped values per year, then four depths and four widths.
    ''' </summary>
    Sub ERGEBNISLADUNG()
        Datei = Objektbezeichnung + "Ergebnis.dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try
        Input(1, BSmax) : Input(1, Betriebmax)
        Input(1, iKollektor) : Input(1, imax) : Input(1, kmax)
        ' Values read into mist are discarded; reading them keeps the file position in step.
        Input(1, Dz) : Input(1, mist) : Input(1, mist) : Input(1, mist) : Input(1, mist)
        Input(1, mist) : Input(1, mist) : Input(1, QKollektor) : Input(1, Dtau)
        Input(1, TSim) : Input(1, TKollektor)
        ' Index 0 of the hourly arrays is not filled here.
        For BS = 1 To BSmax
            Input(1, VSim(BS))
            Input(1, QSonne(BS)) : Input(1, QErde(BS))
            Input(1, Arbeit(BS))
            Input(1, t11(BS))
            Input(1, t12(BS))
            Input(1, t13(BS))
            Input(1, t14(BS))
            Input(1, t21(BS))
            Input(1, t22(BS))
            Input(1, t23(BS))
            Input(1, t24(BS))
            Input(1, t31(BS))
            Input(1, t32(BS))
            Input(1, t33(BS))
            Input(1, t34(BS))
            Input(1, t41(BS))
            Input(1, t42(BS))
            Input(1, t43(BS))
            Input(1, t44(BS))
            Input(1, tKV(BS))
            Input(1, tKR(BS))
            Input(1, toben(BS))
        Next BS
        Input(1, Jahremax)
        For Jahre = 1 To Jahremax
            Monat = 1
' Label loop: three values for each of 12 months, then one more per year, all discarded.
Input_Elemente:
            Input(1, mist) : Input(1, mist) : Input(1, mist)
            Monat = Monat + 1
            If Monat <= 12 Then GoTo Input_Elemente
            Input(1, mist)
        Next Jahre
        Input(1, Tiefe1) : Input(1, Tiefe2) : Input(1, Tiefe3) : Input(1, Tiefe4)
        Input(1, Breite1) : Input(1, Breite2) : Input(1, Breite3) : Input(1, Breite4)
        Finally
            ' The file is closed even when a read fails. The exception still leaves the method, so
            ' the text boxes below are not updated.
            FileClose(1)
        End Try
        ' Widths are shown times 1000 with no decimals, so 0.25 gives "250". Depths and the two
        ' times keep two decimals.
        TextBox8.Text = fo30(Breite1 * 1000) 'b1
        TextBox23.Text = fo30(Breite2 * 1000)
        TextBox24.Text = fo30(Breite3 * 1000)
        TextBox29.Text = fo30(Breite4 * 1000)
        TextBox30.Text = fo22(Tiefe1) 'Einheit m
        TextBox31.Text = fo22(Tiefe2)
        TextBox32.Text = fo22(Tiefe3)
        TextBox33.Text = fo22(Tiefe4)
        TextBox35.Text = fo22(TSim)
        TextBox25.Text = fo22(TKollektor)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Clears an earlier block first, so a later valid entry unlocks Button4.
        Sperre = 0
        TextBox18.Text = ""
        ' Text is converted implicitly to the numeric fields, and Integer fields are rounded.
        ' Non-numeric input sets Sperre before any conversion.
        If Not (IsNumeric(TextBox2.Text) And IsNumeric(TextBox3.Text) And IsNumeric(TextBox15.Text) And IsNumeric(TextBox10.Text) And IsNumeric(TextBox16.Text)) Then TextBox18.Text = "Falsche Maßstabseingabe!" : Sperre = 1 : Exit Sub
        ' Before the first Button4 click, these values are overwritten by the default frame, since
        ' Korrekturzahl_BQ is still 0 then.
        tmax = TextBox2.Text : tmin = TextBox3.Text
        Stundemax = TextBox15.Text : Stundemin = TextBox10.Text
        Teilung = TextBox16.Text
        ' This only stores the new scale; drawing happens on Button4. A difference below 2, or
        ' Teilung of 0 or less, or hours outside 0 to BSmax once data is loaded, sets Sperre.
        If tmax >= tmin + 2 And Stundemax >= Stundemin + 2 And Teilung > 0 And Stundemin >= 0 And (Kontrolle = 0 Or Stundemax <= BSmax) Then Exit Sub
        TextBox18.Text = "Falsche Maßstabseingabe! (Unterschied <2)"
        Sperre = 1
    End Sub

    ''' <summary>
    ''' Resets the flags so the next Button4 click redraws with the default frame, discarding any
    ''' scale stored by Button5, valid or not.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Korrekturzahl_BT = 0
        Korrekturzahl_BQ = 0 '0 führt zum Anfangsrahmen
        Sperre = 0
        TextBox18.Text = ""
    End Sub

    ''' <summary>
    ''' Returns a fixed-width string with one decimal. The absolute value is formatted, and the sign
    ''' comes from a literal minus in the pattern. Thresholds sit where rounding adds a digit: 9.96
    ''' gives " 10.0" and -3.46 gives " -3.5". A later If overrides an earlier one, so 123.4 gives
    ''' "123.4".
    ''' </summary>
    Function fo31(ByVal x)  'Format für 1 Nachkommastelle auf positive und negative Werte
        Dim xBetrag As Single
        xBetrag = Math.Abs(x)
        If xBetrag < 9.95 And x >= 0 Then fo31 = Format(xBetrag, "  0.0")
        If xBetrag < 9.95 And x < 0 Then fo31 = Format(xBetrag, " -0.0")
        If xBetrag >= 9.95 And x >= 0 Then fo31 = Format(xBetrag, " 00.0")
        If xBetrag >= 9.95 And x < 0 Then fo31 = Format(xBetrag, "-00.0")
        If xBetrag >= 99.95 And x >= 0 Then fo31 = Format(xBetrag, "000.0")
    End Function

    ''' <summary>
    ''' Same scheme with no decimals and thresholds at 9.5 and 99.5: 8 gives "  8", 9.6 gives " 10"
    ''' and 250 gives "250".
    ''' </summary>
    Function fo30(ByVal x)  'Format für keine Nachkommastelle auf positive und negative Werte
        Dim xBetrag As Single
        xBetrag = Math.Abs(x)
        If xBetrag < 9.5 And x >= 0 Then fo30 = Format(xBetrag, "  0")
        If xBetrag < 9.5 And x < 0 Then fo30 = Format(xBetrag, " -0")
        If xBetrag >= 9.5 And x >= 0 Then fo30 = Format(xBetrag, " 00")
        If xBetrag >= 9.5 And x < 0 Then fo30 = Format(xBetrag, "-00")
        If xBetrag >= 99.5 And x >= 0 Then fo30 = Format(xBetrag, "000")
    End Function

    ''' <summary>
    ''' Two decimals, with the threshold at 9.995. There is no three-digit branch, so 123.456 goes
    ''' through "00.00" and prints "123.46"; 1.5 gives " 1.50".
    ''' </summary>
    Function fo22(ByVal x)  'Format für 2 Nachkommastellen auf positive und negative Werte
        Dim xBetrag As Single
        xBetrag = Math.Abs(x)
        If xBetrag < 9.995 And x >= 0 Then fo22 = Format(xBetrag, " 0.00")
        If xBetrag < 9.995 And x < 0 Then fo22 = Format(xBetrag, "-0.00")
        If xBetrag >= 9.995 And x >= 0 Then fo22 = Format(xBetrag, "00.00")
        If xBetrag >= 9.995 And x < 0 Then fo22 = Format(xBetrag, "-00.00")
    End Function

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
