' Approximation formulas for water and steam properties as functions of temperature t and, in some
' cases, pressure p, plus fixed-width text formatters for showing the results. The property
' functions do not call each other. Most of them multiply a kJ-based polynomial by 1000. The fo
' functions format the absolute value of a number and pick a pattern with a literal minus sign, so
' the text width stays the same for either sign. Button1 closes the form.
Imports System.Math

Namespace Programm
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Sättigungsdruck MPa
    Function pSF(ByVal t)
        ' At t = 0 the exponent is zero, so the result is exactly 0.000611, and the exponent
        ' polynomial scales it as t changes.
        pSF = 0.000611 * Exp(0.07142753 * t - 0.0002600931 * t ^ 2 + 0.0000006432223 * t ^ 3 - 0.0000000007410232 * t ^ 4)
    End Function
    'Enthalpie gesättigter Dampf kJ/kg
    Function hSF(ByVal t)
        ' The factor 1000 turns the kJ/kg polynomial into J/kg, as in the other enthalpy
        ' functions.
        hSF = (2500.757 + 1.819057 * t + 0.0006477733 * t ^ 2 - 0.00001243493 * t ^ 3) * 1000
    End Function
    'Enthalpie Dampfgebiet
    Function hHF(ByVal t, ByVal p)
        ' Adding 273 turns the Celsius input into an absolute temperature, which the negative
        ' powers of TG below need in order to stay finite.
        TG = t + 273
        ' With p = 0 only the TG polynomial remains, and the linear and cubic pressure terms are
        ' divided by high powers of TG, so they shrink as TG rises.
        hHF = (1988.364 + 1.904792 * TG - 0.0001915846 * TG ^ 2 + 0.0000003002079 * TG ^ 3 - (1.528778 * 10 ^ 9 * p) / (TG ^ 2.82) + p ^ 3 * (6.797117 * 10 ^ 37 / (TG ^ 14) + 7.833161 * 10 ^ 84 / (TG ^ 31.6))) * 1000
    End Function
    'Enthalpie Wassergebiet kJ/m³
    Function hWF(ByVal t, ByVal p)
        ' The pressure correction p * (1 - t / 240) is zero at t = 240 and changes sign above that
        ' temperature.
        hWF = (-0.012721 + 4.206911 * t - 0.0006078348 * t ^ 2 + 0.000004394587 * t ^ 3 + p * (1 - t / 240)) * 1000
    End Function
    'Enthalpie Wassergebiet kJ/m³ (Überschreitung der Siedetemperatur)
    Function hWSF(ByVal t)
        ' The polynomial is the same as in hWF without the pressure term, so hWSF(t) equals hWF(t,
        ' 0).
        hWSF = (-0.012721 + 4.206911 * t - 0.0006078348 * t ^ 2 + 0.000004394587 * t ^ 3) * 1000
    End Function
    'Verdampfungsenthalpie kJ/kg
    Function DhVF(ByVal t)
        DhVF = (2500.781 - 2.389204 * t + 0.001275304 * t ^ 2 - 0.0000168691 * t ^ 3) * 1000
    End Function
    'Wärmekapazität (isobar) gesättigter Dampf kJ/kgK
    Function CWF(ByVal t)
        CWF = (4.174785 + 0.00001785308 * t - 0.0000005097403 * t ^ 2 + 0.00000004216721 * t ^ 3) * 1000
    End Function
    'Dichte des gesättigten Dampfes (Vol. Masse)
    Function DVDTF(ByVal t)
        ' The exponential of a cubic in t is divided by 1000000 to rescale the result.
        DVDTF = Exp(-2.152147 + 0.04171434 * t - 0.0003324521 * t ^ 2 + 0.000001064482 * t ^ 3) / 1000000
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    'OUTPUT SF
    Function fo80(ByVal x)
        Dim TX As Single
        ' Working on the absolute value lets each pattern place the minus sign itself.
        TX = Abs(x)
        ' The tests run in order and each later match overwrites the result, so the widest pattern
        ' whose threshold is met wins. The thresholds sit at 9.5, 99.5 and so on because such
        ' values round up to one more digit. For x = -12.3, TX = 12.3 and the last match is "-00",
        ' which gives "     -12" at 8 characters.
        If TX < 9.5 And x >= 0 Then fo80 = Format(TX, "       0")
        If TX < 9.5 And x < 0 Then fo80 = Format(TX, "      -0")
        If TX >= 9.5 And x >= 0 Then fo80 = Format(TX, "      00")
        If TX >= 9.5 And x < 0 Then fo80 = Format(TX, "     -00")
        If TX >= 99.5 And x >= 0 Then fo80 = Format(TX, "     000")
        If TX >= 99.5 And x < 0 Then fo80 = Format(TX, "    -000")
        If TX >= 999.5 And x >= 0 Then fo80 = Format(TX, "    0000")
        If TX >= 999.5 And x < 0 Then fo80 = Format(TX, "   -0000")
        If TX >= 9999.5 And x >= 0 Then fo80 = Format(TX, "   00000")
        If TX >= 9999.5 And x < 0 Then fo80 = Format(TX, "  -00000")
        If TX >= 99999.5 And x >= 0 Then fo80 = Format(TX, "  000000")
        If TX >= 99999.5 And x < 0 Then fo80 = Format(TX, " -000000")
        If TX >= 999999.5 And x >= 0 Then fo80 = Format(TX, " 0000000")
        If TX >= 999999.5 And x < 0 Then fo80 = Format(TX, "-0000000")
        If TX >= 9999999.5 And x >= 0 Then fo80 = Format(TX, "00000000")
    End Function
    'OUTPUT 7.3
    Function fo32(ByVal x)
        Dim TX As Single
        TX = Abs(x)
        ' The thresholds 9.995 and 99.995 follow the rounding to two decimals, and each pattern is
        ' 6 characters wide.
        If TX < 9.995 And x >= 0 Then fo32 = Format(TX, "  0.00")
        If TX < 9.995 And x < 0 Then fo32 = Format(TX, " -0.00")
        If TX >= 9.995 And x >= 0 Then fo32 = Format(TX, " 00.00")
        If TX >= 9.995 And x < 0 Then fo32 = Format(TX, "-00.00")
        If TX >= 99.995 And x >= 0 Then fo32 = Format(TX, "000.00")
    End Function
    'OUTPUT 9.4
    Function fo51(ByVal x)
        Dim TX As Single
        TX = Abs(x)
        ' The scheme is the same with one decimal, so the cut-offs are 9.95, 99.95 and so on, and
        ' each pattern is 7 characters wide.
        If TX < 9.95 And x >= 0 Then fo51 = Format(TX, "    0.0")
        If TX < 9.95 And x < 0 Then fo51 = Format(TX, "   -0.0")
        If TX >= 9.95 And x >= 0 Then fo51 = Format(TX, "   00.0")
        If TX >= 9.95 And x < 0 Then fo51 = Format(TX, "  -00.0")
        If TX >= 99.95 And x >= 0 Then fo51 = Format(TX, "  000.0")
        If TX >= 99.95 And x < 0 Then fo51 = Format(TX, " -000.0")
        If TX >= 999.95 And x >= 0 Then fo51 = Format(TX, " 0000.0")
        If TX >= 999.95 And x < 0 Then fo51 = Format(TX, "-0000.0")
        If TX >= 9999.95 And x >= 0 Then fo51 = Format(TX, "00000.0")
    End Function
    'OUTPUT 9.5
    Function fo52(ByVal x)
        Dim TX As Single
        TX = Abs(x)
        ' Two decimals in an 8-character field: 1234.567 passes 999.995 and becomes " 1234.57".
        If TX < 9.995 And x >= 0 Then fo52 = Format(TX, "    0.00")
        If TX < 9.995 And x < 0 Then fo52 = Format(TX, "   -0.00")
        If TX >= 9.995 And x >= 0 Then fo52 = Format(TX, "   00.00")
        If TX >= 9.995 And x < 0 Then fo52 = Format(TX, "  -00.00")
        If TX >= 99.995 And x >= 0 Then fo52 = Format(TX, "  000.00")
        If TX >= 99.995 And x < 0 Then fo52 = Format(TX, " -000.00")
        If TX >= 999.995 And x >= 0 Then fo52 = Format(TX, " 0000.00")
        If TX >= 999.995 And x < 0 Then fo52 = Format(TX, "-0000.00")
        If TX >= 9999.995 And x >= 0 Then fo52 = Format(TX, "00000.00")
    End Function
    'OUTPUT 0.4
    Function fo50(ByVal x)
        Dim TX As Single
        TX = Abs(x)
        ' Whole numbers in a 5-character field: -7.6 stays under 9.5, so the pattern is "   -0"
        ' and the result is "   -8".
        If TX < 9.5 And x >= 0 Then fo50 = Format(TX, "    0")
        If TX < 9.5 And x < 0 Then fo50 = Format(TX, "   -0")
        If TX >= 9.5 And x >= 0 Then fo50 = Format(TX, "   00")
        If TX >= 9.5 And x < 0 Then fo50 = Format(TX, "  -00")
        If TX >= 99.5 And x >= 0 Then fo50 = Format(TX, "  000")
        If TX >= 99.5 And x < 0 Then fo50 = Format(TX, " -000")
        If TX >= 999.5 And x >= 0 Then fo50 = Format(TX, " 0000")
        If TX >= 999.5 And x < 0 Then fo50 = Format(TX, "-0000")
        If TX >= 9999.5 And x >= 0 Then fo50 = Format(TX, "00000")
    End Function
End Class
End Namespace
