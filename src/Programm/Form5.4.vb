' Turns a number into a right-aligned text field of fixed width with a set count of decimals, so
' values line up in columns. Each function takes the absolute value as a Single, then runs a chain
' of If tests. Later tests with larger thresholds overwrite earlier results, so the last matching
' test picks the pattern. Thresholds sit at the half-unit of the last shown decimal, where
' rounding adds a digit. A leading minus is literal pattern text, since the formatted value is
' never negative.
Namespace Programm
Partial Public Class Form5
    Inherits Form

    ''' <summary>
    ''' Six-character field with no decimals. Example: x = -12.3 gives y = 12.3, which passes 9.5
    ''' but not 99.5, so "   -00" yields "   -12". At 99999.5 and above only a non-negative x has
    ''' its own pattern; a negative x keeps the "-00000" result.
    ''' </summary>
    Function fo60(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.5 And x >= 0 Then a = Format(y, "     0")
        If y < 9.5 And x < 0 Then a = Format(y, "    -0")
        If y >= 9.5 And x >= 0 Then a = Format(y, "    00")
        If y >= 9.5 And x < 0 Then a = Format(y, "   -00")
        If y >= 99.5 And x >= 0 Then a = Format(y, "   000")
        If y >= 99.5 And x < 0 Then a = Format(y, "  -000")
        If y >= 999.5 And x >= 0 Then a = Format(y, "  0000")
        If y >= 999.5 And x < 0 Then a = Format(y, " -0000")
        If y >= 9999.5 And x >= 0 Then a = Format(y, " 00000")
        If y >= 9999.5 And x < 0 Then a = Format(y, "-00000")
        If y >= 99999.5 And x >= 0 Then a = Format(y, "000000")
        Return a
    End Function

    ''' <summary>
    ''' Six-character field with one decimal. Example: x = 9.97 fails y &lt; 9.95, so "  00.0" gives
    ''' "  10.0", keeping the width of "   9.9".
    ''' </summary>
    Function fo41(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.95 And x >= 0 Then a = Format(y, "   0.0")
        If y < 9.95 And x < 0 Then a = Format(y, "  -0.0")
        If y >= 9.95 And x >= 0 Then a = Format(y, "  00.0")
        If y >= 9.95 And x < 0 Then a = Format(y, " -00.0")
        If y >= 99.95 And x >= 0 Then a = Format(y, " 000.0")
        If y >= 99.95 And x < 0 Then a = Format(y, "-000.0")
        If y >= 999.95 And x >= 0 Then a = Format(y, "0000.0")
        Return a
    End Function

    ''' <summary>
    ''' Only non-negative values under 9.95 are formatted; any other x leaves a unassigned, so
    ''' Nothing is returned.
    ''' </summary>
    Function fo011(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.95 And x >= 0 Then a = Format(y, "0.0")
        Return a
    End Function

    ''' <summary>
    ''' Two characters for non-negative values, but a negative value of 9.5 or more gets the
    ''' three-character "-00".
    ''' </summary>
    Function fo20(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.5 And x >= 0 Then a = Format(y, " 0")
        If y < 9.5 And x < 0 Then a = Format(y, "-0")
        If y >= 9.5 And x >= 0 Then a = Format(y, "00")
        If y >= 9.5 And x < 0 Then a = Format(y, "-00")
        Return a
    End Function

    Function fo31(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.95 And x >= 0 Then a = Format(y, "  0.0")
        If y < 9.95 And x < 0 Then a = Format(y, " -0.0")
        If y >= 9.95 And x >= 0 Then a = Format(y, " 00.0")
        If y >= 9.95 And x < 0 Then a = Format(y, "-00.0")
        If y >= 99.95 And x >= 0 Then a = Format(y, "000.0")
        Return a
    End Function

    ''' <summary>
    ''' At 9.995, rounding to two places would reach 10.00; from there up, or below zero, the result
    ''' is Nothing.
    ''' </summary>
    Function fo012(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.995 And x >= 0 Then a = Format(y, "0.00")
        Return a
    End Function

    ''' <summary>
    ''' Seven characters with three decimals; negatives have no three-integer-digit pattern, so -150
    ''' goes through "-00.000".
    ''' </summary>
    Function fo33(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.9995 And x >= 0 Then a = Format(y, "  0.000")
        If y < 9.9995 And x < 0 Then a = Format(y, " -0.000")
        If y >= 9.9995 And x >= 0 Then a = Format(y, " 00.000")
        If y >= 9.9995 And x < 0 Then a = Format(y, "-00.000")
        If y >= 99.9995 And x >= 0 Then a = Format(y, "000.000")
        Return a
    End Function

    Function fo35(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.999995 And x >= 0 Then a = Format(y, "  0.00000")
        If y < 9.999995 And x < 0 Then a = Format(y, " -0.00000")
        If y >= 9.999995 And x >= 0 Then a = Format(y, " 00.00000")
        If y >= 9.999995 And x < 0 Then a = Format(y, "-00.00000")
        If y >= 99.999995 And x >= 0 Then a = Format(y, "000.00000")
        Return a
    End Function

    Function fo34(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.99995 And x >= 0 Then a = Format(y, "  0.0000")
        If y < 9.99995 And x < 0 Then a = Format(y, " -0.0000")
        If y >= 9.99995 And x >= 0 Then a = Format(y, " 00.0000")
        If y >= 9.99995 And x < 0 Then a = Format(y, "-00.0000")
        If y >= 99.99995 And x >= 0 Then a = Format(y, "000.0000")
        Return a
    End Function

    ''' <summary>
    ''' With no three-digit branch, non-negative values of 9.995 and above all use "00.00".
    ''' </summary>
    Function fo22(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.995 And x >= 0 Then a = Format(y, " 0.00")
        If y < 9.995 And x < 0 Then a = Format(y, "-0.00")
        If y >= 9.995 And x >= 0 Then a = Format(y, "00.00")
        If y >= 9.995 And x < 0 Then a = Format(y, "-00.00")
        Return a
    End Function

    Function fo23(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.9995 And x >= 0 Then a = Format(y, " 0.000")
        If y < 9.9995 And x < 0 Then a = Format(y, "-0.000")
        If y >= 9.9995 And x >= 0 Then a = Format(y, "00.000")
        If y >= 9.9995 And x < 0 Then a = Format(y, "-00.000")
        Return a
    End Function

    Function fo24(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.99995 And x >= 0 Then a = Format(y, " 0.0000")
        If y < 9.99995 And x < 0 Then a = Format(y, "-0.0000")
        If y >= 9.99995 And x >= 0 Then a = Format(y, "00.0000")
        If y >= 9.99995 And x < 0 Then a = Format(y, "-00.0000")
        Return a
    End Function

    ''' <summary>
    ''' Six decimals in a ten-character field, with cutoffs at 9.9999995 and 99.9999995.
    ''' </summary>
    Function fo26(ByVal x)
        Dim a
        Dim y As Single = Math.Abs(x)
        If y < 9.9999995 And x >= 0 Then a = Format(y, "  0.000000")
        If y < 9.9999995 And x < 0 Then a = Format(y, " -0.000000")
        If y >= 9.9999995 And x >= 0 Then a = Format(y, " 00.000000")
        If y >= 9.9999995 And x < 0 Then a = Format(y, "-00.000000")
        If y >= 99.9999995 And x >= 0 Then a = Format(y, "000.000000")
        Return a
    End Function

End Class
End Namespace
