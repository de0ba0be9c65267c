' Saves and restores the form's calculation inputs and results for each case in text data files,
' one Save/Load pair per case. Each file name is the prefix in Objektbezeichnung joined to a fixed
' case name and ".dat". Each pair shares a field list, and that list's order is the file format,
' because Write emits comma-delimited values and Input reads them back strictly by position. All
' routines use file number 1 and the shared Datei field, so they must run one after another and
' never while another file holds number 1.
Option Strict Off
Option Explicit On
Namespace Programm
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Output mode creates the file or empties an existing one, so each save replaces the whole
	''' record for this case.
	''' </summary>
	Sub SPEICHERUNG_Pumpenzufluss()
        ' The prefix and case name are joined with no separator; a prefix "X" gives
        ' "XPumpenzufluss.dat". A prefix without a folder resolves against the current directory.
        Datei = Objektbezeichnung & "Pumpenzufluss" & ".dat"
        ' FileOpen throws if number 1 is already open, so these routines cannot be nested.
        FileOpen(1, Datei, OpenMode.Output)

        ' Write puts each value on the same line separated by commas and quotes strings. This lets
        ' Input split the line back into 16 values, in this order.
        Write(1, pRP)
        Write(1, HRP)
        Write(1, tP)
        Write(1, HP)
        Write(1, apK)
        Write(1, bpK)
        Write(1, cpK)
        Write(1, dpK)
        Write(1, VMAX)
        Write(1, pP)
        Write(1, mD1P)
        Write(1, mW1P)
        Write(1, mW2P)
        Write(1, rhoD1P)
        Write(1, rhoW1P)
        Write(1, rhoW2P)

        FileClose(1)

    End Sub
	
	''' <summary>
	''' Reads the 16 values in the order SPEICHERUNG_Pumpenzufluss wrote them; adding, removing or
	''' reordering a field in one routine needs the same change in the other, or values land in the
	''' wrong fields.
	''' </summary>
	Sub LADEN_Pumpenzufluss()
        Datei = Objektbezeichnung & "Pumpenzufluss" & ".dat"
        ' A missing file makes FileOpen throw before the Try, so nothing is open and the exception
        ' reaches the caller.
        FileOpen(1, Datei, OpenMode.Input)

        ' Fields are assigned one by one. If an Input fails part way, through too few values or
        ' one that cannot convert, the earlier fields already hold the new values and the later
        ' ones keep their old values.
        Try
        Input(1, pRP)
        Input(1, HRP)
        Input(1, tP)
        Input(1, HP)
        Input(1, apK)
        Input(1, bpK)
        Input(1, cpK)
        Input(1, dpK)
        Input(1, VMAX)
        Input(1, pP)
        Input(1, mD1P)
        Input(1, mW1P)
        Input(1, mW2P)
        Input(1, rhoD1P)
        Input(1, rhoW1P)
        Input(1, rhoW2P)

        Finally
            ' Closing in Finally frees number 1 even after a failed read, so the next save or load
            ' can open it again.
            FileClose(1)
        End Try

    End Sub
	
	''' <summary>
	''' Same format rules as the pump pair, with twelve values that LADEN_Ventilzufluss reads in
	''' this order.
	''' </summary>
	Sub SPEICHERUNG_Ventilzufluss()
        Datei = Objektbezeichnung & "Ventilzufluss" & ".dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, pV)
        Write(1, HV)
        Write(1, tV)
        Write(1, kvstern)
        Write(1, mD1V)
        Write(1, mWD1V)
        Write(1, mW1V)
        Write(1, mW2V)
        Write(1, rhoD1V)
        Write(1, rhoWD1V)
        Write(1, rhoW1V)
        Write(1, rhoW2V)

        FileClose(1)

    End Sub
	
	Sub LADEN_Ventilzufluss()
        Datei = Objektbezeichnung & "Ventilzufluss" & ".dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, pV)
        Input(1, HV)
        Input(1, tV)
        Input(1, kvstern)
        Input(1, mD1V)
        Input(1, mWD1V)
        Input(1, mW1V)
        Input(1, mW2V)
        Input(1, rhoD1V)
        Input(1, rhoWD1V)
        Input(1, rhoW1V)
        Input(1, rhoW2V)

        Finally
            FileClose(1)
        End Try

    End Sub
	
	
	''' <summary>
	''' Fifteen values, read back in this order by LADEN_Druckmedienzufluss.
	''' </summary>
	Sub SPEICHERUNG_Druckmedienzufluss()
        Datei = Objektbezeichnung & "Druckmedienzufluss" & ".dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, pM)
        Write(1, HM)
        Write(1, tM)
        Write(1, CHARM)
        Write(1, kvsternM)
        Write(1, xT)
        Write(1, dD)
        Write(1, dinnen)
        Write(1, A)
        Write(1, mD1M)
        Write(1, mD2M)
        Write(1, mW2M)
        Write(1, rhoD1M)
        Write(1, rhoD2M)
        Write(1, rhoW2M)

        FileClose(1)

    End Sub
	
	Sub LADEN_Druckmedienzufluss()
        Datei = Objektbezeichnung & "Druckmedienzufluss" & ".dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, pM)
        Input(1, HM)
        Input(1, tM)
        Input(1, CHARM)
        Input(1, kvsternM)
        Input(1, xT)
        Input(1, dD)
        Input(1, dinnen)
        Input(1, A)
        Input(1, mD1M)
        Input(1, mD2M)
        Input(1, mW2M)
        Input(1, rhoD1M)
        Input(1, rhoD2M)
        Input(1, rhoW2M)

        Finally
            FileClose(1)
        End Try

    End Sub
	
	''' <summary>
	''' Rohrbruch and Rohrbruch_Dampf go to separate files with different field sets, so each case
	''' is saved and loaded independently.
	''' </summary>
	Sub SPEICHERUNG_Rohrbruch()
        Datei = Objektbezeichnung & "Rohrbruch" & ".dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, pR)
        Write(1, HR)
        Write(1, tR)
        Write(1, dR)
        Write(1, mD1R)
        Write(1, mWD1R)
        Write(1, mW1R)
        Write(1, mW2R)
        Write(1, rhoD1R)
        Write(1, rhoWD1R)
        Write(1, rhoW1R)
        Write(1, rhoW2R)

        FileClose(1)

    End Sub
	
	Sub LADEN_Rohrbruch()
        Datei = Objektbezeichnung & "Rohrbruch" & ".dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, pR)
        Input(1, HR)
        Input(1, tR)
        Input(1, dR)
        Input(1, mD1R)
        Input(1, mWD1R)
        Input(1, mW1R)
        Input(1, mW2R)
        Input(1, rhoD1R)
        Input(1, rhoWD1R)
        Input(1, rhoW1R)
        Input(1, rhoW2R)

        Finally
            FileClose(1)
        End Try

    End Sub
	
	''' <summary>
	''' Only five values, read back in this order by LADEN_Rohrbruch_Dampf.
	''' </summary>
	Sub SPEICHERUNG_Rohrbruch_Dampf()
        Datei = Objektbezeichnung & "Rohrbruch_Dampf" & ".dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, pRD)
        Write(1, tRD)
        Write(1, dRD)
        Write(1, mWD1RD)
        Write(1, rhoWD1RD)

        FileClose(1)

    End Sub
	
	Sub LADEN_Rohrbruch_Dampf()
        Datei = Objektbezeichnung & "Rohrbruch_Dampf" & ".dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, pRD)
        Input(1, tRD)
        Input(1, dRD)
        Input(1, mWD1RD)
        Input(1, rhoWD1RD)

        Finally
            FileClose(1)
        End Try

    End Sub
	
	''' <summary>
	''' H1 and H4 both store the same QH and tmax fields, so loading one case overwrites the values
	''' the other case loaded, and saving either writes the current shared values.
	''' </summary>
	Sub SPEICHERUNG_H1()
        Datei = Objektbezeichnung & "H1" & ".dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, QH)
        Write(1, tmax)
        Write(1, mW1H1)
        Write(1, mW2H1)
        Write(1, rhoW1H1)
        Write(1, rhoW2H1)

        FileClose(1)

    End Sub
	
	Sub LADEN_H1()
        Datei = Objektbezeichnung & "H1" & ".dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, QH)
        Input(1, tmax)
        Input(1, mW1H1)
        Input(1, mW2H1)
        Input(1, rhoW1H1)
        Input(1, rhoW2H1)

        Finally
            FileClose(1)
        End Try

    End Sub
	
	''' <summary>
	''' tH, A1s and k1s are shared with H3, so their values come from whichever of LADEN_H2 or
	''' LADEN_H3 ran last.
	''' </summary>
	Sub SPEICHERUNG_H2()
        Datei = Objektbezeichnung & "H2" & ".dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, tH)
        Write(1, A1s)
        Write(1, k1s)
        Write(1, mW1H2)
        Write(1, mW2H2)
        Write(1, rhoW1H2)
        Write(1, rhoW2H2)

        FileClose(1)

    End Sub
	
	Sub LADEN_H2()


        Datei = Objektbezeichnung & "H2" & ".dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, tH)
        Input(1, A1s)
        Input(1, k1s)
        Input(1, mW1H2)
        Input(1, mW2H2)
        Input(1, rhoW1H2)
        Input(1, rhoW2H2)

        Finally
            FileClose(1)
        End Try

    End Sub
	
	''' <summary>
	''' Ten values in this order. The first three are the same fields that H2 stores.
	''' </summary>
	Sub SPEICHERUNG_H3()
        Datei = Objektbezeichnung & "H3" & ".dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, tH)
        Write(1, A1s)
        Write(1, k1s)
        Write(1, mH)
        Write(1, cH)
        Write(1, HMED)
        Write(1, mW1H3)
        Write(1, mW2H3)
        Write(1, rhoW1H3)
        Write(1, rhoW2H3)

        FileClose(1)

    End Sub
	
	Sub LADEN_H3()
        Datei = Objektbezeichnung & "H3" & ".dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, tH)
        Input(1, A1s)
        Input(1, k1s)
        Input(1, mH)
        Input(1, cH)
        Input(1, HMED)
        Input(1, mW1H3)
        Input(1, mW2H3)
        Input(1, rhoW1H3)
        Input(1, rhoW2H3)

        Finally
            FileClose(1)
        End Try

    End Sub
	
	''' <summary>
	''' Same layout as H1, with its own per-case mass and density fields after the shared QH and
	''' tmax.
	''' </summary>
	Sub SPEICHERUNG_H4()
        Datei = Objektbezeichnung & "H4" & ".dat"
        FileOpen(1, Datei, OpenMode.Output)

        Write(1, QH)
        Write(1, tmax)
        Write(1, mW1H4)
        Write(1, mW2H4)
        Write(1, rhoW1H4)
        Write(1, rhoW2H4)
      
        FileClose(1)

    End Sub
	
	Sub LADEN_H4()
        Datei = Objektbezeichnung & "H4" & ".dat"
        FileOpen(1, Datei, OpenMode.Input)
        Try

        Input(1, QH)
        Input(1, tmax)
        Input(1, mW1H4)
        Input(1, mW2H4)
        Input(1, rhoW1H4)
        Input(1, rhoW2H4)

        Finally
            FileClose(1)
        End Try

    End Sub
	
	
End Class
End Namespace
