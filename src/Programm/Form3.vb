Namespace Programm
''' <summary>
''' Sicherheitsventil-Katalog: zeigt die Datei, deren Pfad Form1 (Button13) in TextBox321 setzt, und schließt.
''' </summary>
Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Programmdatei is public, and this form reads or writes it nowhere.
    ''' </summary>
    Public Programmdatei As String
    Friend WithEvents TextBox321 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button1 As Button

    Public Sub New()
        ' Load reads the file path from TextBox321's Text, once, so the caller must fill it before
        ' Show. ReadOnly only stops the user from editing the box. Code can still set the path.
        TextBox321 = New TextBox With {.Name = "TextBox321", .Location = New Point(10, 10), .Size = New Size(760, 22), .ReadOnly = True}
        TextBox1 = New TextBox With {.Name = "TextBox1", .Location = New Point(10, 40), .Size = New Size(760, 480), .Multiline = True, .ScrollBars = ScrollBars.Both, .ReadOnly = True, .Font = New Font(FontFamily.GenericMonospace, 9)}
        Button1 = New Button With {.Name = "Button1", .Location = New Point(660, 530), .Size = New Size(110, 30), .Text = "Schließen"}
        Controls.AddRange(New Control() {TextBox321, TextBox1, Button1})
        ClientSize = New Size(780, 570)
        Text = "Sicherheitsventile"
    End Sub

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A missing file shows a message instead of throwing. An existing file that cannot be read
        ' still raises the exception from File.ReadAllText.
        If System.IO.File.Exists(TextBox321.Text) Then TextBox1.Text = System.IO.File.ReadAllText(TextBox321.Text) Else TextBox1.Text = "Datei nicht vorhanden!"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
End Namespace
