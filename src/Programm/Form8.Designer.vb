Namespace Programm
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    'Diagrammfläche: y-Achse von TextBox3 (tmin) bis TextBox2 (tmax), x-Achse von TextBox10 (Stundemin) bis TextBox15 (Stundemax).
    'Rechts die Legende (TextBox6, 5, 7, 9, 21, 22, 20, 19), die Kurvenauswahl und die Kollektordaten.
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        TextBox1 = Neu(New TextBox, "TextBox1", "", 100, 10, 400)
        TextBox4 = Neu(New TextBox, "TextBox4", "", 10, 35, 60)
        TextBox2 = Neu(New TextBox, "TextBox2", "", 10, 60, 60)
        TextBox17 = Neu(New TextBox, "TextBox17", "", 10, 310, 60)
        TextBox3 = Neu(New TextBox, "TextBox3", "", 10, 560, 60)
        TextBox10 = Neu(New TextBox, "TextBox10", "", 60, 590, 50)
        TextBox11 = Neu(New TextBox, "TextBox11", "", 260, 590, 50)
        TextBox12 = Neu(New TextBox, "TextBox12", "", 460, 590, 50)
        TextBox13 = Neu(New TextBox, "TextBox13", "", 660, 590, 50)
        TextBox15 = Neu(New TextBox, "TextBox15", "", 860, 590, 50)
        Label5 = Neu(New Label, "Label5", "Stunden", 440, 615, 100)
        Label1 = Neu(New Label, "Label1", "Teilung:", 10, 645, 80)
        TextBox16 = Neu(New TextBox, "TextBox16", "", 90, 642, 40)
        TextBox18 = Neu(New TextBox, "TextBox18", "", 140, 642, 440)
        TextBox14 = Neu(New TextBox, "TextBox14", "", 590, 642, 320)
        Button1 = Neu(New Button, "Button1", "Temperaturen", 10, 680, 140)
        Button4 = Neu(New Button, "Button4", "Leistungen", 160, 680, 140)
        Button5 = Neu(New Button, "Button5", "Maßstab", 310, 680, 140)
        Button7 = Neu(New Button, "Button7", "Anfangsrahmen", 460, 680, 140)
        Button2 = Neu(New Button, "Button2", "ENDE", 610, 680, 140)
        TextBox6 = Neu(New TextBox, "TextBox6", "", 930, 10, 330) : TextBox5 = Neu(New TextBox, "TextBox5", "", 930, 34, 330)
        TextBox7 = Neu(New TextBox, "TextBox7", "", 930, 58, 330) : TextBox9 = Neu(New TextBox, "TextBox9", "", 930, 82, 330)
        TextBox21 = Neu(New TextBox, "TextBox21", "", 930, 106, 330) : TextBox22 = Neu(New TextBox, "TextBox22", "", 930, 130, 330)
        TextBox20 = Neu(New TextBox, "TextBox20", "", 930, 154, 330) : TextBox19 = Neu(New TextBox, "TextBox19", "", 930, 178, 330)
        GroupBox1 = Neu(New GroupBox, "GroupBox1", "Temperaturen", 930, 205, 330)
        GroupBox1.Height = 290
        CheckBox1 = Haken(GroupBox1, "CheckBox1", "Kollektorvorlauf", 0) : CheckBox2 = Haken(GroupBox1, "CheckBox2", "Kollektorrücklauf", 1)
        CheckBox26 = Haken(GroupBox1, "CheckBox26", "Sonnenlufttemperatur", 2)
        CheckBox4 = Haken(GroupBox1, "CheckBox4", "Erdreich 1", 3) : CheckBox5 = Haken(GroupBox1, "CheckBox5", "Erdreich 2", 4)
        CheckBox6 = Haken(GroupBox1, "CheckBox6", "Erdreich 3", 5) : CheckBox7 = Haken(GroupBox1, "CheckBox7", "Erdreich 4", 6)
        CheckBox11 = Haken(GroupBox1, "CheckBox11", "Erdreich 5", 7) : CheckBox10 = Haken(GroupBox1, "CheckBox10", "Erdreich 6", 8)
        CheckBox9 = Haken(GroupBox1, "CheckBox9", "Erdreich 7", 9) : CheckBox8 = Haken(GroupBox1, "CheckBox8", "Erdreich 8", 10)
        CheckBox15 = Haken(GroupBox1, "CheckBox15", "Erdreich 9", 11) : CheckBox14 = Haken(GroupBox1, "CheckBox14", "Erdreich 10", 12)
        CheckBox13 = Haken(GroupBox1, "CheckBox13", "Erdreich 11", 13) : CheckBox12 = Haken(GroupBox1, "CheckBox12", "Erdreich 12", 14)
        CheckBox20 = Haken(GroupBox1, "CheckBox20", "Erdreich 13", 15) : CheckBox19 = Haken(GroupBox1, "CheckBox19", "Erdreich 14", 16)
        CheckBox18 = Haken(GroupBox1, "CheckBox18", "Erdreich 15", 17) : CheckBox16 = Haken(GroupBox1, "CheckBox16", "Erdreich 16", 18)
        GroupBox3 = Neu(New GroupBox, "GroupBox3", "Leistungen", 930, 500, 330)
        GroupBox3.Height = 65
        CheckBox21 = Haken(GroupBox3, "CheckBox21", "Kollektorleistung", 0) : CheckBox17 = Haken(GroupBox3, "CheckBox17", "Wärmestrom Erdsohle", 1)
        CheckBox22 = Haken(GroupBox3, "CheckBox22", "Erdoberfläche", 2)
        Label2 = Neu(New Label, "Label2", "Breiten b1 - b4 in mm:", 930, 575, 150)
        TextBox8 = Neu(New TextBox, "TextBox8", "", 1080, 572, 40) : TextBox23 = Neu(New TextBox, "TextBox23", "", 1125, 572, 40)
        TextBox24 = Neu(New TextBox, "TextBox24", "", 1170, 572, 40) : TextBox29 = Neu(New TextBox, "TextBox29", "", 1215, 572, 40)
        Label3 = Neu(New Label, "Label3", "Tiefen T1 - T4 in m:", 930, 601, 150)
        TextBox30 = Neu(New TextBox, "TextBox30", "", 1080, 598, 40) : TextBox31 = Neu(New TextBox, "TextBox31", "", 1125, 598, 40)
        TextBox32 = Neu(New TextBox, "TextBox32", "", 1170, 598, 40) : TextBox33 = Neu(New TextBox, "TextBox33", "", 1215, 598, 40)
        Label4 = Neu(New Label, "Label4", "Simulationszeit TSim:", 930, 627, 150)
        TextBox35 = Neu(New TextBox, "TextBox35", "", 1080, 624, 60)
        Label6 = Neu(New Label, "Label6", "TKollektor:", 930, 653, 150)
        TextBox25 = Neu(New TextBox, "TextBox25", "", 1080, 650, 60)
        'Beschriftungen ohne Text (Platzhalter)
        Label7 = Neu(New Label, "Label7", "", 0, 0, 0) : Label8 = Neu(New Label, "Label8", "", 0, 0, 0)
        Label9 = Neu(New Label, "Label9", "", 0, 0, 0) : Label10 = Neu(New Label, "Label10", "", 0, 0, 0)
        Label11 = Neu(New Label, "Label11", "", 0, 0, 0) : Label12 = Neu(New Label, "Label12", "", 0, 0, 0)
        Label13 = Neu(New Label, "Label13", "", 0, 0, 0) : Label14 = Neu(New Label, "Label14", "", 0, 0, 0)
        Label15 = Neu(New Label, "Label15", "", 0, 0, 0) : Label16 = Neu(New Label, "Label16", "", 0, 0, 0)
        Label23 = Neu(New Label, "Label23", "", 0, 0, 0) : Label75 = Neu(New Label, "Label75", "", 0, 0, 0)
        ClientSize = New Size(1270, 720)
        Name = "Form8"
        Text = "Ergebnisse der Kollektorsimulation"
        Me.ResumeLayout(False)
    End Sub

    Private Function Neu(Of T As Control)(ByVal c As T, ByVal Name As String, ByVal Text As String, ByVal x As Integer, ByVal y As Integer, ByVal Breite As Integer) As T
        c.Name = Name : c.Text = Text : c.Location = New Point(x, y) : c.Width = Breite
        Controls.Add(c)
        Return c
    End Function

    Private Function Haken(ByVal G As GroupBox, ByVal Name As String, ByVal Text As String, ByVal n As Integer) As CheckBox
        Haken = New CheckBox With {.Name = Name, .Text = Text, .Location = New Point(5 + (n Mod 2) * 160, 18 + (n \ 2) * 22), .Width = 160}
        G.Controls.Add(Haken)
    End Function
End Class
End Namespace
