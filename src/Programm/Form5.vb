' Fills a results form with the saved calculation results for either the supply line or the
' blow-off system of safety valve SV1 or SV2, depending on which radio button is checked. Each
' click first loads the vessel data and checks that the chosen valve exists. It then checks that
' the matching data file exists and calls the matching LADEN_ routine, which fills the shared
' public fields. Captions and formatted values are then copied from those fields into the text
' boxes. Messages collect in oo and are shown in one box at the single exit label hm. A field
' value of -1000 stands for "no value" and leaves its box empty.
Imports System.IO
Imports System.Math
Namespace Programm
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Programmdatei and Objektbezeichnung are joined directly to bare file names, so each must
    ''' already carry any directory separator it needs. oo holds the pending user message, empty
    ''' meaning no message. xyz is scratch text for one formatted value. Ausschrift is shown as the
    ''' caption in TextBox2 in the blow-off views.
    ''' </summary>
    Public Programmdatei, Objektbezeichnung, Datei, oo, xyz, Ausschrift, Wasser, Gas As String
    ''' <summary>
    ''' N is the chosen view: 1 and 2 are the supply lines of SV1 and SV2, 3 and 4 are the blow-off
    ''' systems, and 0 means nothing was chosen. SYS picks which pipe sections of a blow-off system
    ''' are shown.
    ''' </summary>
    Public s, N, SYS As Integer
    ''' <summary>
    ''' pA1 and pA2 decide whether valve SV1 or SV2 exists, and a value of 0 or less means it does
    ''' not. Pipe diameters are stored in metres and multiplied by 1000 for display in mm. The value
    ''' -1000 marks a field that has no value.
    ''' </summary>
    Public pA1, pA2, lZ, ZetaZ, dZ, wW, wD, wND, DP_vorh, DP_zul, DpZq, DpZ0q As Single
    Public m As Single
    ''' <summary>
    ''' epsA and the diameters dWF, dAb and dDA are in metres and are shown in mm. pFG above 0.1001
    ''' MPa is reported as blowing off into a closed system. The velocity and back-pressure fields
    ''' share names with the supply-line view but fill different boxes there.
    ''' </summary>
    Public epsA, hWV, pGf, pGg, pGfg, hWV0, dWF, dAb, lAb, ZetaAb, wAW, pFG, lDA, ZetaDA, dDA, wA As Single

    ''' <summary>
    ''' Message box that receives oo at the end of the click handler. It is cleared at the start of
    ''' every click.
    ''' </summary>
    Friend WithEvents TextBox322 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shows the blow-off system picture, which is reloaded from Programmdatei on every successful
    ''' vessel load.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The four radio buttons map to N = 1 to 4. If more than one were checked, the highest number
    ''' would win, because each later If overwrites N.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Runs in a fixed order: reset, load vessel data, swap picture, read the view choice, check
    ''' the valve exists, check the file, load the data, then fill the boxes. Every path ends at hm,
    ''' where any message is shown.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Resets the message and its box and calls NULLEINTRAG before any file check, so this part
        ' runs on every click, even when the vessel file is missing.
        oo = ""
        TextBox322.Text = ""
        NULLEINTRAG()
        ' Without the vessel file nothing else is loaded or shown. Only the "Neueingabe" message
        ' reaches the message box.
        If System.IO.File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then
            oo = "Datei Behaelter.dat nicht vorhanden! Neueingabe!"
            Beep()
        Else
            ' Must run before the pA1/pA2 tests below, because those tests read the values this
            ' call is expected to set.
            LADEN_Behaelter()
            ' The old image is kept in a variable, replaced, and only then disposed. This way
            ' PictureBox1 never holds a disposed image, and repeated clicks do not pile up
            ' undisposed images.
            Dim altesBild As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(Programmdatei & "Abblasesysteme.jpg")
            If altesBild IsNot Nothing Then altesBild.Dispose()
            PictureBox1.Visible = True
            Dim wert As Boolean
            ' N and oo are reset here so that a choice or message from an earlier click cannot
            ' carry over.
            N = 0
            oo = ""
            If RadioButton1.Checked = True Then N = 1
            If RadioButton2.Checked = True Then N = 2
            If RadioButton3.Checked = True Then N = 3
            If RadioButton4.Checked = True Then N = 4
            ' No radio button checked. The message is set and control falls through the nested If
            ' blocks to hm.
            If N = 0 Then
                oo = "Was soll angezeigt werden? RadioButten aktivieren!"
                Beep()
            Else
                ' Views 1 and 3 need SV1 (pA1), and views 2 and 4 need SV2 (pA2). For example, N =
                ' 3 with pA1 = 0 gives wert = True, sets the SV1 message and jumps to hm without
                ' opening any further file.
                If N = 1 Then
                    wert = pA1 <= 0
                    If wert = True Then
                        oo = "Sicherhheitsventi SV 1 existiert nicht!"
                        Beep()
                        GoTo hm
                    End If
                ElseIf N = 2 Then
                    wert = pA2 <= 0
                    If wert = True Then
                        oo = "Sicherhheitsventi SV 2 existiert nicht!"
                        Beep()
                        GoTo hm
                    End If
                ElseIf N = 3 Then
                    wert = pA1 <= 0
                    If wert = True Then
                        oo = "Sicherhheitsventi SV 1 existiert nicht!"
                        Beep()
                        GoTo hm
                    End If
                ElseIf N = 4 Then
                    wert = pA2 <= 0
                    If wert = True Then
                        oo = "Sicherhheitsventi SV 2 existiert nicht!"
                        Beep()
                        GoTo hm
                    End If
                End If
                ' Second dispatch on N. By this point the chosen valve is known to exist, and only
                ' the view's own data file is still checked.
                If N = 1 Then
                    If System.IO.File.Exists(Objektbezeichnung & "Zuleitung1.dat") = False Then
                        oo = "Datei Zuleitung1.dat nicht vorhanden! Neueingabe!"
                        Beep()
                    Else
                        ' LADEN_Zuleitung1 is called only after the file check, and the display
                        ' code below reads lZ, ZetaZ, dZ, DpZ0q, DpZq, wW, wD and wND right after
                        ' it.
                        LADEN_Zuleitung1()
                        TextBox24.Text = "Nachrechnung der Zuleitung zu Sicherheitsventil SV1:"
                        ' Captions appear only for values above 0, while the value boxes are
                        ' filled for anything except -1000. A stored 0 therefore gets a number but
                        ' no caption from this code.
                        If lZ > 0 Then TextBox1.Text = "Rohrlänge in m: lZ = "
                        If ZetaZ > 0 Then TextBox2.Text = "Widerstandsbeiwert: ZetaZ = "
                        If dZ > 0 Then TextBox3.Text = "Rohrinnendurchmesser in mm: dZ = "
                        If lZ = -1000 Then
                            TextBox17.Text = ""
                        Else
                            xyz = fo22(lZ)
                            TextBox17.Text = xyz
                        End If
                        If ZetaZ = -1000 Then
                            TextBox19.Text = ""
                        Else
                            xyz = fo32(ZetaZ)
                            TextBox19.Text = xyz
                        End If
                        If dZ = -1000 Then
                            TextBox29.Text = ""
                        Else
                            ' Converts metres to millimetres before formatting. For example, dZ =
                            ' 0.0532 is passed to fo31 as 53.2.
                            xyz = fo31(dZ * 1000)
                            TextBox29.Text = xyz
                        End If
                        ' TextBox22 is emptied in every view that gets this far.
                        TextBox22.Text = ""
                        ' DpZ0q is shown as the existing pressure loss (DP_vorh) and DpZq as the
                        ' allowed one (DP_zul). Both are formatted with fo26 into TextBox38 and
                        ' TextBox39.
                        If DpZ0q > 0 Then TextBox14.Text = "Druckverlust in der Zuleitung in MPa: DP_vorh. = "
                        If DpZq > 0 Then TextBox15.Text = "Druckverlust in der Zuleitung in MPa: DP_zul. = "
                        If wW > 0 Then TextBox16.Text = "Wassergeschwindigkeit in m/s: wW = "
                        If wD > 0 Then TextBox12.Text = "Gas-/Dampfgeschwindigkeit in m/s: wD = "
                        If wND > 0 Then TextBox18.Text = "Geschwindigkeit des Zweiphasengemisches in m/s: wND = "
                        ' The limits note appears once if any of the three velocities is positive.
                        ' Or evaluates all three comparisons, which has no side effects here.
                        If wW > 0 Or wD > 0 Or wND > 0 Then TextBox25.Text = "(übliche Grenzwerte: Wasser 3 m/s, Gas/Dampf 60 m/s, Zweiphasengemisch 40 m/s)"
                        If DpZ0q = -1000 Then
                            TextBox38.Text = ""
                        Else
                            xyz = fo26(DpZ0q)
                            TextBox38.Text = xyz
                        End If
                        If DpZq = -1000 Then
                            TextBox39.Text = ""
                        Else
                            xyz = fo26(DpZq)
                            TextBox39.Text = xyz
                        End If
                        If wW = -1000 Then
                            TextBox40.Text = ""
                        Else
                            xyz = fo22(wW)
                            TextBox40.Text = xyz
                        End If
                        If wD = -1000 Then
                            TextBox23.Text = ""
                        Else
                            xyz = fo22(wD)
                            TextBox23.Text = xyz
                        End If
                        If wND = -1000 Then
                            TextBox21.Text = ""
                        Else
                            xyz = fo22(wND)
                            TextBox21.Text = xyz
                        End If
                        ' Jumps straight to the exit. Since oo is still empty on this path, the
                        ' message box stays empty and no beep sounds.
                        GoTo hm
                    End If
                ElseIf N = 2 Then
                    If System.IO.File.Exists(Objektbezeichnung & "Zuleitung2.dat") = False Then
                        oo = "Datei Zuleitung2.dat nicht vorhanden! Neueingabe!"
                        Beep()
                    Else
                        ' The SV2 supply-line view repeats the SV1 code field for field, apart
                        ' from the file name and the heading. Any change to one block has to be
                        ' made in the other as well.
                        LADEN_Zuleitung2()
                        TextBox24.Text = "Nachrechnung der Zuleitung zu Sicherheitsventil SV2:"
                        If lZ > 0 Then TextBox1.Text = "Rohrlänge in m: lZ = "
                        If ZetaZ > 0 Then TextBox2.Text = "Widerstandsbeiwert: ZetaZ = "
                        If dZ > 0 Then TextBox3.Text = "Rohrinnendurchmesser in mm: dZ = "
                        If lZ = -1000 Then
                            TextBox17.Text = ""
                        Else
                            xyz = fo22(lZ)
                            TextBox17.Text = xyz
                        End If
                        If ZetaZ = -1000 Then
                            TextBox19.Text = ""
                        Else
                            xyz = fo32(ZetaZ)
                            TextBox19.Text = xyz
                        End If
                        If dZ = -1000 Then
                            TextBox29.Text = ""
                        Else
                            xyz = fo31(dZ * 1000)
                            TextBox29.Text = xyz
                        End If
                        TextBox22.Text = ""
                        If DpZ0q > 0 Then TextBox14.Text = "Druckverlust in der Zuleitung in MPa: DP_vorh. = "
                        If DpZq > 0 Then TextBox15.Text = "Druckverlust in der Zuleitung in MPa: DP_zul. = "
                        If wW > 0 Then TextBox16.Text = "Wassergeschwindigkeit in m/s: wW = "
                        If wD > 0 Then TextBox12.Text = "Gas-/Dampfgeschwindigkeit in m/s: wD = "
                        If wND > 0 Then TextBox18.Text = "Geschwindigkeit des Zweiphasengemisches in m/s: wND = "
                        If wW > 0 Or wD > 0 Or wND > 0 Then TextBox25.Text = "(übliche Grenzwerte: Wasser 3 m/s, Gas/Dampf 60 m/s, Zweiphasengemisch 40 m/s)"
                        If DpZ0q = -1000 Then
                            TextBox38.Text = ""
                        Else
                            xyz = fo26(DpZ0q)
                            TextBox38.Text = xyz
                        End If
                        If DpZq = -1000 Then
                            TextBox39.Text = ""
                        Else
                            xyz = fo26(DpZq)
                            TextBox39.Text = xyz
                        End If
                        If wW = -1000 Then
                            TextBox40.Text = ""
                        Else
                            xyz = fo22(wW)
                            TextBox40.Text = xyz
                        End If
                        If wD = -1000 Then
                            TextBox23.Text = ""
                        Else
                            xyz = fo22(wD)
                            TextBox23.Text = xyz
                        End If
                        If wND = -1000 Then
                            TextBox21.Text = ""
                        Else
                            xyz = fo22(wND)
                            TextBox21.Text = xyz
                        End If
                        GoTo hm
                    End If
                ElseIf N = 3 Then
                    ' The blow-off view reuses many boxes from the supply-line view with other
                    ' meanings. For example, TextBox17 shows pFG here instead of lZ, and TextBox19
                    ' shows SYS instead of ZetaZ.
                    If System.IO.File.Exists(Objektbezeichnung & "Abblasesystem1.dat") = False Then
                        oo = "Datei Abblasessystem1.dat nicht vorhanden! Neueingabe!"
                        Beep()
                    Else
                        LADEN_Abblasesystem1()
                        TextBox24.Text = "Nachrechnung des Abblasesystems nach Sicherheitsventil SV1:"
                        ' In this view the values are guarded by > 0 rather than by the -1000
                        ' marker. A zero, negative or -1000 value leaves its box as this code
                        ' found it.
                        If pFG > 0 Then
                            xyz = fo24(pFG)
                            TextBox17.Text = xyz
                        End If
                        If SYS > 0 Then TextBox19.Text = SYS.ToString()
                        If SYS > 0 Then TextBox1.Text = "Fremdgegendruck des Abblasesystems (pFG = 0,1 bei Atmosphärendruck, pFG > 0,1 bei SYS = 2 oder SYS = 4) in MPa: pFG = "
                        If SYS > 0 Then TextBox2.Text = Ausschrift
                        If SYS > 0 Then TextBox13.Text = "Rohrrauigkeit im Abblasesystem (Vorschlag: epsA = 0,1) in mm: epsA = "
                        If SYS > 0 Then
                            ' Roughness is stored in metres and shown in mm, so epsA = 0.0001 is
                            ' displayed as 0.1, the value the caption suggests.
                            xyz = fo22(epsA * 1000)
                            TextBox37.Text = xyz
                        End If
                        ' The threshold sits just above 0.1 MPa, so an atmospheric pFG of 0.1
                        ' stored as Single does not count as closed. For example, 0.1 gives
                        ' "Atmosphäre", and 0.15 gives "geschlossenes System".
                        If pFG > 0.1001 Then TextBox3.Text = "Es wird in ein geschlossenes System abgeblasen!" Else TextBox3.Text = "Es wird in die Atmosphäre abgeblasen!"
                        ' TextBox29 held dZ in the supply-line views, and it is not used for a
                        ' value in this view.
                        TextBox29.Text = ""
                        ' Any SYS above 1 shows the blow-off line section (lAb, ZetaAb, dAb). For
                        ' example, SYS = 5 shows this section, the downpipe section and the steam
                        ' blow-off section, while SYS = 1 shows only the downpipe.
                        If SYS > 1 Then
                            TextBox4.Text = "Rohrlänge in m: lAb = "
                            TextBox5.Text = "Widerstandsbeiwert: ZetaAb = "
                            TextBox6.Text = "Rohrinnendurchmesser in mm: dAb = "
                            If lAb = -1000 Then
                                TextBox30.Text = ""
                            Else
                                xyz = fo22(lAb)
                                TextBox30.Text = xyz
                            End If
                            If ZetaAb = -1000 Then
                                TextBox20.Text = ""
                            Else
                                xyz = fo32(ZetaAb)
                                TextBox20.Text = xyz
                            End If
                            If dAb = -1000 Then
                                TextBox31.Text = ""
                            Else
                                xyz = fo31(dAb * 1000)
                                TextBox31.Text = xyz
                            End If
                        End If
                        ' The downpipe diameter dWF is shown only for SYS 1 and 5. SYS 2 to 4 skip
                        ' it.
                        If SYS = 1 Or SYS = 5 Then
                            TextBox7.Text = "Rohrinnendurchmesser des Wasserfallrohres in mm: dWF = "
                            If dWF = -1000 Then
                                TextBox32.Text = ""
                            Else
                                xyz = fo31(dWF * 1000)
                                TextBox32.Text = xyz
                            End If
                        End If
                        ' Only SYS = 5 adds the steam blow-off pipe lDA, ZetaDA and dDA in
                        ' TextBox8-10 and TextBox33-35.
                        If SYS = 5 Then
                            TextBox8.Text = "Rohrlänge in m: lDA = "
                            TextBox9.Text = "Widerstandsbeiwert: ZetaDA = "
                            TextBox10.Text = "Rohrinnendurchmesser in mm: dDA = "
                            If lDA = -1000 Then
                                TextBox33.Text = ""
                            Else
                                xyz = fo22(lDA)
                                TextBox33.Text = xyz
                            End If
                            If ZetaDA = -1000 Then
                                TextBox34.Text = ""
                            Else
                                xyz = fo32(ZetaDA)
                                TextBox34.Text = xyz
                            End If
                            If dDA = -1000 Then
                                TextBox35.Text = ""
                            Else
                                xyz = fo31(dDA * 1000)
                                TextBox35.Text = xyz
                            End If
                        End If
                        TextBox22.Text = ""
                        ' Each back-pressure and velocity row gets its caption and its value only
                        ' when the field is positive, so rows with a zero result stay as they
                        ' were.
                        If pGf > 0 Then TextBox14.Text = "Gegendruck am Sicherheitsventilaustritt - Wasserabströmung in MPa: pGf = "
                        If pGg > 0 Then TextBox11.Text = "Gegendruck am Sicherheitsventilaustritt - Gasabströmung in MPa: pGg = "
                        If pGfg > 0 Then TextBox41.Text = "Gegendruck am Sicherheitsventilaustritt - Nassdampfabströmung in MPa: pGfg = "
                        ' The caption names hWV, but the value shown in TextBox39 comes from hWV0.
                        If hWV0 > 0 Then TextBox15.Text = "Höhe der Wasservorlage in m: hWV = "
                        If wW > 0 Then TextBox16.Text = "Geschwindigkeit im Wasserfallrohr in m/s (Grenzwert: 1): wW = "
                        If wAW > 0 Then TextBox12.Text = "Wassergeschwindigkeit in der Abblaseleitung in m/s (Grenzwert: 3): wAW = "
                        If wD > 0 Then TextBox18.Text = "Geschwindigkeit im Dampf-Abblaserohr in m/s (Grenzwert: 100): wD = "
                        If wA > 0 Then TextBox25.Text = "Gas-/Dampfgeschwindigkeit in der Abblaseleitung in m/s (Grenzwert: 250): wA ="
                        If pGf > 0 Then
                            xyz = fo24(pGf)
                            TextBox38.Text = xyz
                        End If
                        If pGg > 0 Then
                            xyz = fo24(pGg)
                            TextBox36.Text = xyz
                        End If
                        If pGfg > 0 Then
                            xyz = fo24(pGfg)
                            TextBox42.Text = xyz
                        End If
                        ' TextBox39 shows hWV0 here, while in the supply-line views it shows DpZq.
                        ' TextBox38, TextBox40, TextBox23 and TextBox21 are reused in the same
                        ' way.
                        If hWV0 > 0 Then
                            xyz = fo22(hWV0)
                            TextBox39.Text = xyz
                        End If
                        If wW > 0 Then
                            xyz = fo22(wW)
                            TextBox40.Text = xyz
                        End If
                        If wAW > 0 Then
                            xyz = fo22(wAW)
                            TextBox23.Text = xyz
                        End If
                        If wD > 0 Then
                            xyz = fo22(wD)
                            TextBox21.Text = xyz
                        End If
                        If wA > 0 Then
                            xyz = fo22(wA)
                            TextBox26.Text = xyz
                        End If
                        GoTo hm
                    End If
                ElseIf N = 4 Then
                    If System.IO.File.Exists(Objektbezeichnung & "Abblasesystem2.dat") = False Then
                        oo = "Datei Abblasessystem2.dat nicht vorhanden! Neueingabe!"
                        Beep()
                    Else
                        ' The SV2 blow-off view is a copy of the SV1 block with another file and
                        ' heading, so both must be changed together. It is the last branch and
                        ' reaches hm without a GoTo.
                        LADEN_Abblasesystem2()
                        TextBox24.Text = "Nachrechnung des Abblasesystems nach Sicherheitsventil SV2:"
                        If pFG > 0 Then
                            xyz = fo24(pFG)
                            TextBox17.Text = xyz
                        End If
                        If SYS > 0 Then TextBox19.Text = SYS.ToString()
                        If SYS > 0 Then TextBox1.Text = "Fremdgegendruck des Abblasesystems (pFG = 0,1 bei Atmosphärendruck, pFG > 0,1 bei SYS = 2 oder SYS = 4) in MPa: pFG = "
                        If SYS > 0 Then TextBox2.Text = Ausschrift
                        If SYS > 0 Then TextBox13.Text = "Rohrrauigkeit im Abblasesystem (Vorschlag: epsA = 0,1) in mm: epsA = "
                        If SYS > 0 Then
                            xyz = fo22(epsA * 1000)
                            TextBox37.Text = xyz
                        End If
                        If pFG > 0.1001 Then TextBox3.Text = "Es wird in ein geschlossenes System abgeblasen!" Else TextBox3.Text = "Es wird in die Atmosphäre abgeblasen!"
                        TextBox29.Text = ""
                        If SYS > 1 Then
                            TextBox4.Text = "Rohrlänge in m: lAb = "
                            TextBox5.Text = "Widerstandsbeiwert: ZetaAb = "
                            TextBox6.Text = "Rohrinnendurchmesser in mm: dAb = "
                            If lAb = -1000 Then
                                TextBox30.Text = ""
                            Else
                                xyz = fo22(lAb)
                                TextBox30.Text = xyz
                            End If
                            If ZetaAb = -1000 Then
                                TextBox20.Text = ""
                            Else
                                xyz = fo32(ZetaAb)
                                TextBox20.Text = xyz
                            End If
                            If dAb = -1000 Then
                                TextBox31.Text = ""
                            Else
                                xyz = fo31(dAb * 1000)
                                TextBox31.Text = xyz
                            End If
                        End If
                        If SYS = 1 Or SYS = 5 Then
                            TextBox7.Text = "Rohrinnendurchmesser des Wasserfallrohres in mm: dWF = "
                            If dWF = -1000 Then
                                TextBox32.Text = ""
                            Else
                                xyz = fo31(dWF * 1000)
                                TextBox32.Text = xyz
                            End If
                        End If
                        If SYS = 5 Then
                            TextBox8.Text = "Rohrlänge in m: lDA = "
                            TextBox9.Text = "Widerstandsbeiwert: ZetaDA = "
                            TextBox10.Text = "Rohrinnendurchmesser in mm: dDA = "
                            If lDA = -1000 Then
                                TextBox33.Text = ""
                            Else
                                xyz = fo22(lDA)
                                TextBox33.Text = xyz
                            End If
                            If ZetaDA = -1000 Then
                                TextBox34.Text = ""
                            Else
                                xyz = fo32(ZetaDA)
                                TextBox34.Text = xyz
                            End If
                            If dDA = -1000 Then
                                TextBox35.Text = ""
                            Else
                                xyz = fo31(dDA * 1000)
                                TextBox35.Text = xyz
                            End If
                        End If
                        TextBox22.Text = ""
                        If pGf > 0 Then TextBox14.Text = "Gegendruck am Sicherheitsventilaustritt - Wasserabströmung in MPa: pGf = "
                        If pGg > 0 Then TextBox11.Text = "Gegendruck am Sicherheitsventilaustritt - Gasabströmung in MPa: pGg = "
                        If pGfg > 0 Then TextBox41.Text = "Gegendruck am Sicherheitsventilaustritt - Nassdampfabströmung in MPa: pGfg = "
                        If hWV0 > 0 Then TextBox15.Text = "Höhe der Wasservorlage in m: hWV = "
                        If wW > 0 Then TextBox16.Text = "Geschwindigkeit im Wasserfallrohr in m/s (Grenzwert: 1): wW = "
                        If wAW > 0 Then TextBox12.Text = "Wassergeschwindigkeit in der Abblaseleitung in m/s (Grenzwert: 3): wAW = "
                        If wD > 0 Then TextBox18.Text = "Geschwindigkeit im Dampf-Abblaserohr in m/s (Grenzwert: 100): wD = "
                        If wA > 0 Then TextBox25.Text = "Gas-/Dampfgeschwindigkeit in der Abblaseleitung in m/s (Grenzwert: 250): wA ="
                        If pGf > 0 Then
                            xyz = fo24(pGf)
                            TextBox38.Text = xyz
                        End If
                        If pGg > 0 Then
                            xyz = fo24(pGg)
                            TextBox36.Text = xyz
                        End If
                        If pGfg > 0 Then
                            xyz = fo24(pGfg)
                            TextBox42.Text = xyz
                        End If
                        If hWV0 > 0 Then
                            xyz = fo22(hWV0)
                            TextBox39.Text = xyz
                        End If
                        If wW > 0 Then
                            xyz = fo22(wW)
                            TextBox40.Text = xyz
                        End If
                        If wAW > 0 Then
                            xyz = fo22(wAW)
                            TextBox23.Text = xyz
                        End If
                        If wD > 0 Then
                            xyz = fo22(wD)
                            TextBox21.Text = xyz
                        End If
                        If wA > 0 Then
                            xyz = fo22(wA)
                            TextBox26.Text = xyz
                        End If
                    End If
                End If
            End If
        End If
' Single exit point for all paths. A non-empty oo is shown in TextBox322 with another beep, so
' error paths that already beeped sound twice.
hm:
        If oo <> "" Then
            TextBox322.Text = oo
            Beep()
        End If
    End Sub
End Class
End Namespace
