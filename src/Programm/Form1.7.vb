' Saves and reloads the inputs and results of the cases H5 to H12 as text files named after the
' current object, adds a new container record, and provides density and saturation-temperature
' correlations. Each SPEICHERUNG_Hn writes a fixed sequence of form-level values to
' Objektbezeichnung followed by "Hn.dat" on file number 1. The matching LADEN_Hn reads them back
' with Input in exactly the same order, so the two lists must always be changed together. Values
' such as tH, k1s, mZ, mH, cH and HMED appear in several files, so loading one case overwrites
' what another case loaded. The correlation functions take untyped parameters and are evaluated
' late-bound.
Namespace Programm
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '----------------------------------------------------------------------SPEICHERUNG---LADEN------------------------------------------------------------
    Sub SPEICHERUNG_H5()
        ' Output mode replaces any existing file of this name. Write stores the values delimited,
        ' so Input can read them back one item at a time.
        Datei = Objektbezeichnung & "H5.dat"
        ' The file number is fixed at 1, so no other file may be open under number 1 when this
        ' runs, or FileOpen fails.
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, tH)
        Write(1, A1s)
        Write(1, k1s)
        Write(1, mZ)

        Write(1, mW1H5)
        Write(1, mW2H5)
        Write(1, rhoW1H5)
        Write(1, rhoW2H5)

        FileClose(1)
    End Sub
    Sub LADEN_H5()
        Datei = Objektbezeichnung & "H5.dat"
        ' Opening in Input mode fails if the file does not exist; that happens before the Try, so
        ' nothing is left open.
        FileOpen(1, Datei, OpenMode.Input)
        ' The Finally closes file 1 even when Input reaches the end of the file or cannot convert
        ' a value, so later FileOpen(1, ...) calls still work. The exception itself still reaches
        ' the caller.
        Try

        Input(1, tH)
        Input(1, A1s)
        Input(1, k1s)
        Input(1, mZ)

        Input(1, mW1H5)
        Input(1, mW2H5)
        Input(1, rhoW1H5)
        Input(1, rhoW2H5)

        Finally
            FileClose(1)
        End Try
    End Sub


    Sub SPEICHERUNG_H6()
        Datei = Objektbezeichnung & "H6.dat"
        FileOpen(1, Datei, OpenMode.Output)

        ' Compared with H5, this layout adds mH, cH and HMED; this order is the on-disk layout
        ' that LADEN_H6 depends on.
        Write(1, tH)
        Write(1, A1s)
        Write(1, k1s)
        Write(1, mH)
        Write(1, cH)
        Write(1, mZ)
        Write(1, HMED)
        Write(1, mW1H6)
        Write(1, mW2H6)
        Write(1, rhoW1H6)
        Write(1, rhoW2H6)

        FileClose(1)
    End Sub
    Sub LADEN_H6()
        Datei = Objektbezeichnung & "H6.dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, tH)
        Input(1, A1s)
        Input(1, k1s)
        Input(1, mH)
        Input(1, cH)
        Input(1, mZ)
        Input(1, HMED)
        Input(1, mW1H6)
        Input(1, mW2H6)
        Input(1, rhoW1H6)
        Input(1, rhoW2H6)

        Finally
            FileClose(1)
        End Try
    End Sub


    Sub SPEICHERUNG_H7()
        Datei = Objektbezeichnung & "H7.dat"
        FileOpen(1, Datei, OpenMode.Output)

        ' H7 stores no tH, so loading it leaves the shared tH from another case unchanged.
        Write(1, QH)
        Write(1, mWD1H7)
        Write(1, rhoWD1H7)

        FileClose(1)
    End Sub
    Sub LADEN_H7()
        Datei = Objektbezeichnung & "H7.dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, QH)
        Input(1, mWD1H7)
        Input(1, rhoWD1H7)

        Finally
            FileClose(1)
        End Try
    End Sub

    Sub SPEICHERUNG_H8()
        Datei = Objektbezeichnung & "H8.dat"
        FileOpen(1, Datei, OpenMode.Output)

        ' Uses A2s and k2s in place of the A1s and k1s used by H5 and H6.
        Write(1, tH)
        Write(1, A2s)
        Write(1, k2s)
        Write(1, mWD1H8)
        Write(1, rhoWD1H8)

        FileClose(1)
    End Sub
    Sub LADEN_H8()
        Datei = Objektbezeichnung & "H8.dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, tH)
        Input(1, A2s)
        Input(1, k2s)
        Input(1, mWD1H8)
        Input(1, rhoWD1H8)

        Finally
            FileClose(1)
        End Try
    End Sub

    Sub SPEICHERUNG_H9()
        Datei = Objektbezeichnung & "H9.dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, tH)
        Write(1, A2s)
        Write(1, k2s)
        Write(1, mH)
        Write(1, cH)
        Write(1, HMED)
        Write(1, mWD1H9)
        Write(1, rhoWD1H9)

        FileClose(1)
    End Sub
    Sub LADEN_H9()
        Datei = Objektbezeichnung & "H9.dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, tH)
        Input(1, A2s)
        Input(1, k2s)
        Input(1, mH)
        Input(1, cH)
        Input(1, HMED)
        Input(1, mWD1H9)
        Input(1, rhoWD1H9)

        Finally
            FileClose(1)
        End Try
    End Sub

    Sub SPEICHERUNG_H10()
        Datei = Objektbezeichnung & "H10.dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, QH)
        Write(1, tZ)
        Write(1, mZ)
        Write(1, mW1H10)
        Write(1, mW2H10)
        Write(1, rhoW1H10)
        Write(1, rhoW2H10)
        Write(1, mWD1H10)
        Write(1, rhoWD1H10)

        FileClose(1)
    End Sub
    Sub LADEN_H10()
        Datei = Objektbezeichnung & "H10.dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, QH)
        Input(1, tZ)
        Input(1, mZ)
        Input(1, mW1H10)
        Input(1, mW2H10)
        Input(1, rhoW1H10)
        Input(1, rhoW2H10)
        Input(1, mWD1H10)
        Input(1, rhoWD1H10)

        Finally
            FileClose(1)
        End Try
    End Sub

    Sub SPEICHERUNG_H11()
        Datei = Objektbezeichnung & "H11.dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, tH)
        ' H11 and H12 store AG together with both k1s and k2s.
        Write(1, AG)
        Write(1, k1s)
        Write(1, k2s)
        Write(1, mZ)
        Write(1, tZ)
        Write(1, mW1H11)
        Write(1, mW2H11)
        Write(1, rhoW1H11)
        Write(1, rhoW2H11)
        Write(1, mWD1H11)
        Write(1, rhoWD1H11)

        FileClose(1)
    End Sub
    Sub LADEN_H11()
        Datei = Objektbezeichnung & "H11.dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, tH)
        Input(1, AG)
        Input(1, k1s)
        Input(1, k2s)
        Input(1, mZ)
        Input(1, tZ)
        Input(1, mW1H11)
        Input(1, mW2H11)
        Input(1, rhoW1H11)
        Input(1, rhoW2H11)
        Input(1, mWD1H11)
        Input(1, rhoWD1H11)

        Finally
            FileClose(1)
        End Try
    End Sub

    Sub SPEICHERUNG_H12()
        Datei = Objektbezeichnung & "H12.dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, tH)
        Write(1, AG)
        Write(1, k1s)
        Write(1, k2s)
        Write(1, mH)
        Write(1, cH)
        Write(1, mZ)
        Write(1, tZ)
        Write(1, HMED)
        Write(1, mW1H12)
        Write(1, mW2H12)
        Write(1, rhoW1H12)
        Write(1, rhoW2H12)
        Write(1, mWD1H12)
        Write(1, rhoWD1H12)

        FileClose(1)
    End Sub

    Sub LADEN_H12()
        Datei = Objektbezeichnung & "H12.dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, tH)
        Input(1, AG)
        Input(1, k1s)
        Input(1, k2s)
        Input(1, mH)
        Input(1, cH)
        Input(1, mZ)
        Input(1, tZ)
        Input(1, HMED)
        Input(1, mW1H12)
        Input(1, mW2H12)
        Input(1, rhoW1H12)
        Input(1, rhoW2H12)
        Input(1, mWD1H12)
        Input(1, rhoWD1H12)

        Finally
            FileClose(1)
        End Try
    End Sub
    ''' <summary>
    ''' Appends one container: it loads the existing list, fills index imax+1 from the single-entry
    ''' inputs and saves the enlarged list.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        LADEN_Behaelter()
        ' Every array must already have room for index imax+1, or an assignment throws before imax
        ' changes.
        i = imax + 1
        LF(i) = LFi
        ' An input of -1000 is stored as 0. For example, rhoW1i = -1000 gives rhoW1(i) = 0, while
        ' rhoW1i = 998 is copied unchanged. LFi above is copied without this check.
        If mW1i = -1000 Then mW1(i) = 0 Else mW1(i) = mW1i
        If rhoW1i = -1000 Then rhoW1(i) = 0 Else rhoW1(i) = rhoW1i
        If mWD1i = -1000 Then mWD1(i) = 0 Else mWD1(i) = mWD1i
        If rhoWD1i = -1000 Then rhoWD1(i) = 0 Else rhoWD1(i) = rhoWD1i
        If mD1i = -1000 Then mD1(i) = 0 Else mD1(i) = mD1i
        If rhoD1i = -1000 Then rhoD1(i) = 0 Else rhoD1(i) = rhoD1i
        If mW2i = -1000 Then mW2(i) = 0 Else mW2(i) = mW2i
        If rhoW2i = -1000 Then rhoW2(i) = 0 Else rhoW2(i) = rhoW2i
        If mD2i = -1000 Then mD2(i) = 0 Else mD2(i) = mD2i
        If rhoD2i = -1000 Then rhoD2(i) = 0 Else rhoD2(i) = rhoD2i
        If tWi = -1000 Then tW(i) = 0 Else tW(i) = tWi
        If tWDi = -1000 Then tWD(i) = 0 Else tWD(i) = tWDi
        If tDi = -1000 Then tD(i) = 0 Else tD(i) = tDi
        If Di = -1000 Then D(i) = 0 Else D(i) = Di
        ' imax is raised only after every slot is filled, so the saved count matches the filled
        ' entries.
        imax = i 'imax wird um Behälteranzahl "1" erhöht, da ein neuer Behälter angelgt wird
        SPEICHERUNG_Behaelter()
    End Sub
    '---------------------------------------------------------------------------------------Wasser------------------------------------------------------
    Public Function rhoWF(ByVal t)
        ' Cubic polynomial in t. Example: t = 20 gives 1001.506 - 1.8837 - 1.4711 + 0.0293 ≈
        ' 998.18.
        rhoWF = 1001.506 - 0.09418257 * t - 0.0036778 * t ^ 2 + 0.000003667823 * t ^ 3
    End Function
    Public Function rhoGF(ByVal t, ByVal p)
        ' Divides p times 10^6 by 290 and by t + 273. Example: t = 20, p = 0.1 gives 100000 / 290
        ' / 293 ≈ 1.177.
        rhoGF = p * 1000000 / 290 / (t + 273)
    End Function
    Public Function rhoSF(ByVal p)
        ' The exponent itself depends on p. At p = 1 both correction terms vanish, so the result
        ' is 5.1464 * 1^0.95 = 5.1464.
        rhoSF = 5.1464 * p ^ (0.95 + 0.0168 * (p - 1) + 0.007 * (p - 1) ^ 2)
    End Function
    Public Function rhoHF(ByVal t, ByVal p)
        ' Shifts t by 273 into TG and computes a specific volume vH from TG and p. The density
        ' returned is its reciprocal.
        TG = t + 273
        vH = 0.0004616586 * TG / p - 400372.3 * TG ^ (-2.82) - p ^ 2 * (1.3599889999999998E+34 / TG ^ 14 + 7.211688E+80 / TG ^ 31.6)
        rhoHF = 1 / vH
    End Function
    Public Function TSF(ByVal p)
        ' p is scaled by 10^6 before the natural log, so it must be positive; for a negative p,
        ' Math.Log returns NaN and so does TSF.
        pstern = p * 1000000
        lnp = Math.Log(pstern)
        ' Quartic polynomial in the logarithm, minus 0.22. Example: p = 1 gives lnp ≈ 13.8155, and
        ' the terms -398.45 + 1346.10 - 1376.96 + 609.56 - 0.22 sum to ≈ 180.03.
        TSF = -28.841 * lnp + 7.0525 * lnp ^ 2 - 0.52218 * lnp ^ 3 + 0.016732 * lnp ^ 4 - 0.22
    End Function
End Class
End Namespace
