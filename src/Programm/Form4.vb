' Holds a numeric helper and a set of number-to-text formatters for Form4. pSF returns 6.11e-4
' times the exponential of a quartic polynomial in its argument. Each foNN function turns a value
' into right-aligned text of fixed width. It passes the absolute value to Format and picks a
' pattern whose leading spaces, literal minus sign and count of "0" placeholders match the sign
' and rounded size. The functions share no state, and their calls need no order.
#Region "Imports"

Imports System.IO.Ports
Imports System
Imports Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb

#End Region

Namespace Programm
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public single-precision field; pSF's parameter has the same name, so inside pSF "t" means
    ''' the argument, not this field.
    ''' </summary>
    Public t As Single

#Region "Funktionen"
    ''' <summary>
    ''' The argument is untyped, so the polynomial is evaluated late-bound. The coefficients are
    ''' fixed literals, and the result is always positive for any finite input.
    ''' </summary>
    Public Function pSF(ByVal t)
        Return (6.11 * 10 ^ -4) * Math.Exp((7.142753 * 10 ^ -2) * (t) - (2.600931 * 10 ^ -4) * (t ^ 2) + (6.432223 * 10 ^ -7) * (t ^ 3) - (7.410232 * 10 ^ -10) * (t ^ 4))
    End Function
    ''' <summary>
    ''' Builds 8-character integer text. The If lines are not exclusive: each later match overwrites
    ''' the result, so the last threshold met wins. Thresholds sit at x.5 because Format rounds, so
    ''' 9.6 already needs two digits ("10"). Example: -123.4 gives v = 123.4, matches the 9.5 then
    ''' the 99.5 negative lines, and ends as "    -123". Beyond the last threshold the "0"
    ''' placeholders still print every digit, so the text grows past 8 characters.
    ''' </summary>
    Public Function fo80(ByVal x) As Object
        Dim v As Single = Math.Abs(x)
        If v < 9.5 And x >= 0 Then fo80 = Format(v, "       0")
        If v < 9.5 And x < 0 Then fo80 = Format(v, "      -0")
        If v >= 9.5 And x >= 0 Then fo80 = Format(v, "      00")
        If v >= 9.5 And x < 0 Then fo80 = Format(v, "     -00")
        If v >= 99.5 And x >= 0 Then fo80 = Format(v, "     000")
        If v >= 99.5 And x < 0 Then fo80 = Format(v, "    -000")
        If v >= 999.5 And x >= 0 Then fo80 = Format(v, "    0000")
        If v >= 999.5 And x < 0 Then fo80 = Format(v, "   -0000")
        If v >= 9999.5 And x >= 0 Then fo80 = Format(v, "   00000")
        If v >= 9999.5 And x < 0 Then fo80 = Format(v, "  -00000")
        If v >= 99999.5 And x >= 0 Then fo80 = Format(v, "  000000")
        If v >= 99999.5 And x < 0 Then fo80 = Format(v, " -000000")
        If v >= 999999.5 And x >= 0 Then fo80 = Format(v, " 0000000")
        If v >= 999999.5 And x < 0 Then fo80 = Format(v, "-0000000")
        If v >= 9999999.5 And x >= 0 Then fo80 = Format(v, "00000000")
    End Function
    ''' <summary>
    ''' Shared, so it can be called without a Form4 instance. It gives 6-character text with two
    ''' decimals. Limits end in .995 because rounding to hundredths carries over, for example 9.996
    ''' becomes "10.00".
    ''' </summary>
    Public Shared Function fo32(ByVal x) As Object
        Dim v As Single = Math.Abs(x)
        If v < 9.995 And x >= 0 Then fo32 = Format(v, "  0.00")
        If v < 9.995 And x < 0 Then fo32 = Format(v, " -0.00")
        If v >= 9.995 And x >= 0 Then fo32 = Format(v, " 00.00")
        If v >= 9.995 And x < 0 Then fo32 = Format(v, "-00.00")
        If v >= 99.995 And x >= 0 Then fo32 = Format(v, "000.00")
    End Function
    ''' <summary>
    ''' 7-character text with one decimal. Limits end in .95 for rounding to tenths, so 99.96 takes
    ''' the " 000.0" form and prints " 100.0".
    ''' </summary>
    Public Function fo51(ByVal x) As Object
        Dim v As Single = Math.Abs(x)
        If v < 9.95 And x >= 0 Then fo51 = Format(v, "    0.0")
        If v < 9.95 And x < 0 Then fo51 = Format(v, "   -0.0")
        If v >= 9.95 And x >= 0 Then fo51 = Format(v, "   00.0")
        If v >= 9.95 And x < 0 Then fo51 = Format(v, "  -00.0")
        If v >= 99.95 And x >= 0 Then fo51 = Format(v, "  000.0")
        If v >= 99.95 And x < 0 Then fo51 = Format(v, " -000.0")
        If v >= 999.95 And x >= 0 Then fo51 = Format(v, " 0000.0")
        If v >= 999.95 And x < 0 Then fo51 = Format(v, "-0000.0")
        If v >= 9999.95 And x >= 0 Then fo51 = Format(v, "00000.0")
    End Function
    ''' <summary>
    ''' Same overwrite-by-threshold scheme as fo32, widened to 8 characters, with two decimals.
    ''' </summary>
    Public Function fo52(ByVal x) As Object
        Dim v As Single = Math.Abs(x)
        If v < 9.995 And x >= 0 Then fo52 = Format(v, "    0.00")
        If v < 9.995 And x < 0 Then fo52 = Format(v, "   -0.00")
        If v >= 9.995 And x >= 0 Then fo52 = Format(v, "   00.00")
        If v >= 9.995 And x < 0 Then fo52 = Format(v, "  -00.00")
        If v >= 99.995 And x >= 0 Then fo52 = Format(v, "  000.00")
        If v >= 99.995 And x < 0 Then fo52 = Format(v, " -000.00")
        If v >= 999.995 And x >= 0 Then fo52 = Format(v, " 0000.00")
        If v >= 999.995 And x < 0 Then fo52 = Format(v, "-0000.00")
        If v >= 9999.995 And x >= 0 Then fo52 = Format(v, "00000.00")
    End Function
    ''' <summary>
    ''' 5-character integer form of the fo80 scheme, rounding at x.5.
    ''' </summary>
    Public Function fo50(ByVal x) As Object
        Dim v As Single = Math.Abs(x)
        If v < 9.5 And x >= 0 Then fo50 = Format(v, "    0")
        If v < 9.5 And x < 0 Then fo50 = Format(v, "   -0")
        If v >= 9.5 And x >= 0 Then fo50 = Format(v, "   00")
        If v >= 9.5 And x < 0 Then fo50 = Format(v, "  -00")
        If v >= 99.5 And x >= 0 Then fo50 = Format(v, "  000")
        If v >= 99.5 And x < 0 Then fo50 = Format(v, " -000")
        If v >= 999.5 And x >= 0 Then fo50 = Format(v, " 0000")
        If v >= 999.5 And x < 0 Then fo50 = Format(v, "-0000")
        If v >= 9999.5 And x >= 0 Then fo50 = Format(v, "00000")
    End Function
    ''' <summary>
    ''' Shared 6-character integer form of the fo80 scheme.
    ''' </summary>
    Public Shared Function fo60(ByVal x) As Object
        Dim v As Single = Math.Abs(x)
        If v < 9.5 And x >= 0 Then fo60 = Format(v, "     0")
        If v < 9.5 And x < 0 Then fo60 = Format(v, "    -0")
        If v >= 9.5 And x >= 0 Then fo60 = Format(v, "    00")
        If v >= 9.5 And x < 0 Then fo60 = Format(v, "   -00")
        If v >= 99.5 And x >= 0 Then fo60 = Format(v, "   000")
        If v >= 99.5 And x < 0 Then fo60 = Format(v, "  -000")
        If v >= 999.5 And x >= 0 Then fo60 = Format(v, "  0000")
        If v >= 999.5 And x < 0 Then fo60 = Format(v, " -0000")
        If v >= 9999.5 And x >= 0 Then fo60 = Format(v, " 00000")
        If v >= 9999.5 And x < 0 Then fo60 = Format(v, "-00000")
        If v >= 99999.5 And x >= 0 Then fo60 = Format(v, "000000")
    End Function
    ''' <summary>
    ''' Shared 6-character, one-decimal form of the fo51 scheme.
    ''' </summary>
    Public Shared Function fo41(ByVal x) As Object
        Dim v As Single = Math.Abs(x)
        If v < 9.95 And x >= 0 Then fo41 = Format(v, "   0.0")
        If v < 9.95 And x < 0 Then fo41 = Format(v, "  -0.0")
        If v >= 9.95 And x >= 0 Then fo41 = Format(v, "  00.0")
        If v >= 9.95 And x < 0 Then fo41 = Format(v, " -00.0")
        If v >= 99.95 And x >= 0 Then fo41 = Format(v, " 000.0")
        If v >= 99.95 And x < 0 Then fo41 = Format(v, "-000.0")
        If v >= 999.95 And x >= 0 Then fo41 = Format(v, "0000.0")
    End Function
    
#End Region

    End Class
End Namespace
