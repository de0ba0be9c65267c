'Die Formulare teilen VBs Dateinummern und den UI-Thread: Tests nacheinander
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Namespace Programm.Tests
    Public Class Form5Tests
        ''' <summary>
        ''' xUnit creates a new instance for each test, so each test gets its own folder, and both
        ''' Neu calls within one test share it.
        ''' </summary>
        Private Ordner As String

        'geöffnet wie im Programm: Form1, Objektname, START, Button15; Behaelter.dat von Form1 geschrieben:
        'pA1 = 1,1 MPa; Lastfall 1: Wasser 10 kg/s (1000 kg/m³, 20 °C) über SV1, Luft 1 kg/s (1,2 kg/m³) über SV1
        Private Function Neu() As Global.Programm.Form5
            ' TrimEnd followed by "/" leaves exactly one trailing slash, whether or not the base
            ' directory ended with one.
            Dim h As New Global.Programm.Form1 With {.Programmdatei = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/"}
            h.Show()
            ' The folder path ends in "/" because Form5 builds file names by appending, as in
            ' Objektbezeichnung & "Zuleitung1.dat".
            If Ordner Is Nothing Then Ordner = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName & "/"
            Klick(h, "Button8", "TextBox131", Ordner)
            ' The container file is written only on the first call. A second Neu in the same test
            ' reuses the data, so files saved by the first form survive.
            If Not File.Exists(Ordner & "Behaelter.dat") Then
                For i = 1 To 19 : h.LF(i) = "" : Next
                h.pA1 = 1.1 : h.LF(1) = "A" : h.mW1(1) = 10 : h.rhoW1(1) = 1000 : h.mD1(1) = 1 : h.rhoD1(1) = 1.2 : h.tW(1) = 20 : h.tD(1) = 20 : h.D(1) = 1 : h.imax = 1
                h.SPEICHERUNG_Behaelter()
            End If
            Klick(h, "Button15")
            ' Form1 is closed after Button15 has opened Form5, and Form5 stays open.
            h.Close()
            For Each f In Application.OpenForms
                ' If several Form5 instances are open, the last one listed wins. If none is open,
                ' Neu returns Nothing.
                If TypeOf f Is Global.Programm.Form5 Then Neu = f
            Next
        End Function

        Friend Shared Function C(f As Form, Name As String) As Control
            Return f.Controls.Find(Name, True)(0)
        End Function

        Friend Shared Sub Klick(f As Form, Name As String, ParamArray Eingaben() As String)
            ' The inputs come in pairs of control name and text. An odd count makes Eingaben(k +
            ' 1) throw.
            For k = 0 To Eingaben.Length - 1 Step 2
                C(f, Eingaben(k)).Text = Eingaben(k + 1)
            Next
            CType(C(f, Name), Button).PerformClick()
        End Sub

        <Fact>
        Public Sub ZuleitungNachrechnenSpeichernUndAnzeigen()
            Dim f = Neu()
            CType(C(f, "RadioButton1"), RadioButton).Checked = True
            Klick(f, "Button3", "TextBox17", "10", "TextBox19", "1", "TextBox29", "100")
            Assert.Equal(0.03, CDbl(C(f, "TextBox39").Text), 6)  'DP_zul = 0,03 (pA1 - 0,1)
            Assert.Equal(1.27, CDbl(C(f, "TextBox40").Text), 2)  'wW = 10 / (1000 · π · 0,1² / 4)
            Assert.True(File.Exists(Ordner & "Zuleitung1.dat"))
            ' A unit after the number makes the length invalid and gives the message checked
            ' below.
            Klick(f, "Button3", "TextBox17", "10 m")
            Assert.Equal("Rohrlänge lZ falsch! (lZ >= 0)", C(f, "TextBox322").Text)
            f.Close()
            ' A new form must read back the values that the first form saved to Zuleitung1.dat.
            Dim g = Neu()
            CType(C(g, "RadioButton1"), RadioButton).Checked = True
            Klick(g, "Button2")
            Assert.Equal(10, CDbl(C(g, "TextBox17").Text), 2)
            Assert.Equal(1.27, CDbl(C(g, "TextBox40").Text), 2)
            ' The error from the previous form must not carry over to the new one.
            Assert.Equal("", C(g, "TextBox322").Text)
            g.Close()
        End Sub

        <Fact>
        Public Sub AbblasesystemNachrechnenUndLeeren()
            Dim f = Neu()
            CType(C(f, "RadioButton3"), RadioButton).Checked = True
            Klick(f, "Button3", "TextBox37", "0,1", "TextBox17", "0,1", "TextBox30", "10", "TextBox20", "2", "TextBox31", "100",
                  "TextBox32", "100", "TextBox33", "5", "TextBox34", "1", "TextBox35", "100")
            Assert.Equal("5", C(f, "TextBox19").Text)  'Wasser und Druckmedium: SYS = 5
            Assert.Equal(1.27, CDbl(C(f, "TextBox40").Text), 2)  'Wasserfallrohr
            Assert.NotEqual("", C(f, "TextBox26").Text)  'Luft in der Abblaseleitung
            Klick(f, "Button5")
            ' Field 0 is Ausschrift and field 1 is pFG, in the order of SPEICHERN_Abblasesystem.
            ' After Button5 this field holds -1000.
            Assert.Equal(-1000, CSng(File.ReadAllText(Ordner & "Abblasesystem1.dat").Split(","c)(1)))
            Klick(f, "Button2")
            ' After Button5, showing the stored system leaves the air box empty.
            Assert.Equal("", C(f, "TextBox26").Text)
            f.Close()
        End Sub

        <Fact>
        Public Sub OhneAuswahlMeldung()
            Dim f = Neu()
            Klick(f, "Button3")
            Assert.Equal("Was soll nachgerechnet werden? RadioButten aktivieren!", C(f, "TextBox322").Text)
            Klick(f, "Button2")
            Assert.Equal("Was soll angezeigt werden? RadioButten aktivieren!", C(f, "TextBox322").Text)
            f.Close()
        End Sub

        'Von Hand: w = 10 / (1000 · 3,1416 · 0,01 / 4) = 1,2732 m/s; Re = 1000 · 1,2732 · 0,1 / 0,001 = 127324;
        'lambda = 0,25 / lg(5,74 / Re^0,9)² = 0,016994; Dp = (0,016994 · 10 / 0,1 + 1) · 1000 · 1,2732² / 2 = 2188 Pa
        <Fact>
        Public Sub DruckverlustZuleitung()
            ' The form is never shown; DVN works only on these public fields. It reads the pi
            ' field, so pi must be set.
            Dim f As New Global.Programm.Form5 With {.pi = 3.1416, .m = 10, .rho = 1000, .eta = 0.001, .l = 10, .Zeta = 1, .dd = 0.1}
            ' k defaults to 0, a smooth pipe. Re is 127324, well above 2320, so the turbulent
            ' branch applies.
            f.DVN()
            Assert.Equal(1.2732, f.w, 3)
            ' Dp is in MPa, so 2188 Pa is checked as 0.002188.
            Assert.Equal(0.002188, f.Dp, 5)
        End Sub

        'Von Hand: Luft 1 kg/s, 1,2 kg/m³, 18 µPa s in dAb = 0,1 m, lAb = 10 m, ZetaAb = 2, epsA = 0,1 mm, ins Freie (SYS 3):
        'w = 106,10 m/s; Re = 707354; lambda = 0,25 / lg(0,001 / 3,7 + 5,74 / Re^0,9)² = 0,020168;
        'Dp = (2,0168 + 2) · 1,2 · 106,10² / 2 = 27133 Pa; pGg = Wurzel(0,1² + 2 · 0,1 · 0,027133) = 0,12420 MPa
        <Fact>
        Public Sub AbblasenGas()
            ' With SYS 3 the branch for the steam blow-off pipe is skipped. With pS = pFG = 0.1
            ' MPa the density scale factor pS / 0.1 is 1, so rho stays 1.2.
            Dim f As New Global.Programm.Form5 With {.pi = 3.1416, .SYS = 3, .pFG = 0.1, .epsA = 0.0001, .lAb = 10, .ZetaAb = 2, .dAb = 0.1, .m = 1, .rho = 1.2, .eta = 0.000018}
            f.DVAG()
            Assert.Equal(106.1, f.wA, 1)
            Assert.Equal(0.1242, f.pGg, 4)
        End Sub
    End Class
End Namespace
