' Runs the check calculation started by Button3. It first requires the file Behaelter.dat and
' calls LADEN_Behaelter, then reads which of four cases the radio buttons select and validates
' pipe inputs taken from text boxes that every case shares. Cases 1 and 2 check the inlet line to
' SV1 or SV2 against an allowed pressure loss and track maximum velocities. Cases 3 and 4 work out
' a system type SYS from the media leaving SV1 or SV2, then compute back pressures and velocities
' over 19 indexed rows. Each routine gets its inputs through form-level fields (m, rho, t, eta, p
' and others) set just before the call, so the assignment order matters. Every exit goes through
' the label weiter, which shows any message held in oo.
Option Strict Off
Option Explicit On
Namespace Programm
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

#Region "Nachrechnung"
    ''' <summary>
    ''' Runs only one branch per click, chosen by N, and every branch leaves through GoTo weiter
    ''' instead of returning. A new case must also end with GoTo weiter, or control falls into the
    ''' next If N block.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '########Nachrechnung
        '########Laden der Behälterdaten 

        pi = 3.1416

        ' The message is stored before the existence test so the jump can show it at weiter. If
        ' the file exists, oo is cleared again further down.
        oo = "Datei Behaelter.dat nicht vorhanden! Neueingabe!"
        ' The path is built by plain string concatenation, so Objektbezeichnung must already end
        ' with a folder separator or carry the intended file name prefix.
        If Not IO.File.Exists(Objektbezeichnung & "Behaelter.dat") Then Beep() : GoTo weiter

        LADEN_Behaelter()
        'Behälterdaten aus Datei übertragen

        '########Laden des Übersichtsbildes Abblasesysteme.jpg 
        Dim altesBild As Image = PictureBox1.Image
        ' Image.FromFile keeps the image file open until the Image is disposed. The old image is
        ' therefore disposed only after the new one is assigned, so the PictureBox never holds a
        ' disposed image.
        PictureBox1.Image = Image.FromFile(Programmdatei & "Abblasesysteme.jpg")
        If altesBild IsNot Nothing Then altesBild.Dispose()
        'dieKurzbeschreibungder Systeme kann angezeigt werden.
        PictureBox1.Visible = True
        ' N is reset on each click so that a value left over from an earlier run cannot choose a
        ' branch when no radio button is checked.
        N = 0
        oo = ""
        ' Clears the message box so an old error does not stay visible next to new results.
        TextBox322.Text = ""

        ' The checks run in order, so if more than one button were checked the last match would
        ' set N.
        If RadioButton1.Checked = True Then N = 1 'Nachrechnung der Zuleitung zu Sicherheitsventil SV1
        If RadioButton2.Checked = True Then N = 2 'Nachrechnung der Zuleitung zu Sicherheitsventil SV2
        If RadioButton3.Checked = True Then N = 3 'Nachrechnung des Abblasesystems nach Sicherheitsventil SV1
        If RadioButton4.Checked = True Then N = 4 'Nachrechnung des Abblasesystems nach Sicherheitsventil SV2

        ' With no case selected there is nothing to compute. Beep sounds here and again at weiter,
        ' because oo is not empty.
        If N = 0 Then oo = "Was soll nachgerechnet werden? RadioButten aktivieren!" : Beep() : GoTo weiter
        '##################Nachrechnung der Zuleitung zu Sicherheitsventil SV1

        If N = 1 Then
            ' A set pressure pA1 of zero or less is treated as meaning that valve SV1 does not
            ' exist.
            If pA1 <= 0 Then oo = "Sicherhheitsventi SV 1 existiert nicht!" : Beep() : GoTo weiter
            TextBox22.Text = ""
            ' The captions are rewritten on each run because the same text boxes hold different
            ' quantities in each case.
            TextBox24.Text = "Nachrechnung der Zuleitung zu Sicherheitsventil SV1:"
            TextBox1.Text = "Rohrlänge in m: lZ = "
            TextBox2.Text = "Widerstandsbeiwert: ZetaZ = "
            TextBox3.Text = "Rohrinnendurchmesser in mm: dZ = "
            TextBox322.Text = ""
            oo = ""
            xyz = TextBox17.Text
            ' An empty or non-numeric field becomes -1000, which the range checks below reject, so
            ' such an input ends with a message instead of a calculation.
            If Not IsNumeric(xyz) Then lZ = -1000 Else lZ = xyz
            xyz = TextBox19.Text
            If Not IsNumeric(xyz) Then ZetaZ = -1000 Else ZetaZ = xyz
            xyz = TextBox29.Text
            ' The diameter is typed in mm and kept in metres, so 100 entered becomes 0.1. A
            ' non-numeric entry becomes -1000 and fails the check below.
            If Not IsNumeric(xyz) Then dZ = -1000 Else dZ = CStr(xyz / 1000)

            ' -1000 marks a result as not computed. The output section below shows an empty box
            ' for any value that still holds it.
            DpZ0q = -1000
            DpZq = -1000
            wW = -1000
            wD = -1000
            wND = -1000

            ' The checks run in order and stop at the first failure, so only one message is shown.
            ' A diameter of exactly 0 passes the dZ check.
            If lZ <= 0 Then oo = "Rohrlänge lZ falsch! (lZ >= 0)" : GoTo weiter
            If ZetaZ < 0 Then oo = "Widerstandsbeiwert ZetaZ falsch! (ZetaZ >= 0)" : GoTo weiter
            If dZ < 0 Then oo = "Rohrinnendurchmesser dZ falsch! (dZ >= 0) " : GoTo weiter

            ' The allowed loss is 3 % of the set pressure above 0.1 MPa. For example, pA1 = 1.1
            ' gives 0.03 × 1.0 = 0.03 MPa.
            DpZq = 0.03 * (pA1 - 0.1) 'zulässiger Druckverlust in der Zuleitung
            ' DpZ0q is not changed anywhere else in this method, so any positive value shown later
            ' comes from the routines called in the loop.
            DpZ0q = 0 'Anfangswert
            ' The working fields p, l, Zeta and dd are what DVN and TESTZ read, so they must be
            ' set before the loop starts.
            p = pA1
            l = lZ
            Zeta = ZetaZ
            dd = dZ
            i = 0
            ' i is incremented before use and the loop repeats while i < 19, so exactly rows 1 to
            ' 19 are visited.
            Do
                i = i + 1
                'Wasserabblasung 
                If mW1(i) > 0 And mWD1(i) = 0 Then
                    ' m, rho, t and eta must all be set before DVN, since it reads them from the
                    ' shared fields.
                    m = mW1(i) : rho = rhoW1(i) : t = tW(i) : etaW = ETAWF(t) : eta = etaW
                    DVN() 'Berechnung der gesättigten Wasser in N
                    ' wW starts at -1000, so the first computed w always replaces it. After that
                    ' it keeps the largest water velocity over all rows.
                    If wW < w Then wW = w
                    TESTZ()
                End If

                'Dampfabblasung 
                If mWD1(i) > 0 And mW1(i) = 0 Then
                    ' ETAHF takes p, which in this branch is always the set pressure pA1.
                    m = mWD1(i) : rho = rhoWD1(i) : t = tWD(i) : etaH = ETAHF(t, p) : eta = etaH
                    DVN() 'Berechnung der gesättigten Dampf in N
                    If wD < w Then wD = w
                    TESTZ()
                End If

                'Nassdampfabblasung
                If mW1(i) > 0 And mWD1(i) > 0 Then 'Wasserabblasung
                    m = mW1(i) : rho = rhoW1(i) : t = tW(i) : etaW = ETAWF(t) : eta = etaW
                    DVN() 'Berechnung der gesättigten Wasser in N
                    ' The second DVN call overwrites Dp and w, so the water results are saved
                    ' first.
                    Dpf = Dp : wwf = w 'Variablen Zwischenspeichern
                    'Dampfabblasung
                    m = mWD1(i) : rho = rhoWD1(i) : t = tWD(i) : etaH = ETAHF(t, p) : eta = etaH
                    DVN() 'Berechnung der gesättigten Dampf in N
                    w = wwf + w 'Ges. Geschw. des Zweiphasengemisches: Wassergeschwindigkeit + Dampfgeschwindigkeit
                    ' DVNZ runs with w already replaced by the summed two-phase velocity.
                    DVNZ()
                    'Wenn wND>wW und wND>wD dann ist der max.Wert=ges. wND (Geschw. des Zweiphasengemisches)
                    'Wenn wND>wD (Dampfgeschw.) aber wND<wW (Wassergeschw. gleich z.B. 5), dann ist der max.Wert= wW (auch wenn wND>wW, aber wND<wD<wW)
                    'Wenn wND<wW (Wassergeschw.) und wND<wD (Dampfgeschw. gleich z.B. 70), dann ist der max.Wert= wD  wenn wD>wW
                    If wND < w Then wND = w
                    TESTZ()
                End If

                'Gasabblasung 
                If mD1(i) > 0 Then
                    m = mD1(i) : rho = rhoD1(i) : t = tD(i)
                    ' A type code of 1 selects ETAGF for air. Any other code uses ETAHF with the
                    ' valve pressure.
                    If D(i) = 1 Then 'nur Luft
                        etaG = ETAGF(t) : eta = etaG

                    Else
                        etaH = ETAHF(t, p) : eta = etaH
                    End If

                    DVN() 'Berechnung der gesättigten Dampf in N
                    ' Gas and steam rows share wD, so wD ends up as the largest of both kinds of
                    ' velocity.
                    If wD < w Then wD = w
                    TESTZ()
                End If
            Loop While i < 19

            TextBox22.Text = ""
            ' A caption is written only for a result that became positive. A caption left from an
            ' earlier run stays in place if the result is not positive now.
            If DpZ0q > 0 Then TextBox14.Text = "Druckverlust in der Zuleitung in MPa: DP_vorh. = "
            If DpZq > 0 Then TextBox15.Text = "Druckverlust in der Zuleitung in MPa: DP_zul. = "
            If wW > 0 Then TextBox16.Text = "Wassergeschwindigkeit in m/s: wW = "
            If wD > 0 Then TextBox12.Text = "Gas-/Dampfgeschwindigkeit in m/s: wD = "
            If wND > 0 Then TextBox18.Text = "Geschwindigkeit des Zweiphasengemisches in m/s: wND = "
            ' The limit note appears when at least one velocity was computed.
            If wW > 0 Or wD > 0 Or wND > 0 Then TextBox25.Text = "(übliche Grenzwerte: Wasser 3 m/s, Gas/Dampf 60 m/s, Zweiphasengemisch 40 m/s)"
            ' A value still at -1000 was never computed and is shown as an empty box; all other
            ' values are formatted by fo26.
            If DpZ0q = -1000 Then
                TextBox38.Text = ""
            Else
                xyz = fo26(DpZ0q) : TextBox38.Text = xyz
            End If
            If DpZq = -1000 Then
                TextBox39.Text = ""
            Else
                xyz = fo26(DpZq) : TextBox39.Text = xyz
            End If
            If wW = -1000 Then
                TextBox40.Text = ""
            Else
                xyz = fo22(wW) : TextBox40.Text = xyz
            End If
            If wD = -1000 Then
                TextBox23.Text = ""
            Else
                xyz = fo22(wD) : TextBox23.Text = xyz
            End If
            If wND = -1000 Then
                TextBox21.Text = ""
            Else
                xyz = fo22(wND) : TextBox21.Text = xyz
            End If
            ' This text is reached only on success, since every validation failure jumps to weiter
            ' before this point.
            TextBox22.Text = "Wird das Ergebnis nicht akzeptiert, bitte Berechnung erneut starten und Eingabedaten ändern!"
            ' Saving happens only after a complete run, so rejected inputs are never written.
            SPEICHERN_Zuleitung1()
            GoTo weiter
        End If
        '##################Nachrechnung der Zuleitung zu Sicherheitsventil SV2

        If N = 2 Then
            ' Same flow as the SV1 branch, but with pA2 and the second data set.
            If pA2 <= 0 Then oo = "Sicherhheitsventi SV 2 existiert nicht!" : Beep() : GoTo weiter
            TextBox22.Text = ""
            TextBox24.Text = "Nachrechnung der Zuleitung zu Sicherheitsventil SV2:"
            TextBox1.Text = "Rohrlänge in m: lZ = "
            TextBox2.Text = "Widerstandsbeiwert: ZetaZ = "
            TextBox3.Text = "Rohrinnendurchmesser in mm: dZ = "
            TextBox322.Text = ""
            oo = ""
            ' The inputs come from the same three boxes the SV1 branch uses.
            xyz = TextBox17.Text
            If Not IsNumeric(xyz) Then lZ = -1000 Else lZ = xyz
            xyz = TextBox19.Text
            If Not IsNumeric(xyz) Then ZetaZ = -1000 Else ZetaZ = xyz
            xyz = TextBox29.Text
            If Not IsNumeric(xyz) Then dZ = -1000 Else dZ = CStr(xyz / 1000)

            DpZ0q = -1000
            DpZq = -1000
            wW = -1000
            wD = -1000
            wND = -1000
            ' These clears repeat the ones above; they have no further effect.
            TextBox322.Text = ""
            oo = ""
            If lZ <= 0 Then oo = "Rohrlänge lZ falsch! (lZ >= 0)" : GoTo weiter
            If ZetaZ < 0 Then oo = "Widerstandsbeiwert ZetaZ falsch! (ZetaZ >= 0)" : GoTo weiter
            If dZ < 0 Then oo = "Rohrinnendurchmesser dZ falsch! (dZ >= 0) " : GoTo weiter
            ' Same rule as for SV1: pA2 = 0.6 gives an allowed loss of 0.03 × 0.5 = 0.015 MPa.
            DpZq = 0.03 * (pA2 - 0.1) 'zulässiger Druckverlust in der Zuleitung
            DpZ0q = 0 'Anfangswert
            p = pA2
            l = lZ
            Zeta = ZetaZ
            dd = dZ
            i = 0
            ' Only water and gas rows are evaluated here, so wND keeps its -1000 and its output
            ' box stays empty.
            Do
                i = i + 1
                'hier wird nur Wasserabblasung und Gasabblasung betrachtet
                'Wasserabblasung 
                If mW2(i) > 0 Then 'Wasserabflussleitung
                    m = mW2(i) : rho = rhoW2(i) : t = tW(i) : etaW = ETAWF(t) : eta = etaW
                    DVN() 'Berechnung der gesättigten Wasser in N
                    If wW < w Then wW = w 'maximale Wassergeschw. vorhanden
                    'Test ob Wassergeschw. im Normalbereich liegt bei unterschiedl. Betriebstemp.
                    TESTZ()
                End If

                'Gasabblasung 
                If mD2(i) > 0 Then
                    m = mD2(i) : rho = rhoD2(i) : t = tD(i)
                    If D(i) = 1 Then 'nur Luft
                        etaG = ETAGF(t) : eta = etaG
                    Else
                        etaH = ETAHF(t, p) : eta = etaH
                    End If

                    DVN()
                    If wD < w Then wD = w 'gleiches wie weiter oben: wenn wD=vorh.Geschw. größer als die momentane wD, dann wD=w
                    'Test ob Dampfgeschw. im Normalbereich liegt bei unterschiedl. Betriebstemp.
                    TESTZ()
                End If
            Loop While i < 19

            TextBox22.Text = ""
            If DpZ0q > 0 Then TextBox14.Text = "Druckverlust in der Zuleitung in MPa: DP_vorh. = "
            If DpZq > 0 Then TextBox15.Text = "Druckverlust in der Zuleitung in MPa: DP_zul. = "
            If wW > 0 Then TextBox16.Text = "Wassergeschwindigkeit in m/s: wW = " 'max.Geschw.
            If wD > 0 Then TextBox12.Text = "Gas-/Dampfgeschwindigkeit in m/s: wD = "
            If wND > 0 Then TextBox18.Text = "Geschwindigkeit des Zweiphasengemisches in m/s: wND = "
            If wW > 0 Or wD > 0 Or wND > 0 Then TextBox25.Text = "(übliche Grenzwerte: Wasser 3 m/s, Gas/Dampf 60 m/s, Zweiphasengemisch 40 m/s)"
            If DpZ0q = -1000 Then
                TextBox38.Text = ""
            Else
                xyz = fo26(DpZ0q) : TextBox38.Text = xyz
            End If
            If DpZq = -1000 Then
                TextBox39.Text = ""
            Else
                xyz = fo26(DpZq) : TextBox39.Text = xyz
            End If
            If wW = -1000 Then
                TextBox40.Text = ""
            Else
                xyz = fo22(wW) : TextBox40.Text = xyz
            End If
            If wD = -1000 Then
                TextBox23.Text = ""
            Else
                xyz = fo22(wD) : TextBox23.Text = xyz
            End If
            If wND = -1000 Then
                TextBox21.Text = ""
            Else
                xyz = fo22(wND) : TextBox21.Text = xyz
            End If
            TextBox22.Text = "Wird das Ergebnis nicht akzeptiert, bitte Berechnung erneut starten und Eingabedaten ändern!"
            ' The SV2 result is saved only after a complete run, in the same way as for SV1.
            SPEICHERN_Zuleitung2()
            GoTo weiter
        End If
        '############Nachrechnung des Abblasesystems nach Sicherheitsventil SV1
        If N = 3 Then
            ' This case needs SV1 to exist, like case 1.
            If pA1 <= 0 Then oo = "Sicherhheitsventi SV 1 existiert nicht!" : Beep() : GoTo weiter
            TextBox22.Text = ""
            TextBox24.Text = "Nachrechnung des Abblasesystems nach Sicherheitsventil SV1:"
            TextBox13.Text = "Rohrrauigkeit im Abblasesystem (Vorschlag: epsA = 0,1) in mm: epsA = "
            xyz = TextBox37.Text
            ' The roughness is typed in mm and converted to metres, so 0.1 becomes 0.0001. Unlike
            ' the other inputs, it must be strictly positive.
            If Not IsNumeric(xyz) Then epsA = -1000 Else epsA = CStr(xyz / 1000)
            If epsA <= 0 Then
                oo = "Rohrrauigkeit epsA falsch! (epsA > 0)" : GoTo weiter
            End If

            ' WF marks water, DA marks steam and Ab marks gas flow. Each flag is 0 or 1, and their
            ' sum decides SYS below.
            i = 0 : WF = 0 : DA = 0 : Ab = 0
            For i = 1 To 19
                ' On one line, the inner If belongs to the Then part. So DA is set only when the
                ' row has water flow and tW is above 115; for example, water at 130 sets both WF
                ' and DA.
                If mW1(i) > 0 Then WF = 1 : If tW(i) > 115 Then DA = 1
                If mWD1(i) > 0 Then DA = 1
                If mD1(i) > 0 Then Ab = 1
            Next
            ' TextBox17 held lZ in cases 1 and 2. Here it is relabelled and read as pFG.
            TextBox1.Text = "Fremdgegendruck des Abblasesystems (pFG = 0,1 bei Atmosphärendruck, pFG > 0,1 bei SYS = 2 oder SYS = 4) in MPa: pFG = "
            xyz = TextBox17.Text
            If Not IsNumeric(xyz) Then pFG = -1000 Else pFG = xyz
            ' The allowed range starts at 0.1, so pFG = 0.1 is valid and means blowing off to
            ' atmosphere.
            If pFG < 0.1 Then oo = "Fremdgegendruch pFG falsch! (pFG >= 0.1) " : GoTo weiter
            ' The tests run from most to least combined. Water is the only case that gives SYS 1;
            ' any mix that contains water gives SYS 5. For example, water at 100 alone gives SYS
            ' 1, while water at 130 sets WF and DA and gives SYS 5.
            If WF + DA + Ab = 3 Then
                Ausschrift = "Es sind Wasser, Wasserdampf und Druckmedium abzuführen! erforderlich: SYS = " : SYS = 5
            ElseIf WF + DA = 2 Then
                Ausschrift = "Es sind Wasser und Wasserdampf abzuführen! erforderlich: SYS = " : SYS = 5
            ElseIf WF + Ab = 2 Then
                Ausschrift = "Es sind Wasser und Druckmedium abzuführen! erforderlich: SYS = " : SYS = 5
            ElseIf DA + Ab = 2 Then
                Ausschrift = "Es sind Wasserdampf und Druckmedium abzuführen! erforderlich: SYS = " : SYS = 3
            ElseIf DA = 1 Then
                Ausschrift = "Es ist Wasserdampf abzuführen! erforderlich: SYS = " : SYS = 3
            ElseIf Ab = 1 Then
                Ausschrift = "Es ist Druckmedium abzuführen! erforderlich: SYS = " : SYS = 3
            ElseIf WF = 1 Then
                Ausschrift = "Es ist Wasser abzuführen! erforderlich: SYS = " : SYS = 1
            Else
                Ausschrift = "Es existiert keine Belastung des Sicherheitsventils! SYS = " : SYS = 0
            End If
            TextBox2.Text = Ausschrift

            ' Above 0.1001, rather than 0.1, the system counts as closed, so a typed 0.1 stays
            ' atmospheric. Then SYS 1 becomes 2 and SYS 3 becomes 4, while SYS 5 stays unchanged.
            If SYS = 1 And pFG > 0.1001 Then SYS = 2
            If SYS = 3 And pFG > 0.1001 Then SYS = 4

            ' The result is written into TextBox19, which held ZetaZ in cases 1 and 2.
            TextBox19.Text = SYS.ToString
            ' SYS 0 ends without computing or saving. oo was cleared at the start, so no message
            ' appears.
            If SYS = 0 Then GoTo weiter 'kein Sicherheitsventil ansprechend, kein Anspruch der Nachrechnung
            If pFG > 0.1001 Then
                TextBox3.Text = "Es wird in ein geschlossenes System abgeblasen!"
            Else
                TextBox3.Text = "Es wird in die Atmosphäre abgeblasen!"
            End If
            ' TextBox29 held dZ in cases 1 and 2. It is cleared because this case does not use it.
            TextBox29.Text = ""
            ' Every SYS except 1 needs the main blow-off line data. SYS 1 checks only the water
            ' drop pipe below.
            If SYS > 1 Then
                TextBox4.Text = "Rohrlänge in m: lAb = "
                TextBox5.Text = "Widerstandsbeiwert: ZetaAb = "
                TextBox6.Text = "Rohrinnendurchmesser in mm: dAb = "
                xyz = TextBox30.Text

                If Not IsNumeric(xyz) Then lAb = -1000 Else lAb = xyz
                xyz = TextBox20.Text
                If Not IsNumeric(xyz) Then ZetaAb = -1000 Else ZetaAb = xyz
                xyz = TextBox31.Text
                If Not IsNumeric(xyz) Then dAb = -1000 Else dAb = CStr(xyz / 1000)
                If lAb <= 0 Then oo = "Rohrlänge lAb falsch! (lAb >= 0)" : GoTo weiter
                If ZetaAb < 0 Then oo = "Widerstandsbeiwert ZetaAb falsch! (ZetaAb >= 0)" : GoTo weiter
                If dAb < 0 Then oo = "Rohrinnendurchmesser dAb falsch! (dAb >= 0) " : GoTo weiter
            End If
            ' Only SYS 1 and 5 involve water flow, so only they need the drop pipe diameter dWF.
            If SYS = 1 Or SYS = 5 Then 'Wasserabblasung
                TextBox7.Text = "Rohrinnendurchmesser des Wasserfallrohres in mm: dWF = "
                xyz = TextBox32.Text
                If Not IsNumeric(xyz) Then dWF = -1000 Else dWF = CStr(xyz / 1000)
                If dWF < 0 Then oo = "Rohrinnendurchmesser dWF falsch! (dWF >= 0) " : GoTo weiter
            End If
            ' Only SYS 5 carries water and steam together and needs the separate steam pipe data.
            If SYS = 5 Then 'Wasser und Dampfabblasung
                TextBox8.Text = "Rohrlänge in m: lDA = "
                TextBox9.Text = "Widerstandsbeiwert: ZetaDA = "
                TextBox10.Text = "Rohrinnendurchmesser in mm: dDA = "
                xyz = TextBox33.Text
                If Not IsNumeric(xyz) Then lDA = -1000 Else lDA = xyz
                xyz = TextBox34.Text
                If Not IsNumeric(xyz) Then ZetaDA = -1000 Else ZetaDA = xyz
                xyz = TextBox35.Text
                If Not IsNumeric(xyz) Then dDA = -1000 Else dDA = CStr(xyz / 1000)
                If lDA <= 0 Then oo = "Rohrlänge lDA falsch! (lDA >= 0)" : GoTo weiter
                If ZetaDA < 0 Then oo = "Widerstandsbeiwert ZetaDA falsch! (ZetaDA >= 0)" : GoTo weiter
                If dDA < 0 Then oo = "Rohrinnendurchmesser dDA falsch! (dDA >= 0) " : GoTo weiter
            End If
            ' The results start at 0 here, not -1000, because the output below shows only values
            ' above zero.
            pGf = 0
            pGg = 0
            pGfg = 0
            hWV0 = 0
            wW = 0
            wD = 0
            wA = 0
            wAW = 0
            ' These fixed values are set again on every run, before the loop.
            rhos = 958
            rhoss = 0.59
            etas = 283 * 10 ^ -6
            etass = 12.3 * 10 ^ -6
            i = 0
            ' The loop visits rows 1 to 19, and each row can feed several of the routines below.
            Do
                i = i + 1
                'Addition der Abblemassenströme in kg/s in Abhängigkeit der Wassertemperatur
                'Wasserabblasung mit tW<=115 
                If mW1(i) > 0 And mWD1(i) = 0 And tW(i) <= 115 Then
                    m = mW1(i) : rho = rhoW1(i) : t = tW(i)
                    DVAW()
                End If

                'Dampfabblasung
                If mWD1(i) > 0 And mW1(i) = 0 Then
                    ' For steam, p is set to pA1 before hHF is called, because the property
                    ' functions read the pressure given here.
                    m = mWD1(i) : p = pA1 : t = tWD(i) 'p=pA1 aus Abblasungen über dem Sicherheitsventil SV1
                    hH = hHF(t, p) : rhoH01 = RHOH01F(hH) : etaH01 = ETAH01F(hH)
                    rho = rhoH01 : eta = etaH01
                    DVAG() 'wDA=ges. Von Wasserdampf berechnen
                End If

                'Nassdampf 
                If mW1(i) > 0 And mWD1(i) > 0 Then
                    mW = mW1(i) : mD = mWD1(i) : p = pA1 : t = tW(i)
                    ' xWD is the steam mass fraction. For example, mW = 3 and mD = 1 give xWD =
                    ' 0.25 and m = 4.
                    xWD = mD / (mD + mW)
                    m = mW + mD
                    hS = hSF(t) : hW = hWF(t, p)
                    ' The mixture enthalpy is interpolated from hW towards hS by xWD. With xWD =
                    ' 0.25 it lies a quarter of the way from hW to hS.
                    hh1 = hW + xWD * (hS - hW)
                    DVAND()
                End If

                'Wasserabblasung mit tW>115 
                If mW1(i) > 0 And mWD1(i) = 0 And tW(i) > 115 Then
                    m = mW1(i) : mW = m : p = pA1 : t = tW(i)
                    hW = hWF(t, p)
                    hh1 = hW
                    DVAND()
                End If

                'Gasabblasung = Luftabblasung p=1bar
                If mD1(i) > 0 And D(i) = 1 Then
                    ' For air rows, p is fixed at 0.1 instead of the valve pressure before rhoGF
                    ' is called.
                    m = mD1(i) : p = 0.1 : t = tD(i)
                    rhoG = rhoGF(t, p) : etaG = ETAGF(t)
                    rho = rhoG : eta = etaG
                    DVAG()
                End If


                'Gasabblasung = DampfAusströmmassenstromberechnungen
                If mD1(i) > 0 And D(i) > 1 Then
                    m = mD1(i) : p = pA1 : t = tD(i)
                    hH = hHF(t, p) : rhoH01 = RHOH01F(hH) : etaH01 = ETAH01F(hH)
                    rho = rhoH01 : eta = etaH01
                    DVAG()
                End If
            Loop While i < 19

            TextBox22.Text = ""
            ' Each caption and value appears only for a result above zero; the boxes of results
            ' that stayed zero are not rewritten.
            If pGf > 0 Then TextBox14.Text = "Gegendruck am Sicherheitsventilaustritt - Wasserabströmung in MPa: pGf = "
            If pGg > 0 Then TextBox11.Text = "Gegendruck am Sicherheitsventilaustritt - Gasabströmung in MPa: pGg = "
            If pGfg > 0 Then TextBox41.Text = "Gegendruck am Sicherheitsventilaustritt - Nassdampfabströmung in MPa: pGfg = "
            If hWV0 > 0 Then TextBox15.Text = "Höhe der Wasservorlage in m: hWV = "
            If wW > 0 Then TextBox16.Text = "Geschwindigkeit im Wasserfallrohr in m/s (Grenzwert: 1): wW = "
            If wAW > 0 Then TextBox12.Text = "Wassergeschwindigkeit in der Abblaseleitung in m/s (Grenzwert: 3): wAW = "
            If wD > 0 Then TextBox18.Text = "Geschwindigkeit im Dampf-Abblaserohr in m/s (Grenzwert: 100): wD = "
            If wA > 0 Then TextBox25.Text = "Gas-/Dampfgeschwindigkeit in der Abblaseleitung in m/s (Grenzwert: 250): wA ="
            ' Pressures are formatted by fo24, while the height and the velocities go through
            ' fo22.
            If pGf > 0 Then xyz = fo24(pGf) : TextBox38.Text = xyz
            If pGg > 0 Then xyz = fo24(pGg) : TextBox36.Text = xyz
            If pGfg > 0 Then xyz = fo24(pGfg) : TextBox42.Text = xyz
            If hWV0 > 0 Then xyz = fo22(hWV0) : TextBox39.Text = xyz
            If wW > 0 Then xyz = fo22(wW) : TextBox40.Text = xyz
            If wAW > 0 Then xyz = fo22(wAW) : TextBox23.Text = xyz
            If wD > 0 Then xyz = fo22(wD) : TextBox21.Text = xyz
            If wA > 0 Then xyz = fo22(wA) : TextBox26.Text = xyz
            TextBox22.Text = "Wird das Ergebnis nicht akzeptiert, bitte Berechnung erneut starten und Eingabedaten ändern!"
            ' The SV1 blow-off data are saved only after a complete run.
            SPEICHERN_Abblasesystem1()
            GoTo weiter
        End If
        '############Nachrechnung des Abblasesystems nach Sicherheitsventil SV2

        If N = 4 Then
            ' Same flow as case 3, but using pA2 and the second data set.
            If pA2 <= 0 Then oo = "Sicherhheitsventi SV 2 existiert nicht!" : Beep() : GoTo weiter
            TextBox22.Text = ""
            TextBox24.Text = "Nachrechnung des Abblasesystems nach Sicherheitsventil SV2:"
            TextBox13.Text = "Rohrrauigkeit im Abblasesystem (Vorschlag: epsA = 0,1) in mm: epsA = "
            xyz = TextBox37.Text
            If Not IsNumeric(xyz) Then epsA = -1000 Else epsA = CStr(xyz / 1000)
            If epsA <= 0 Then oo = "Rohrrauigkeit epsA falsch! (epsA > 0)" : GoTo weiter

            ' Only mW2 and mD2 are scanned here. Steam enters the flags only through water above
            ' 115, through the nested If below.
            i = 0 : WF = 0 : DA = 0 : Ab = 0
            For i = 1 To 19
                If mW2(i) > 0 Then WF = 1 : If tW(i) > 115 Then DA = 1
                If mD2(i) > 0 Then Ab = 1
            Next
            TextBox1.Text = "Fremdgegendruck des Abblasesystems (pFG = 0,1 bei Atmosphärendruck, pFG > 0,1 bei SYS = 2 oder SYS = 4) in MPa: pFG = "
            xyz = TextBox17.Text
            If Not IsNumeric(xyz) Then pFG = -1000 Else pFG = xyz
            ' Same lower limit as in case 3: pFG must be at least 0.1.
            If pFG < 0.1 Then oo = "Fremdgegendruch pFG falsch! (pFG >= 0.1) " : GoTo weiter
            ' Same priority chain as in case 3; for example, water at 130 plus a gas row sets all
            ' three flags and gives SYS 5.
            If WF + DA + Ab = 3 Then
                Ausschrift = "Es sind Wasser, Wasserdampf und Druckmedium abzuführen! erforderlich: SYS = " : SYS = 5
            ElseIf WF + DA = 2 Then
                Ausschrift = "Es sind Wasser und Wasserdampf abzuführen! erforderlich: SYS = " : SYS = 5
            ElseIf WF + Ab = 2 Then
                Ausschrift = "Es sind Wasser und Druckmedium abzuführen! erforderlich: SYS = " : SYS = 5
            ElseIf DA + Ab = 2 Then
                Ausschrift = "Es sind Wasserdampf und Druckmedium abzuführen! erforderlich: SYS = " : SYS = 3
            ElseIf DA = 1 Then
                Ausschrift = "Es ist Wasserdampf abzuführen! erforderlich: SYS = " : SYS = 3
            ElseIf Ab = 1 Then
                Ausschrift = "Es ist Druckmedium abzuführen! erforderlich: SYS = " : SYS = 3
            ElseIf WF = 1 Then
                Ausschrift = "Es ist Wasser abzuführen! erforderlich: SYS = " : SYS = 1
            Else
                Ausschrift = "Es existiert keine Belastung des Sicherheitsventils! SYS = " : SYS = 0
            End If
            TextBox2.Text = Ausschrift

            ' The same 0.1001 threshold as in case 3 separates atmospheric from closed blow-off.
            If SYS = 1 And pFG > 0.1001 Then SYS = 2
            If SYS = 3 And pFG > 0.1001 Then SYS = 4

            TextBox19.Text = SYS.ToString
            ' SYS 0 leaves without saving and without a message.
            If SYS = 0 Then GoTo weiter 'kein Sicherheitsventil ansprechend, kein Anspruch der Nachrechnung
            If pFG > 0.1001 Then
                TextBox3.Text = "Es wird in ein geschlossenes System abgeblasen!"
            Else
                TextBox3.Text = "Es wird in die Atmosphäre abgeblasen!"
            End If
            TextBox29.Text = ""
            ' The same input rules as in case 3 apply to lAb, ZetaAb, dAb, dWF and the steam pipe
            ' data.
            If SYS > 1 Then
                TextBox4.Text = "Rohrlänge in m: lAb = "
                TextBox5.Text = "Widerstandsbeiwert: ZetaAb = "
                TextBox6.Text = "Rohrinnendurchmesser in mm: dAb = "
                xyz = TextBox30.Text

                If Not IsNumeric(xyz) Then lAb = -1000 Else lAb = xyz
                xyz = TextBox20.Text
                If Not IsNumeric(xyz) Then ZetaAb = -1000 Else ZetaAb = xyz
                xyz = TextBox31.Text
                If Not IsNumeric(xyz) Then dAb = -1000 Else dAb = CStr(xyz / 1000)
                If lAb <= 0 Then oo = "Rohrlänge lAb falsch! (lAb >= 0)" : GoTo weiter
                If ZetaAb < 0 Then oo = "Widerstandsbeiwert ZetaAb falsch! (ZetaAb >= 0)" : GoTo weiter
                If dAb < 0 Then oo = "Rohrinnendurchmesser dAb falsch! (dAb >= 0) " : GoTo weiter
            End If
            If SYS = 1 Or SYS = 5 Then
                TextBox7.Text = "Rohrinnendurchmesser des Wasserfallrohres in mm: dWF = "
                xyz = TextBox32.Text
                If Not IsNumeric(xyz) Then dWF = -1000 Else dWF = CStr(xyz / 1000)
                If dWF < 0 Then oo = "Rohrinnendurchmesser dWF falsch! (dWF >= 0) " : GoTo weiter
            End If
            If SYS = 5 Then
                TextBox8.Text = "Rohrlänge in m: lDA = "
                TextBox9.Text = "Widerstandsbeiwert: ZetaDA = "
                TextBox10.Text = "Rohrinnendurchmesser in mm: dDA = "
                xyz = TextBox33.Text
                If Not IsNumeric(xyz) Then lDA = -1000 Else lDA = xyz
                xyz = TextBox34.Text
                If Not IsNumeric(xyz) Then ZetaDA = -1000 Else ZetaDA = xyz
                xyz = TextBox35.Text
                If Not IsNumeric(xyz) Then dDA = -1000 Else dDA = CStr(xyz / 1000)
                If lDA <= 0 Then oo = "Rohrlänge lDA falsch! (lDA >= 0)" : GoTo weiter
                If ZetaDA < 0 Then oo = "Widerstandsbeiwert ZetaDA falsch! (ZetaDA >= 0)" : GoTo weiter
                If dDA < 0 Then oo = "Rohrinnendurchmesser dDA falsch! (dDA >= 0) " : GoTo weiter
            End If
            ' The results start at 0 and are shown only if they become positive.
            pGf = 0
            pGg = 0
            pGfg = 0
            hWV0 = 0
            wW = 0
            wD = 0
            wA = 0
            wAW = 0
            rhos = 958
            rhoss = 0.59
            etas = 283 * 10 ^ -6
            etass = 12.3 * 10 ^ -6
            i = 0
            ' Rows 1 to 19 are visited. The water branches here do not check for steam in the same
            ' row.
            Do
                i = i + 1
                'Wasserabblasung mit tW<=115 
                If mW2(i) > 0 And tW(i) <= 115 Then
                    m = mW2(i) : rho = rhoW2(i) : t = tW(i)
                    DVAW()
                End If

                'Wasserabblasung mit tW>115 
                If mW2(i) > 0 And tW(i) > 115 Then
                    ' p must be set to pA2 before hWF, since the enthalpy depends on it.
                    m = mW2(i) : p = pA2 : t = tW(i)
                    hW = hWF(t, p)
                    hh1 = hW
                    DVAND()
                End If

                'Gasabblasung = Luftabblasung p=1bar
                If mD2(i) > 0 And D(i) = 1 Then
                    ' Air is evaluated at a fixed 0.1, as in case 3.
                    m = mD2(i) : p = 0.1 : t = tD(i)
                    rhoG = rhoGF(t, p) : etaG = ETAGF(t)
                    rho = rhoG : eta = etaG
                    DVAG()
                End If


                'Gasabblasung = DampfAusströmmassenstromberechnungen
                If mD2(i) > 0 And D(i) > 1 Then
                    ' Non-air gas uses steam properties taken at the valve pressure pA2.
                    m = mD2(i) : p = pA2 : t = tD(i)
                    hH = hHF(t, p) : rhoH01 = RHOH01F(hH) : etaH01 = ETAH01F(hH)
                    rho = rhoH01 : eta = etaH01
                    DVAG()
                End If
            Loop While i < 19

            ' The output mapping matches case 3 box for box, so the boxes keep the same meaning
            ' for either valve.
            TextBox22.Text = ""
            If pGf > 0 Then TextBox14.Text = "Gegendruck am Sicherheitsventilaustritt - Wasserabströmung in MPa: pGf = "
            If pGg > 0 Then TextBox11.Text = "Gegendruck am Sicherheitsventilaustritt - Gasabströmung in MPa: pGg = "
            If pGfg > 0 Then TextBox41.Text = "Gegendruck am Sicherheitsventilaustritt - Nassdampfabströmung in MPa: pGfg = "
            If hWV0 > 0 Then TextBox15.Text = "Höhe der Wasservorlage in m: hWV = "
            If wW > 0 Then TextBox16.Text = "Geschwindigkeit im Wasserfallrohr in m/s (Grenzwert: 1): wW = "
            If wAW > 0 Then TextBox12.Text = "Wassergeschwindigkeit in der Abblaseleitung in m/s (Grenzwert: 3): wAW = "
            If wD > 0 Then TextBox18.Text = "Geschwindigkeit im Dampf-Abblaserohr in m/s (Grenzwert: 100): wD = "
            If wA > 0 Then TextBox25.Text = "Gas-/Dampfgeschwindigkeit in der Abblaseleitung in m/s (Grenzwert: 250): wA ="
            If pGf > 0 Then xyz = fo24(pGf) : TextBox38.Text = xyz
            If pGg > 0 Then xyz = fo24(pGg) : TextBox36.Text = xyz
            If pGfg > 0 Then xyz = fo24(pGfg) : TextBox42.Text = xyz
            If hWV0 > 0 Then xyz = fo22(hWV0) : TextBox39.Text = xyz
            If wW > 0 Then xyz = fo22(wW) : TextBox40.Text = xyz
            If wAW > 0 Then xyz = fo22(wAW) : TextBox23.Text = xyz
            If wD > 0 Then xyz = fo22(wD) : TextBox21.Text = xyz
            If wA > 0 Then xyz = fo22(wA) : TextBox26.Text = xyz
            TextBox22.Text = "Wird das Ergebnis nicht akzeptiert, bitte Berechnung erneut starten und Eingabedaten ändern!"
            ' Saving takes place only when every check above has passed.
            SPEICHERN_Abblasesystem2()
            GoTo weiter
        End If
' Every branch and every error path of the handler ends here.
weiter:
        ' A non-empty oo means a check failed or the file was missing. The message is shown in
        ' TextBox322 together with a beep.
        If oo <> "" Then TextBox322.Text = oo : Beep()

    End Sub
#End Region

End Class
End Namespace
