Imports Programm.Tests.Form5Tests
Namespace Programm.Tests
    Public Class Form8Tests
        'Ergebnis.dat einer Simulation über 24 Stunden: Stundenwerte = Stunde, TSim = 1,5, Breiten 0,25 m
        <Fact>
        Public Sub KurvenMassstabUndEnde()
            ' Form8 builds its file name from Objektbezeichnung, so a unique folder path with a
            ' trailing "/" is used.
            Dim Ordner = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
            Directory.CreateDirectory(Ordner)
            FileOpen(1, Ordner & "Ergebnis.dat", OpenMode.Output)
            ' Five header values, the first two of which are 24.
            For Each v In {24, 24, 1, 1, 1} : Write(1, v) : Next
            For k = 1 To 11 : Write(1, 1.5) : Next
            ' 24 rows of 23 values, each value equal to its hour number.
            For BS = 1 To 24 : For k = 1 To 23 : Write(1, BS) : Next : Next
            Write(1, 1) : For k = 1 To 37 : Write(1, 0) : Next
            ' Eight widths of 0.25 m.
            For k = 1 To 8 : Write(1, 0.25) : Next
            FileClose(1)
            Dim f As New Global.Programm.Form8 With {.Objektbezeichnung = Ordner}
            f.Show()
            CType(C(f, "CheckBox1"), CheckBox).Checked = True
            Klick(f, "Button1")
            Assert.Equal("Kollektorvorlauf (Eintritt) - magenta", C(f, "TextBox6").Text)
            Assert.Equal(1.5, CDbl(C(f, "TextBox35").Text))
            ' The 0.25 m width is shown as 250.
            Assert.Equal(250, CDbl(C(f, "TextBox8").Text))
            CType(C(f, "CheckBox21"), CheckBox).Checked = True
            Klick(f, "Button4")
            Assert.Equal("Leistungsverläufe", C(f, "TextBox1").Text)
            ' Scale limits of 5 and 5 differ by less than 2, so they are refused.
            Klick(f, "Button5", "TextBox2", "5", "TextBox3", "5")
            Assert.Equal("Falsche Maßstabseingabe! (Unterschied <2)", C(f, "TextBox18").Text)
            ' Button7 clears the message box.
            Klick(f, "Button7")
            Assert.Equal("", C(f, "TextBox18").Text)
            ' Hours before the first loaded hour are refused, so the curves are not drawn from them.
            Klick(f, "Button4")
            Klick(f, "Button5", "TextBox10", "-2")
            Assert.Equal("Falsche Maßstabseingabe! (Unterschied <2)", C(f, "TextBox18").Text)
            ' Text that is not a number gives the short message without the difference note.
            Klick(f, "Button5", "TextBox10", "zwei")
            Assert.Equal("Falsche Maßstabseingabe!", C(f, "TextBox18").Text)
            Klick(f, "Button4")
            ' fo22 formats with two decimals and a decimal comma.
            Assert.Equal("-12,50", f.fo22(-12.5))
            Klick(f, "Button2")
            Assert.True(f.IsDisposed)
        End Sub
    End Class
End Namespace
