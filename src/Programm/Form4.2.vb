' Turns a number into a fixed-width text field by picking one of several format masks from the
' magnitude and sign of the input, for display columns on the form. Each function takes the
' absolute value as a Single and formats that. The sign comes from a literal minus or a leading
' space inside the mask. The If blocks are checked in order without Else, so when several match,
' the last one decides. A case that no block covers leaves the untyped result as Nothing.
Namespace Programm
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region "ohne Vorzeichen"

#Region "ohne Vorzeichen_12"
    ''' <summary>
    ''' Only non-negative values below 9.95 get a result, for example 3.27 gives "3.3". Negatives
    ''' and larger values return Nothing.
    ''' </summary>
    Public Function fo011(ByVal x)
        Dim y As Single

        y = Math.Abs(x)

        ' The cutoff is 9.95 rather than 10 because anything from 9.95 up would round to "10.0"
        ' and widen the field.
        If y < 9.95 And x >= 0 Then
            fo011 = Format(y, "0.0")
        End If

    End Function
#End Region

#Region "ohne Vorzeichen_2"
    Public Shared Function fo20(ByVal x)
        Dim y As Single

        y = Math.Abs(x)

        ' The 9.5 cutoffs follow whole-number rounding: 9.4 gives " 9", 9.6 gives "10", and -3.6
        ' gives "-4". A positive 99.5 or more prints three digits through "00".
        If y < 9.5 And x >= 0 Then
            fo20 = Format(y, " 0")
        End If

        If y < 9.5 And x < 0 Then
            fo20 = Format(y, "-0")
        End If

        If y >= 9.5 And x >= 0 Then
            fo20 = Format(y, "00")
        End If

        If y >= 9.5 And x < 0 Then
            fo20 = Format(y, "-00")
        End If
    End Function
#End Region

#Region "ohne Vorzeichen_3"
    Public Shared Function fo31(ByVal x)
        Dim y As Single

        y = Math.Abs(x)

        ' Single-digit values sit in a five-character field, for example 4.26 gives "  4.3" and
        ' -4.26 gives " -4.3".
        If y < 9.95 And x >= 0 Then
            fo31 = Format(y, "  0.0")
        End If

        If y < 9.95 And x < 0 Then
            fo31 = Format(y, " -0.0")
        End If

        If y >= 9.95 And x >= 0 Then
            fo31 = Format(y, " 00.0")
        End If

        If y >= 9.95 And x < 0 Then
            fo31 = Format(y, "-00.0")
        End If

        ' This also matches the block above for positive y of 99.95 or more, and overrides it, so
        ' 123.45 gives "123.5". Negatives of that size keep "-00.0" and come out six characters
        ' wide, for example "-123.5".
        If y >= 99.95 And x >= 0 Then
            fo31 = Format(y, "000.0")
        End If

    End Function
#End Region

#Region "ohne Vorzeichen_22"
    ''' <summary>
    ''' Like fo011 with two decimals; only non-negative values below 9.995 are formatted, otherwise
    ''' Nothing.
    ''' </summary>
    Public Function fo012(ByVal x)
        Dim y As Single

        y = Math.Abs(x)

        If y < 9.995 And x >= 0 Then
            fo012 = Format(y, "0.00")
        End If

    End Function
#End Region

#Region "ohne Vorzeichen_23"
    Public Shared Function fo33(ByVal x)
        Dim y As Single

        y = Math.Abs(x)

        If y < 9.9995 And x >= 0 Then
            fo33 = Format(y, "  0.000")
        End If

        If y < 9.9995 And x < 0 Then
            fo33 = Format(y, " -0.000")
        End If

        If y >= 9.9995 And x >= 0 Then
            fo33 = Format(y, " 00.000")
        End If

        If y >= 9.9995 And x < 0 Then
            fo33 = Format(y, "-00.000")
        End If

        ' Same last-match override as in fo31, so 100 gives "100.000" instead of " 00.000" text
        ' with extra digits.
        If y >= 99.9995 And x >= 0 Then
            fo33 = Format(y, "000.000")
        End If
    End Function
#End Region

#Region "ohne Vorzeichen_55"
    Public Function fo35(ByVal x)
        Dim y As Single

        y = Math.Abs(x)

        If y < 9.999995 And x >= 0 Then
            fo35 = Format(y, "  0.00000")
        End If

        If y < 9.999995 And x < 0 Then
            fo35 = Format(y, " -0.00000")
        End If

        If y >= 9.999995 And x >= 0 Then
            fo35 = Format(y, " 00.00000")
        End If

        If y >= 9.999995 And x < 0 Then
            fo35 = Format(y, "-00.00000")
        End If

        ' Overrides the two-digit positive mask once rounding would need three integer digits.
        If y >= 99.999995 And x >= 0 Then
            fo35 = Format(y, "000.00000")
        End If
    End Function
#End Region

#Region "ohne Vorzeichen_4"
    Public Shared Function fo34(ByVal x)
        Dim y As Single

        y = Math.Abs(x)

        If y < 9.99995 And x >= 0 Then
            fo34 = Format(y, "  0.0000")
        End If

        If y < 9.99995 And x < 0 Then
            fo34 = Format(y, " -0.0000")
        End If

        If y >= 9.99995 And x >= 0 Then
            fo34 = Format(y, " 00.0000")
        End If

        If y >= 9.99995 And x < 0 Then
            fo34 = Format(y, "-00.0000")
        End If

        If y >= 99.99995 And x >= 0 Then
            fo34 = Format(y, "000.0000")
        End If
    End Function
#End Region

#End Region


#Region "Vorzeichen 2 Stellen"

#Region "Vorzeichen_12"
    ''' <summary>
    ''' Field of five characters for single digits: 1.234 gives " 1.23" and -1.234 gives "-1.23". No
    ''' three-digit branch exists, so 123.456 gives "123.46".
    ''' </summary>
    Public Shared Function fo22(ByVal x)
        Dim y As Single
        y = Math.Abs(x)

        If y < 9.995 And x >= 0 Then
            fo22 = Format(y, " 0.00")
        End If

        If y < 9.995 And x < 0 Then
            fo22 = Format(y, "-0.00")
        End If

        If y >= 9.995 And x >= 0 Then
            fo22 = Format(y, "00.00")
        End If

        If y >= 9.995 And x < 0 Then
            fo22 = Format(y, "-00.00")
        End If
    End Function
#End Region

#Region "Vorzeichen_23"
    Public Shared Function fo23(ByVal x)
        Dim y As Single
        y = Math.Abs(x)

        If y < 9.9995 And x >= 0 Then
            fo23 = Format(y, " 0.000")
        End If

        If y < 9.9995 And x < 0 Then
            fo23 = Format(y, "-0.000")
        End If

        If y >= 9.9995 And x >= 0 Then
            fo23 = Format(y, "00.000")
        End If

        If y >= 9.9995 And x < 0 Then
            fo23 = Format(y, "-00.000")
        End If
    End Function
#End Region

#Region "Vorzeichen_4"
    Public Shared Function fo24(ByVal x)
        Dim y As Single
        y = Math.Abs(x)

        If y < 9.99995 And x >= 0 Then
            fo24 = Format(y, " 0.0000")
        End If

        If y < 9.99995 And x < 0 Then
            fo24 = Format(y, "-0.0000")
        End If

        If y >= 9.99995 And x >= 0 Then
            fo24 = Format(y, "00.0000")
        End If

        If y >= 9.99995 And x < 0 Then
            fo24 = Format(y, "-00.0000")
        End If
    End Function
#End Region

#Region "Vorzeichen_55"
    Public Shared Function fo26(ByVal x)
        Dim y As Single
        y = Math.Abs(x)

        ' Uses the same pattern with six decimals, keeping the fo31 layout of a leading pad and a
        ' last-match three-digit override.
        If y < 9.9999995 And x >= 0 Then
            fo26 = Format(y, "  0.000000")
        End If

        If y < 9.9999995 And x < 0 Then
            fo26 = Format(y, " -0.000000")
        End If

        If y >= 9.9999995 And x >= 0 Then
            fo26 = Format(y, " 00.000000")
        End If

        If y >= 9.9999995 And x < 0 Then
            fo26 = Format(y, "-00.000000")
        End If

        If y >= 99.9999995 And x >= 0 Then
            fo26 = Format(y, "000.000000")
        End If
    End Function
#End Region

#End Region

End Class
End Namespace
