Namespace Programm
''' <summary>
''' Form4: zeigt die 14 Behälterwerte am Kopf von &lt;Objekt&gt;Behaelter.dat, gelesen mit Form1.LADEN_Behaelter.
''' </summary>
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Public Objektbezeichnung As String
    Public Programmdatei As String
    Friend WithEvents TextBox321 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button1 As Button

    Public Sub New()
        TextBox321 = New TextBox With {.Name = "TextBox321", .Location = New Point(10, 10), .Size = New Size(360, 22), .ReadOnly = True}
        TextBox1 = New TextBox With {.Name = "TextBox1", .Location = New Point(10, 40), .Size = New Size(360, 300), .Multiline = True, .ReadOnly = True, .Font = New Font(FontFamily.GenericMonospace, 9)}
        Button1 = New Button With {.Name = "Button1", .Location = New Point(260, 350), .Size = New Size(110, 30), .Text = "Schließen"}
        Controls.AddRange(New Control() {TextBox321, TextBox1, Button1})
        ClientSize = New Size(380, 390)
        Text = "Behälterdaten"
    End Sub

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not System.IO.File.Exists(Objektbezeichnung & "Behaelter.dat") Then TextBox1.Text = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Exit Sub
        ' Ein Layout: Form1 (START) liest die Datei, die Werte werden von dort übernommen.
        Dim f As Form1 = Application.OpenForms.OfType(Of Form1)().First(Function(x) x.Objektbezeichnung = Objektbezeichnung)
        f.LADEN_Behaelter()
        TextBox1.Text = "V          = " & fo60(f.V) & vbCrLf & "SG         = " & fo60(f.SG) & vbCrLf & "DP         = " & fo60(f.DP) & vbCrLf &
            "pA1        = " & fo33(f.pA1) & vbCrLf & "pA2        = " & fo33(f.pA2) & vbCrLf & "pAnl       = " & fo33(f.pAnl) & vbCrLf &
            "H1         = " & fo31(f.H1) & vbCrLf & "H2         = " & fo31(f.H2) & vbCrLf & "W          = " & fo31(f.W) & vbCrLf &
            "Omega      = " & fo33(f.Omega) & vbCrLf & "Omegastern = " & fo33(f.Omegastern) & vbCrLf & "tmin       = " & fo31(f.tmin) & vbCrLf &
            "tWN        = " & fo31(f.tWN) & vbCrLf & "tDN        = " & fo31(f.tDN)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
End Namespace
