Namespace Programm
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' Schlichtes Layout: Objektname und START oben, Lastfälle links, Eingabezeilen (Text links,
    ' Wert rechts), Ergebnisse darunter, Bild rechts, Knöpfe unten.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox7 = New GroupBox With {.Name = "GroupBox7", .Location = New Point(10, 5), .Size = New Size(1240, 60), .Text = "Modul 2"}
        Me.Controls.Add(Me.GroupBox7)
        Me.Label47 = New Label With {.Name = "Label47", .Location = New Point(10, 25), .Size = New Size(125, 20), .Text = "Objektbezeichnung:"}
        GroupBox7.Controls.Add(Me.Label47)
        Me.TextBox131 = New TextBox With {.Name = "TextBox131", .Location = New Point(140, 22), .Size = New Size(200, 22)}
        GroupBox7.Controls.Add(Me.TextBox131)
        Me.Button8 = New Button With {.Name = "Button8", .Location = New Point(350, 18), .Size = New Size(90, 30), .Text = "START"}
        GroupBox7.Controls.Add(Me.Button8)
        Me.TextBox130 = New TextBox With {.Name = "TextBox130", .Location = New Point(450, 22), .Size = New Size(660, 22), .ReadOnly = True}
        GroupBox7.Controls.Add(Me.TextBox130)
        Me.Button1 = New Button With {.Name = "Button1", .Location = New Point(1120, 18), .Size = New Size(110, 30), .Text = "Beenden"}
        GroupBox7.Controls.Add(Me.Button1)
        Me.Button2 = New Button With {.Name = "Button2", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        GroupBox7.Controls.Add(Me.Button2)
        Me.TextBox24 = New TextBox With {.Name = "TextBox24", .Location = New Point(10, 72), .Size = New Size(1240, 22), .ReadOnly = True, .Font = New Font(Me.Font, FontStyle.Bold)}
        Me.Controls.Add(Me.TextBox24)
        Me.GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Location = New Point(10, 100), .Size = New Size(180, 470), .Text = "Lastfall"}
        Me.Controls.Add(Me.GroupBox1)
        Me.RadioButton1 = New RadioButton With {.Name = "RadioButton1", .Location = New Point(10, 20), .Size = New Size(160, 24), .Text = "P  Pumpe"}
        GroupBox1.Controls.Add(Me.RadioButton1)
        Me.RadioButton2 = New RadioButton With {.Name = "RadioButton2", .Location = New Point(10, 46), .Size = New Size(160, 24), .Text = "V  Stellventil Wasser"}
        GroupBox1.Controls.Add(Me.RadioButton2)
        Me.RadioButton3 = New RadioButton With {.Name = "RadioButton3", .Location = New Point(10, 72), .Size = New Size(160, 24), .Text = "M  Druckminderer"}
        GroupBox1.Controls.Add(Me.RadioButton3)
        Me.RadioButton4 = New RadioButton With {.Name = "RadioButton4", .Location = New Point(10, 98), .Size = New Size(160, 24), .Text = "R  Rohrbruch Wasser"}
        GroupBox1.Controls.Add(Me.RadioButton4)
        Me.RadioButton5 = New RadioButton With {.Name = "RadioButton5", .Location = New Point(10, 124), .Size = New Size(160, 24), .Text = "RD Rohrbruch Dampf"}
        GroupBox1.Controls.Add(Me.RadioButton5)
        Me.RadioButton6 = New RadioButton With {.Name = "RadioButton6", .Location = New Point(10, 150), .Size = New Size(160, 24), .Text = "H1  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton6)
        Me.RadioButton7 = New RadioButton With {.Name = "RadioButton7", .Location = New Point(10, 176), .Size = New Size(160, 24), .Text = "H2  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton7)
        Me.RadioButton8 = New RadioButton With {.Name = "RadioButton8", .Location = New Point(10, 202), .Size = New Size(160, 24), .Text = "H3  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton8)
        Me.RadioButton9 = New RadioButton With {.Name = "RadioButton9", .Location = New Point(10, 228), .Size = New Size(160, 24), .Text = "H4  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton9)
        Me.RadioButton10 = New RadioButton With {.Name = "RadioButton10", .Location = New Point(10, 254), .Size = New Size(160, 24), .Text = "H5  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton10)
        Me.RadioButton11 = New RadioButton With {.Name = "RadioButton11", .Location = New Point(10, 280), .Size = New Size(160, 24), .Text = "H6  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton11)
        Me.RadioButton12 = New RadioButton With {.Name = "RadioButton12", .Location = New Point(10, 306), .Size = New Size(160, 24), .Text = "H7  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton12)
        Me.RadioButton13 = New RadioButton With {.Name = "RadioButton13", .Location = New Point(10, 332), .Size = New Size(160, 24), .Text = "H8  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton13)
        Me.RadioButton14 = New RadioButton With {.Name = "RadioButton14", .Location = New Point(10, 358), .Size = New Size(160, 24), .Text = "H9  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton14)
        Me.RadioButton15 = New RadioButton With {.Name = "RadioButton15", .Location = New Point(10, 384), .Size = New Size(160, 24), .Text = "H10  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton15)
        Me.RadioButton16 = New RadioButton With {.Name = "RadioButton16", .Location = New Point(10, 410), .Size = New Size(160, 24), .Text = "H11  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton16)
        Me.RadioButton17 = New RadioButton With {.Name = "RadioButton17", .Location = New Point(10, 436), .Size = New Size(160, 24), .Text = "H12  Heizfall"}
        GroupBox1.Controls.Add(Me.RadioButton17)
        Me.Label1 = New Label With {.Name = "Label1", .Location = New Point(200, 100), .Size = New Size(200, 18), .Text = "Eingabe:"}
        Me.Controls.Add(Me.Label1)
        Me.Panel1 = New Panel With {.Name = "Panel1", .Location = New Point(200, 120), .Size = New Size(830, 270), .BorderStyle = BorderStyle.FixedSingle}
        Me.Controls.Add(Me.Panel1)
        Me.TextBox1 = New TextBox With {.Name = "TextBox1", .Location = New Point(5, 5), .Size = New Size(700, 22), .ReadOnly = True}
        Panel1.Controls.Add(Me.TextBox1)
        Me.TextBox17 = New TextBox With {.Name = "TextBox17", .Location = New Point(710, 5), .Size = New Size(110, 22)}
        Panel1.Controls.Add(Me.TextBox17)
        Me.TextBox2 = New TextBox With {.Name = "TextBox2", .Location = New Point(5, 31), .Size = New Size(700, 22), .ReadOnly = True}
        Panel1.Controls.Add(Me.TextBox2)
        Me.TextBox19 = New TextBox With {.Name = "TextBox19", .Location = New Point(710, 31), .Size = New Size(110, 22)}
        Panel1.Controls.Add(Me.TextBox19)
        Me.TextBox3 = New TextBox With {.Name = "TextBox3", .Location = New Point(5, 57), .Size = New Size(700, 22), .ReadOnly = True}
        Panel1.Controls.Add(Me.TextBox3)
        Me.TextBox29 = New TextBox With {.Name = "TextBox29", .Location = New Point(710, 57), .Size = New Size(110, 22)}
        Panel1.Controls.Add(Me.TextBox29)
        Me.TextBox4 = New TextBox With {.Name = "TextBox4", .Location = New Point(5, 83), .Size = New Size(700, 22), .ReadOnly = True}
        Panel1.Controls.Add(Me.TextBox4)
        Me.TextBox30 = New TextBox With {.Name = "TextBox30", .Location = New Point(710, 83), .Size = New Size(110, 22)}
        Panel1.Controls.Add(Me.TextBox30)
        Me.TextBox5 = New TextBox With {.Name = "TextBox5", .Location = New Point(5, 109), .Size = New Size(700, 22), .ReadOnly = True}
        Panel1.Controls.Add(Me.TextBox5)
        Me.TextBox20 = New TextBox With {.Name = "TextBox20", .Location = New Point(710, 109), .Size = New Size(110, 22)}
        Panel1.Controls.Add(Me.TextBox20)
        Me.TextBox6 = New TextBox With {.Name = "TextBox6", .Location = New Point(5, 135), .Size = New Size(700, 22), .ReadOnly = True}
        Panel1.Controls.Add(Me.TextBox6)
        Me.TextBox31 = New TextBox With {.Name = "TextBox31", .Location = New Point(710, 135), .Size = New Size(110, 22)}
        Panel1.Controls.Add(Me.TextBox31)
        Me.TextBox7 = New TextBox With {.Name = "TextBox7", .Location = New Point(5, 161), .Size = New Size(700, 22), .ReadOnly = True}
        Panel1.Controls.Add(Me.TextBox7)
        Me.TextBox32 = New TextBox With {.Name = "TextBox32", .Location = New Point(710, 161), .Size = New Size(110, 22)}
        Panel1.Controls.Add(Me.TextBox32)
        Me.TextBox8 = New TextBox With {.Name = "TextBox8", .Location = New Point(5, 187), .Size = New Size(700, 22), .ReadOnly = True}
        Panel1.Controls.Add(Me.TextBox8)
        Me.TextBox33 = New TextBox With {.Name = "TextBox33", .Location = New Point(710, 187), .Size = New Size(110, 22)}
        Panel1.Controls.Add(Me.TextBox33)
        Me.TextBox9 = New TextBox With {.Name = "TextBox9", .Location = New Point(5, 213), .Size = New Size(700, 22), .ReadOnly = True}
        Panel1.Controls.Add(Me.TextBox9)
        Me.TextBox34 = New TextBox With {.Name = "TextBox34", .Location = New Point(710, 213), .Size = New Size(110, 22)}
        Panel1.Controls.Add(Me.TextBox34)
        Me.TextBox10 = New TextBox With {.Name = "TextBox10", .Location = New Point(5, 239), .Size = New Size(700, 22), .ReadOnly = True}
        Panel1.Controls.Add(Me.TextBox10)
        Me.TextBox35 = New TextBox With {.Name = "TextBox35", .Location = New Point(710, 239), .Size = New Size(110, 22)}
        Panel1.Controls.Add(Me.TextBox35)
        Me.Label2 = New Label With {.Name = "Label2", .Location = New Point(200, 395), .Size = New Size(200, 18), .Text = "Ergebnisse:"}
        Me.Controls.Add(Me.Label2)
        Me.Panel2 = New Panel With {.Name = "Panel2", .Location = New Point(200, 415), .Size = New Size(830, 165), .BorderStyle = BorderStyle.FixedSingle}
        Me.Controls.Add(Me.Panel2)
        Me.TextBox14 = New TextBox With {.Name = "TextBox14", .Location = New Point(5, 5), .Size = New Size(700, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox14)
        Me.TextBox38 = New TextBox With {.Name = "TextBox38", .Location = New Point(710, 5), .Size = New Size(110, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox38)
        Me.TextBox15 = New TextBox With {.Name = "TextBox15", .Location = New Point(5, 31), .Size = New Size(700, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox15)
        Me.TextBox39 = New TextBox With {.Name = "TextBox39", .Location = New Point(710, 31), .Size = New Size(110, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox39)
        Me.TextBox16 = New TextBox With {.Name = "TextBox16", .Location = New Point(5, 57), .Size = New Size(700, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox16)
        Me.TextBox40 = New TextBox With {.Name = "TextBox40", .Location = New Point(710, 57), .Size = New Size(110, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox40)
        Me.TextBox12 = New TextBox With {.Name = "TextBox12", .Location = New Point(5, 83), .Size = New Size(700, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox12)
        Me.TextBox23 = New TextBox With {.Name = "TextBox23", .Location = New Point(710, 83), .Size = New Size(110, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox23)
        Me.TextBox18 = New TextBox With {.Name = "TextBox18", .Location = New Point(5, 109), .Size = New Size(700, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox18)
        Me.TextBox21 = New TextBox With {.Name = "TextBox21", .Location = New Point(710, 109), .Size = New Size(110, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox21)
        Me.TextBox25 = New TextBox With {.Name = "TextBox25", .Location = New Point(5, 135), .Size = New Size(700, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox25)
        Me.TextBox26 = New TextBox With {.Name = "TextBox26", .Location = New Point(710, 135), .Size = New Size(110, 22), .ReadOnly = True}
        Panel2.Controls.Add(Me.TextBox26)
        Me.PictureBox1 = New PictureBox With {.Name = "PictureBox1", .Location = New Point(1040, 100), .Size = New Size(210, 480), .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle}
        Me.Controls.Add(Me.PictureBox1)
        Me.Button3 = New Button With {.Name = "Button3", .Location = New Point(200, 590), .Size = New Size(160, 30), .Text = "Eingabe vorbereiten"}
        Me.Controls.Add(Me.Button3)
        Me.Button9 = New Button With {.Name = "Button9", .Location = New Point(370, 590), .Size = New Size(160, 30), .Text = "Berechnen und speichern"}
        Me.Controls.Add(Me.Button9)
        Me.Button6 = New Button With {.Name = "Button6", .Location = New Point(540, 590), .Size = New Size(160, 30), .Text = "Lastfall anzeigen"}
        Me.Controls.Add(Me.Button6)
        Me.Button4 = New Button With {.Name = "Button4", .Location = New Point(710, 590), .Size = New Size(160, 30), .Text = "In Lastfalldatei aufnehmen"}
        Me.Controls.Add(Me.Button4)
        Me.Button5 = New Button With {.Name = "Button5", .Location = New Point(880, 590), .Size = New Size(160, 30), .Text = "Pumpenkennlinie 2"}
        Me.Controls.Add(Me.Button5)
        Me.Label3 = New Label With {.Name = "Label3", .Location = New Point(10, 640), .Size = New Size(180, 18), .Text = "Weitere Module:"}
        Me.Controls.Add(Me.Label3)
        Me.Button12 = New Button With {.Name = "Button12", .Location = New Point(200, 635), .Size = New Size(160, 30), .Text = "Lastfalldatei"}
        Me.Controls.Add(Me.Button12)
        Me.Button13 = New Button With {.Name = "Button13", .Location = New Point(370, 635), .Size = New Size(160, 30), .Text = "Sicherheitsventile"}
        Me.Controls.Add(Me.Button13)
        Me.Button14 = New Button With {.Name = "Button14", .Location = New Point(540, 635), .Size = New Size(160, 30), .Text = "Behälterdaten"}
        Me.Controls.Add(Me.Button14)
        Me.Button15 = New Button With {.Name = "Button15", .Location = New Point(710, 635), .Size = New Size(160, 30), .Text = "Zu- und Abblaseleitung"}
        Me.Controls.Add(Me.Button15)
        Me.Button10 = New Button With {.Name = "Button10", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        Me.Controls.Add(Me.Button10)
        Me.Button11 = New Button With {.Name = "Button11", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        Me.Controls.Add(Me.Button11)
        Me.TextBox11 = New TextBox With {.Name = "TextBox11", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        Me.Controls.Add(Me.TextBox11)
        Me.TextBox13 = New TextBox With {.Name = "TextBox13", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        Me.Controls.Add(Me.TextBox13)
        Me.TextBox22 = New TextBox With {.Name = "TextBox22", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        Me.Controls.Add(Me.TextBox22)
        Me.TextBox36 = New TextBox With {.Name = "TextBox36", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        Me.Controls.Add(Me.TextBox36)
        Me.TextBox37 = New TextBox With {.Name = "TextBox37", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        Me.Controls.Add(Me.TextBox37)
        Me.TextBox41 = New TextBox With {.Name = "TextBox41", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        Me.Controls.Add(Me.TextBox41)
        Me.TextBox42 = New TextBox With {.Name = "TextBox42", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        Me.Controls.Add(Me.TextBox42)
        Me.TextBox46 = New TextBox With {.Name = "TextBox46", .Location = New Point(0, 0), .Size = New Size(10, 10), .Visible = False}
        Me.Controls.Add(Me.TextBox46)
        Me.ClientSize = New Size(1260, 680)
        Me.AutoScroll = True
        Me.Text = "Modul 2: Abblasemassenströme der Lastfälle"
    End Sub
End Class
End Namespace
