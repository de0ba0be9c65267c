' Part of Form1 holding a number formatter, the START handler and buttons that open the other
' forms. START (Button8) stores the object name, resolves the program folder, sets g and pi, sizes
' the shared arrays and sets StartOK to 1. Button12, Button14 and Button15 refuse with a message
' and a beep until StartOK is set, then pass the object name and, for Form4 and Form5, the folder
' to a new form. Button13 needs no START and only resolves the folder for Form3.
Imports System
Imports System.IO
Imports System.Math


Namespace Programm
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Formats x into a three-character field, with the sign as a literal and the magnitude rounded
    ''' by the format. The 9.5 and 99.5 limits are where rounding adds a digit. For example, -12.3
    ''' gives "-12", 9.4 gives "  9" and 9.6 gives " 10". For 150, both the " 00" and "000" tests
    ''' match, and the later "000" wins, giving "150".
    ''' </summary>
    Public Function fo30(x)
        Dim d30 As Single
        d30 = Abs(x)
        If d30 < 9.5 And x >= 0 Then fo30 = Format(d30, "  0")
        If d30 < 9.5 And x < 0 Then fo30 = Format(d30, " -0")
        If d30 >= 9.5 And x >= 0 Then fo30 = Format(d30, " 00")
        If d30 >= 9.5 And x < 0 Then fo30 = Format(d30, "-00")
        If d30 >= 99.5 And x >= 0 Then fo30 = Format(d30, "000")
    End Function

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Only for load case "P": each click flips between two pictures. Hilf goes 0→1 and shows
        ' _2, then 1→2 shows the plain picture and resets to 0.
        If Lastfall = "P" Then
            Hilf = Hilf + 1
            If Hilf = 1 Then LastfallBildLaden(Programmdatei & "Pumpenzufluss_2.jpg") Else LastfallBildLaden(Programmdatei & "Pumpenzufluss.jpg")
            PictureBox1.Visible = True
            If Hilf = 2 Then Hilf = 0
        End If
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        TextBox130.Text = ""
        If StartOK = 0 Then
            TextBox130.Text = "Bitte erst STARTEN!"
            Beep()
            Exit Sub
        End If
        Dim neu_sp As New Form2
        neu_sp.TextBox321.Text = Objektbezeichnung
        neu_sp.Objektbezeichnung = Objektbezeichnung
        neu_sp.Show()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        TextBox130.Text = ""
        ' If the data file is not under Programmdatei, the current directory minus its last three
        ' characters is used, for example "C:\App\bin" becomes "C:\App\".
        If Not File.Exists(Programmdatei & "Sicherheitsventile.dat") Then
            Programmdatei = Environment.CurrentDirectory.ToString
            Programmdatei = Programmdatei.Remove(Programmdatei.Length - 3)
        End If
        Dim neu_sp As New Form3
        neu_sp.TextBox321.Text = Programmdatei & "Sicherheitsventile.dat"
        neu_sp.Programmdatei = Programmdatei
        neu_sp.Show()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        TextBox130.Text = ""
        If StartOK = 0 Then
            TextBox130.Text = "Bitte erst STARTEN!"
            Beep()
            Exit Sub
        End If
        Dim neu_sp As New Form4
        neu_sp.TextBox321.Text = Objektbezeichnung
        neu_sp.Objektbezeichnung = Objektbezeichnung
        neu_sp.Programmdatei = Programmdatei
        neu_sp.Show()

    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        TextBox130.Text = ""
        If StartOK = 0 Then
            TextBox130.Text = "Bitte erst STARTEN!"
            Beep()
            Exit Sub
        End If
        Dim neu_sp As New Form5
        neu_sp.TextBox321.Text = Objektbezeichnung
        neu_sp.Objektbezeichnung = Objektbezeichnung
        neu_sp.Programmdatei = Programmdatei
        neu_sp.Show()
    End Sub

    ''' <summary>
    ''' START: takes the object name, finds the program folder as Button13 does, sets the constants and
    ''' sizes the arrays that LADEN_Behaelter fills (rows 1 to 19, as in Form2 up to 20).
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Objektbezeichnung = TextBox131.Text
        If Not File.Exists(Programmdatei & "Sicherheitsventile.dat") Then
            Programmdatei = Environment.CurrentDirectory.ToString
            Programmdatei = Programmdatei.Remove(Programmdatei.Length - 3)
        End If
        g = 9.81
        pi = Math.PI
        ' ReDim without Preserve reallocates, so pressing START again discards all earlier values.
        ' Each array has indices 0 to 20.
        ReDim LF(20), mW1(20), rhoW1(20), mWD1(20), rhoWD1(20), mD1(20), rhoD1(20), mW2(20), rhoW2(20), mD2(20), rhoD2(20), tW(20), tWD(20), tD(20), D(20)
        ' Button12, Button14 and Button15 check this flag before opening their forms.
        StartOK = 1
        TextBox130.Text = "Gestartet: " & Objektbezeichnung
    End Sub

    ''' <summary>
    ''' Empties the input lines and result lines (labels and values) before a case is shown.
    ''' </summary>
    Sub NULLEINTRAG()
        For Each tb In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10,
                TextBox17, TextBox19, TextBox29, TextBox30, TextBox20, TextBox31, TextBox32, TextBox33, TextBox34, TextBox35,
                TextBox14, TextBox38, TextBox15, TextBox39, TextBox16, TextBox40, TextBox12, TextBox23, TextBox18, TextBox21, TextBox25, TextBox26}
            tb.Text = ""
        Next
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
