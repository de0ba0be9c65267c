' Saves a set of form-level values to a text file named from Objektbezeichnung and reads them back
' later. SPEICHERUNG_Behaelter writes fourteen scalars, then fifteen values for each index from 1
' to 19, then imax. LADEN_Behaelter reads them in exactly the same sequence, so both methods must
' change together.
Namespace Programm
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub SPEICHERUNG_Behaelter()
        Datei = Objektbezeichnung + "Behaelter.dat"
        ' OpenMode.Output creates the file or overwrites it, so only the latest save is kept.
        FileOpen(1, Datei, OpenMode.Output)
        Write(1, V)
        Write(1, SG)
        Write(1, DP)
        Write(1, pA1)
        Write(1, pA2)
        Write(1, pAnl)
        Write(1, H1)
        Write(1, H2)
        Write(1, W)
        Write(1, Omega)
        Write(1, Omegastern)
        Write(1, tmin)
        Write(1, tWN)
        Write(1, tDN)
        ' The loop skips index 0; 20 - 1 gives 19 rows, and the fields are interleaved per index
        ' rather than written array by array.
        For i = 1 To 20 - 1
            Write(1, LF(i))
            Write(1, mW1(i))
            Write(1, rhoW1(i))
            Write(1, mWD1(i))
            Write(1, rhoWD1(i))
            Write(1, mD1(i))
            Write(1, rhoD1(i))
            Write(1, mW2(i))
            Write(1, rhoW2(i))
            Write(1, mD2(i))
            Write(1, rhoD2(i))
            Write(1, tW(i))
            Write(1, tWD(i))
            Write(1, tD(i))
            Write(1, D(i))
        Next
        Write(1, imax)
        FileClose(1)
    End Sub

    Public Sub LADEN_Behaelter()
        Datei = Objektbezeichnung + "Behaelter.dat"
        ' Input reads the comma-delimited fields that Write produced, so their order and count
        ' must match exactly.
        FileOpen(1, Datei, OpenMode.Input)
        Try
        Input(1, V)
        Input(1, SG)
        Input(1, DP)
        Input(1, pA1)
        Input(1, pA2)
        Input(1, pAnl)
        Input(1, H1)
        Input(1, H2)
        Input(1, W)
        Input(1, Omega)
        Input(1, Omegastern)
        Input(1, tmin)
        Input(1, tWN)
        Input(1, tDN)
        For i = 1 To 20 - 1
            Input(1, LF(i))
            Input(1, mW1(i))
            Input(1, rhoW1(i))
            Input(1, mWD1(i))
            Input(1, rhoWD1(i))
            Input(1, mD1(i))
            Input(1, rhoD1(i))
            Input(1, mW2(i))
            Input(1, rhoW2(i))
            Input(1, mD2(i))
            Input(1, rhoD2(i))
            Input(1, tW(i))
            Input(1, tWD(i))
            Input(1, tD(i))
            Input(1, D(i))
        Next
        Input(1, imax)
        Finally
            FileClose(1)
        End Try
    End Sub
End Class
End Namespace
