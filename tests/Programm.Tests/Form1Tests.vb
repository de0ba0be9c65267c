Namespace Programm.Tests
    ' All jobs run as a user runs them: Form1 shown, object name, START, buttons. One class, so the
    ' tests run one after another (VB file number 1 is shared).
    Public Class Form1Tests
        ''' <summary>
        ''' Searches nested containers too and takes the first control with that name. If none
        ''' exists, indexing the empty result throws, so a renamed control fails the test at once.
        ''' </summary>
        Private Shared Function K(f As Form, n As String) As Control
            Return f.Controls.Find(n, True)(0)
        End Function
        Private Shared Sub Klick(f As Form, n As String)
            ' PerformClick runs the Click handlers synchronously, so the assertions right after
            ' the click see their results.
            CType(K(f, n), Button).PerformClick()
        End Sub
        Private Shared Function Offen(Of T As Form)() As T
            ' Takes the most recently opened form of type T. Last throws when none is open, so a
            ' button that failed to open its form fails the test here.
            Return Application.OpenForms.OfType(Of T)().Last()
        End Function

        ' START for object o; the object's Behaelter.dat (input from another module) is written with Form1's own layout.
        Private Shared Function Gestartet(o As String, Optional lf1 As String = "") As Form1
            ' Relative file names such as "TPPumpenzufluss.dat" in the assertions resolve against
            ' the working directory, so it is set to the test output folder first.
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            Dim f As New Form1()
            f.Show()
            K(f, "TextBox131").Text = o
            ' Button8 is START for the object name typed into TextBox131. The container fields
            ' below are set only after it, which keeps START from overwriting them.
            Klick(f, "Button8")
            ' The container data go straight into Form1's public fields and are then written by
            ' SPEICHERUNG_Behaelter, because later steps read Behaelter.dat rather than these
            ' fields.
            f.V = 1 : f.SG = 1 : f.DP = 1 : f.pA1 = 1 : f.pA2 = 1.1 : f.pAnl = 0.6 : f.H1 = 2 : f.H2 = 3 : f.W = 1
            For j = 1 To 19 : f.LF(j) = "" : Next
            ' imax is 1 only when a first load-case name is given, so one entry counts as filled
            ' and the rest stay empty.
            f.tWN = 20 : f.tDN = 20 : f.LF(1) = lf1 : f.imax = If(lf1 = "", 0, 1)
            f.SPEICHERUNG_Behaelter()
            Return f
        End Function

        ''' <summary>
        ''' The values map by position onto the ten boxes in this fixed order. Boxes beyond the
        ''' given values keep their text, and more than ten values would index past boxen and throw.
        ''' </summary>
        Private Shared Sub Eingabe(f As Form1, fall As String, ParamArray werte() As String)
            CType(K(f, fall), RadioButton).Checked = True
            ' The values are typed only after Button3 has run for the chosen case, so they
            ' overwrite whatever Button3 left in these boxes.
            Klick(f, "Button3")
            Dim boxen() As String = {"TextBox17", "TextBox19", "TextBox29", "TextBox30", "TextBox20", "TextBox31", "TextBox32", "TextBox33", "TextBox34", "TextBox35"}
            For j = 0 To werte.Length - 1
                K(f, boxen(j)).Text = werte(j)
            Next
        End Sub

        <Fact>
        Public Sub StartGibtDieKnoepfeFrei()
            Dim f As New Form1()
            f.Show()
            For Each b In {"Button3", "Button9", "Button6", "Button12", "Button14", "Button15"}
                ' The message box is cleared before each click, so each assertion checks the
                ' message from that button alone and not one left over from the previous click.
                K(f, "TextBox130").Text = ""
                Klick(f, b)
                Assert.Equal("Bitte erst STARTEN!", K(f, "TextBox130").Text)
            Next
            K(f, "TextBox131").Text = "TStart"
            Klick(f, "Button8")
            Assert.Equal(1, f.StartOK)
            Assert.Contains("TStart", K(f, "TextBox130").Text)
            f.Close()
        End Sub

        <Fact>
        Public Sub PumpenfallWirdBerechnetUndGespeichert()
            Dim f = Gestartet("TP")
            ' All ten boxes are filled; the empty fifth value leaves TextBox20 blank.
            Eingabe(f, "RadioButton1", "0,2", "1", "20", "0", "", "150", "0", "-0,01", "0", "100")
            Assert.StartsWith("Bekannter hydrostatischer Druck", K(f, "TextBox1").Text)
            Klick(f, "Button9")
            Assert.Equal("Berechnung und Speicherung sind abgeschlossen!", K(f, "TextBox130").Text)
            Assert.True(f.mW1P > 0)
            ' Comparing against Form4.fo34 ties the test to the exact display format, not just the
            ' value.
            Assert.Equal(Form4.fo34(f.mW1P), K(f, "TextBox23").Text)
            Assert.True(File.Exists("TPPumpenzufluss.dat"))
            ' With V = 3 and W < 1 the second pass for the SV1 blow-off pumps against pA1, not pA2.
            f.V = 3 : f.W = 0.5 : f.SPEICHERUNG_Behaelter()
            Klick(f, "Button9")
            ' The expected head converts the pressure difference from MPa to Pa (factor 1000000)
            ' before dividing by g and rhoW. The tolerance is one decimal place.
            Assert.Equal((f.pA1 - f.pP) / f.g / f.rhoW * 1000000, f.HFstern, 1)
            f.Close()
        End Sub

        <Fact>
        Public Sub HeizfallH1WirdBerechnetUndGespeichert()
            Dim f = Gestartet("TH")
            Eingabe(f, "RadioButton6", "100000", "80")
            Klick(f, "Button9")
            Assert.Equal("Berechnung und Speicherung sind abgeschlossen!", K(f, "TextBox130").Text)
            Assert.True(f.mW1H1 > 0)
            Assert.Equal(Form4.fo34(f.mW1H1), K(f, "TextBox38").Text)
            Assert.True(File.Exists("THH1.dat"))
            f.Close()
        End Sub

        ' Superheated steam after a pipe break takes the steam density (rhoHF), not the air density.
        <Fact>
        Public Sub RohrbruchDampfMitDampfdichte()
            Dim f = Gestartet("TD")
            ' pA1 is changed in memory and saved again, because Button9 takes the container values
            ' from the file.
            f.pA1 = 0.6 : f.SPEICHERUNG_Behaelter()
            Eingabe(f, "RadioButton5", "1,5", "220", "20")
            Klick(f, "Button9")
            Assert.Equal(0.6918, f.mWD1RD, 4)    ' 0,8408 with the air density
            f.Close()
        End Sub

        <Fact>
        Public Sub LeereEingabeGibtDieMeldungDesCodes()
            Dim f = Gestartet("TL")
            Eingabe(f, "RadioButton1")
            Klick(f, "Button9")
            Assert.Equal("Druck pRP falsch! (pRP >= 0,1)", K(f, "TextBox130").Text)
            ' A unit after the number counts as invalid input and gives the same message as an
            ' empty box.
            K(f, "TextBox17").Text = "0,2 MPa"
            Klick(f, "Button9")
            Assert.Equal("Druck pRP falsch! (pRP >= 0,1)", K(f, "TextBox130").Text)
            ' VMAX 0 with a shut-off head above the required head is refused, not searched forever.
            Eingabe(f, "RadioButton1", "0,2", "1", "20", "0", "", "150", "0", "-0,01", "0", "0")
            Klick(f, "Button9")
            Assert.Equal("Max. Pumpenförderstrom VMAX falsch! ", K(f, "TextBox130").Text)
            ' The missing container file reported for H7 is not repeated for the next case.
            File.Delete("TLBehaelter.dat")
            Eingabe(f, "RadioButton12")
            Assert.StartsWith("Behälterdatei nicht vorhanden!", K(f, "TextBox130").Text)
            Eingabe(f, "RadioButton1")
            ' Switching to the pump case must clear the earlier message.
            Assert.Equal("", K(f, "TextBox130").Text)
            f.Close()
        End Sub

        <Fact>
        Public Sub GespeicherterFallWirdAngezeigt()
            Dim f = Gestartet("TA")
            Eingabe(f, "RadioButton1", "0,2", "1", "20", "0", "", "150", "0", "-0,01", "0", "100")
            Klick(f, "Button9")
            ' Both boxes are emptied, so any text that appears after Button6 must come from the
            ' saved case file.
            K(f, "TextBox17").Text = "" : K(f, "TextBox23").Text = ""
            Klick(f, "Button6")
            ' The 0.2! Single literal matches the stored Single, so the formatted strings compare
            ' equal.
            Assert.Equal(Form4.fo24(0.2!), K(f, "TextBox17").Text)
            Assert.Equal(Form4.fo34(f.mW1P), K(f, "TextBox23").Text)
            ' A cut-off container file stops the display, but the file is closed again for saving.
            File.WriteAllText("TABehaelter.dat", "1,")
            Assert.ThrowsAny(Of Exception)(Sub() Klick(f, "Button6"))
            f.SPEICHERUNG_Behaelter()
            f.Close()
        End Sub

        <Fact>
        Public Sub FallKommtInDieLastfalldatei()
            ' H1 already occupies load case 1, so the pump case must land in slot 2.
            Dim f = Gestartet("TF", "H1")
            Eingabe(f, "RadioButton1", "0,2", "1", "20", "0", "", "150", "0", "-0,01", "0", "100")
            Klick(f, "Button9")
            Klick(f, "Button4")
            ' LF(2) is blanked in memory before reloading, which proves that "P" was read back
            ' from the file.
            f.LF(2) = "" : f.LADEN_Behaelter()
            Assert.Equal(2, f.imax)
            Assert.Equal("P", f.LF(2))
            Assert.Equal(f.mW1P, f.mW1(2), 4)
            f.Close()
        End Sub

        <Fact>
        Public Sub ZweitesPumpenbildUndSchliessen()
            Dim f = Gestartet("TB")
            Eingabe(f, "RadioButton1")
            Dim bild = CType(K(f, "PictureBox1"), PictureBox).Image
            ' The test keeps the first image and compares references, so it checks that Button5
            ' sets a new image object.
            Klick(f, "Button5")
            Assert.NotSame(bild, CType(K(f, "PictureBox1"), PictureBox).Image)
            Assert.Equal(1, f.Hilf)
            ' Form1 was shown modelessly, so closing it through Button1 also disposes it.
            Klick(f, "Button1")
            Assert.True(f.IsDisposed)
        End Sub

        <Fact>
        Public Sub Form2ZeigtUndUebernimmtDieTabelle()
            Dim f = Gestartet("T2", "P")
            Klick(f, "Button12")
            Dim f2 = Offen(Of Form2)()
            ' TextBox31 shows the name of load case 1, which Gestartet set to "P".
            Klick(f2, "Button1")
            Assert.Equal("P", K(f2, "TextBox31").Text)
            K(f2, "TextBox47").Text = "H1"
            ' Button4 adds the name from TextBox47 as the next load case, here case 2.
            Klick(f2, "Button4")
            f.LADEN_Behaelter()
            Assert.Equal("H1", f.LF(2))
            Assert.Equal(2, f.imax)
            K(f2, "TextBox323").Text = "1"
            ' Deleting row 1 blanks that row: LF(1) becomes empty and H1 does not move up.
            Klick(f2, "Button3")
            f.LADEN_Behaelter()
            Assert.Equal("", f.LF(1))
            Assert.Equal("", K(f2, "TextBox31").Text)
            ' "x" is not a number and 25 lies beyond the 19 load cases. The loop only requires
            ' that neither input throws.
            For Each zeile In {"x", "25"}
                K(f2, "TextBox323").Text = zeile
                Klick(f2, "Button3")
            Next
            Klick(f2, "Button2")
            Assert.True(f2.IsDisposed)
            f.Close()
        End Sub

        <Fact>
        Public Sub Form3ZeigtDenVentilkatalog()
            Dim f = Gestartet("T3")
            Klick(f, "Button13")
            Dim f3 = Offen(Of Form3)()
            ' Form3 must show the catalog file unchanged, character for character.
            Assert.Equal(File.ReadAllText("Sicherheitsventile.dat"), K(f3, "TextBox1").Text)
            f3.Close()
            f.Close()
        End Sub

        <Fact>
        Public Sub Form4ZeigtDieBehaelterdaten()
            Dim f = Gestartet("T4")
            Klick(f, "Button14")
            Dim f4 = Offen(Of Form4)()
            Assert.Contains("pA1        = " & Form4.fo33(1), K(f4, "TextBox1").Text)
            Assert.Contains("tDN        = " & Form4.fo31(20), K(f4, "TextBox1").Text)
            f4.Close()
            Klick(f, "Button15")
            ' Button15 opens Form5, which the test finds among the open forms.
            Assert.NotEmpty(Application.OpenForms.OfType(Of Form5)())
            f.Close()
        End Sub
    End Class
End Namespace
