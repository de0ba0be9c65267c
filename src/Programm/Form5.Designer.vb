Namespace Programm
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox321 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    'Links die Beschriftungsfelder (nur lesen), rechts daneben die Wertfelder.
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        TextBox321 = Feld("TextBox321", 10, 10, 500, True)
        RadioButton1 = New RadioButton With {.Name = "RadioButton1", .Text = "Zuleitung SV1", .Location = New Point(10, 40), .AutoSize = True}
        RadioButton2 = New RadioButton With {.Name = "RadioButton2", .Text = "Zuleitung SV2", .Location = New Point(170, 40), .AutoSize = True}
        RadioButton3 = New RadioButton With {.Name = "RadioButton3", .Text = "Abblasesystem SV1", .Location = New Point(330, 40), .AutoSize = True}
        RadioButton4 = New RadioButton With {.Name = "RadioButton4", .Text = "Abblasesystem SV2", .Location = New Point(510, 40), .AutoSize = True}
        Button2 = New Button With {.Name = "Button2", .Text = "Anzeigen", .Location = New Point(10, 70), .Size = New Size(150, 26)}
        Button3 = New Button With {.Name = "Button3", .Text = "Nachrechnen", .Location = New Point(170, 70), .Size = New Size(150, 26)}
        Button5 = New Button With {.Name = "Button5", .Text = "System leeren", .Location = New Point(330, 70), .Size = New Size(150, 26)}
        Controls.AddRange(New Control() {RadioButton1, RadioButton2, RadioButton3, RadioButton4, Button2, Button3, Button5})
        TextBox24 = Feld("TextBox24", 10, 105, 810, True)
        TextBox1 = Feld("TextBox1", 10, 135, 700, True) : TextBox17 = Feld("TextBox17", 720, 135, 100, False)
        TextBox2 = Feld("TextBox2", 10, 162, 700, True) : TextBox19 = Feld("TextBox19", 720, 162, 100, False)
        TextBox3 = Feld("TextBox3", 10, 189, 700, True) : TextBox29 = Feld("TextBox29", 720, 189, 100, False)
        TextBox13 = Feld("TextBox13", 10, 216, 700, True) : TextBox37 = Feld("TextBox37", 720, 216, 100, False)
        TextBox4 = Feld("TextBox4", 10, 243, 700, True) : TextBox30 = Feld("TextBox30", 720, 243, 100, False)
        TextBox5 = Feld("TextBox5", 10, 270, 700, True) : TextBox20 = Feld("TextBox20", 720, 270, 100, False)
        TextBox6 = Feld("TextBox6", 10, 297, 700, True) : TextBox31 = Feld("TextBox31", 720, 297, 100, False)
        TextBox7 = Feld("TextBox7", 10, 324, 700, True) : TextBox32 = Feld("TextBox32", 720, 324, 100, False)
        TextBox8 = Feld("TextBox8", 10, 351, 700, True) : TextBox33 = Feld("TextBox33", 720, 351, 100, False)
        TextBox9 = Feld("TextBox9", 10, 378, 700, True) : TextBox34 = Feld("TextBox34", 720, 378, 100, False)
        TextBox10 = Feld("TextBox10", 10, 405, 700, True) : TextBox35 = Feld("TextBox35", 720, 405, 100, False)
        TextBox14 = Feld("TextBox14", 10, 445, 700, True) : TextBox38 = Feld("TextBox38", 720, 445, 100, True)
        TextBox15 = Feld("TextBox15", 10, 472, 700, True) : TextBox39 = Feld("TextBox39", 720, 472, 100, True)
        TextBox16 = Feld("TextBox16", 10, 499, 700, True) : TextBox40 = Feld("TextBox40", 720, 499, 100, True)
        TextBox12 = Feld("TextBox12", 10, 526, 700, True) : TextBox23 = Feld("TextBox23", 720, 526, 100, True)
        TextBox18 = Feld("TextBox18", 10, 553, 700, True) : TextBox21 = Feld("TextBox21", 720, 553, 100, True)
        TextBox25 = Feld("TextBox25", 10, 580, 700, True) : TextBox26 = Feld("TextBox26", 720, 580, 100, True)
        TextBox11 = Feld("TextBox11", 10, 607, 700, True) : TextBox36 = Feld("TextBox36", 720, 607, 100, True)
        TextBox41 = Feld("TextBox41", 10, 634, 700, True) : TextBox42 = Feld("TextBox42", 720, 634, 100, True)
        TextBox22 = Feld("TextBox22", 10, 674, 810, True)
        TextBox322 = Feld("TextBox322", 10, 701, 810, True)
        PictureBox1 = New PictureBox With {.Name = "PictureBox1", .Location = New Point(830, 10), .Size = New Size(420, 715), .SizeMode = PictureBoxSizeMode.Zoom, .Visible = False}
        Controls.Add(PictureBox1)
        ClientSize = New Size(1260, 735)
        Name = "Form5"
        Text = "Nachrechnung von Zuleitung und Abblasesystem"
        Me.ResumeLayout(False)
    End Sub

    Private Function Feld(ByVal Name As String, ByVal x As Integer, ByVal y As Integer, ByVal Breite As Integer, ByVal NurLesen As Boolean) As TextBox
        Feld = New TextBox With {.Name = Name, .Location = New Point(x, y), .Width = Breite, .ReadOnly = NurLesen}
        Controls.Add(Feld)
    End Function
End Class
End Namespace
