Option Strict Off
Option Explicit On

Imports System.text
Imports System.io

Namespace Programm
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handler for the calculation button. The first checked radio button selects the load case,
    ''' and each case jumps to its own label block. There the block reads the shared input boxes,
    ''' checks them, computes relief mass flows and densities, shows and stores them, and leaves
    ''' through label 46. There an error text in ooo replaces whatever TextBox130 shows, so the
    ''' final message comes from ooo on failure and from TextBox130 otherwise.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        ' This exit writes its message straight into TextBox130, because ooo is not set on this
        ' path and label 46 only shows ooo when it is non-empty.
        If StartOK = 0 Then TextBox130.Text = "Bitte erst STARTEN!" : Beep() : GoTo 46

        'Ausgangszustand zu Unterprogrammbeginn:
        t = 0.0#    'Temperatur in °C
        ' These are reset on every click so that a temperature assigned only in one branch is
        ' stored as 0 when that branch is not taken, rather than keeping a value from an earlier
        ' run. tVSS and tRSS, for example, are set only in the flashing branches.
        tVS = 0.0#    'gespeicherte VS-Temperaturen in °C (reserviert für V < 3)
        tVSS = 0.0#    'gespeicherte VS-Temperaturen durch Schreiber in °C (reserviert für V < 3)
        tMS = 0.0#    'gespeicherte Medientemperatur bei Druckminderung in °C
        tRS = 0.0#    'gespeicherte VS-Temperaturen bei Rohrbrüchen in °C (reserviert für V < 3)
        tRSS = 0.0#    'gespeicherte VS-Temperaturen durch Schreiber bei Rohrbrüchen in °C (reserviert für V < 3)
        tHS = 0.0#    'gespeicherte Temperaturen bei Heizfällen in °C
        tHSS = 0.0#    'gespeicherte Temperaturen durch Schreiber bei Heizfällen in °C

        ' Cleared so that the test after the radio buttons can tell that none was checked.
        Lastfall = ""    'Lastfallbezeichnung

        'Lastfallbezeichnung:
        If RadioButton1.Checked = True Then
            ' The buttons are tested in order and the first checked one wins. Every case ends in a
            ' GoTo, so none of the label blocks below is ever entered by falling through from the
            ' block above.
            Lastfall = "P"
            GoTo 1
        End If

        If RadioButton2.Checked = True Then
            Lastfall = "V"
            GoTo 2000
        End If

        If RadioButton3.Checked = True Then
            Lastfall = "M"
            GoTo 3000
        End If

        If RadioButton4.Checked = True Then
            Lastfall = "R"
            GoTo 4000
        End If

        If RadioButton5.Checked = True Then
            Lastfall = "RD"
            GoTo 5000
        End If

        If RadioButton6.Checked = True Then
            Lastfall = "H1"
            GoTo 6000
        End If

        If RadioButton7.Checked = True Then
            Lastfall = "H2"
            GoTo 7000
        End If

        If RadioButton8.Checked = True Then
            Lastfall = "H3"
            GoTo 8000
        End If

        If RadioButton9.Checked = True Then
            Lastfall = "H4"
            GoTo 9000
        End If

        If RadioButton10.Checked = True Then
            Lastfall = "H5"
            GoTo 10000
        End If

        If RadioButton11.Checked = True Then
            Lastfall = "H6"
            GoTo 11000
        End If

        If RadioButton12.Checked = True Then
            Lastfall = "H7"
            GoTo 12000
        End If

        If RadioButton13.Checked = True Then
            Lastfall = "H8"
            GoTo 13000
        End If

        If RadioButton14.Checked = True Then
            Lastfall = "H9"
            GoTo 14000
        End If

        If RadioButton15.Checked = True Then
            Lastfall = "H10"
            GoTo 15000
        End If

        If RadioButton16.Checked = True Then
            Lastfall = "H11"
            GoTo 16000
        End If

        If RadioButton17.Checked = True Then
            Lastfall = "H12"
            GoTo 17000
        End If

        ' Reached only when no radio button is checked, because every checked case has already
        ' jumped away.
        If Lastfall = "" Then TextBox130.Text = "Lastfall fehlt!" : Beep() : GoTo 46

1:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Zuströmung von Wasser durch ungeregelte Pumpenförderung"
        ' Image.FromFile raises an exception when the file is missing. Programmdatei and
        ' Objektbezeichnung are joined to the file names with no separator added, so they must
        ' already form the full prefix. The picture is loaded before the container file check, so
        ' it also appears when that check aborts.
        LastfallBildLaden(Programmdatei & "Pumpenzufluss.jpg")
        PictureBox1.Visible = True

        ' Without the container file the case stops here, before LADEN_Behaelter is called.
        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        ' The same text boxes hold different quantities in each load case; TextBox17 is pRP here
        ' and pV, pM, pR, QH or tH elsewhere. An empty box, or text that is no number in the
        ' current culture, becomes the -1000 marker, so the checks below report it. A number goes
        ' through CSng, which uses the current culture's decimal separator.
        If Not IsNumeric(xyz) Then pRP = -1000 : GoTo 5
        pRP = CSng(xyz)    'Eintrittsdruck in Pumpe in MPa
5:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then HRP = -1000 : GoTo 6
        HRP = CSng(xyz)    'Höhe Pumpenwasserniveau in mNN
6:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then tP = -1000 : GoTo 10
        tP = CSng(xyz)    'Zuströmtemperatur in Pumpenbehältervariante in °C
10:
        xyz = TextBox30.Text
        If Not IsNumeric(xyz) Then HP = -1000 : GoTo 11
        HP = CSng(xyz)    'Höhe Pumpeneintrittsstutzen in mNN
11:
        xyz = TextBox31.Text
        If Not IsNumeric(xyz) Then apK = -1000 : GoTo 37
        apK = CSng(xyz)    'Koeffizient in Pumpendruckförderkurve
37:
        xyz = TextBox32.Text
        If Not IsNumeric(xyz) Then bpK = -1000 : GoTo 38
        bpK = CSng(xyz)    'Koeffizient in Pumpendruckförderkurve
38:
        xyz = TextBox33.Text
        If Not IsNumeric(xyz) Then cpK = -1000 : GoTo 39
        cpK = CSng(xyz)    'Koeffizient in Pumpendruckförderkurve
39:
        xyz = TextBox34.Text
        If Not IsNumeric(xyz) Then dpK = -1000 : GoTo 40
        dpK = CSng(xyz)    'Koeffizient in Pumpendruckförderkurve
40:
        xyz = TextBox35.Text
        If Not IsNumeric(xyz) Then VMAX = -1000 : GoTo 48
        VMAX = CSng(xyz)    'Max. Pumpenförderstrom bei Pumpendruckförderhöhe Null
48:
        'späterer Test beim Einsatz für das Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000
        'wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0
        'vorliegen, dann "Strang schon bearbeiteten" dazwischen schalten
        'und im Falle rhoD1P oder mW1P > 0 diese Werte aufaddieren
        '(bei V < 3 maximal 3 Stränge!)
        mD1P = -1000#    'Massestrom am SV1 bei Abblasung in kg/s    
        ' -1000 marks a result as not computed in this run. The display blocks show a value only
        ' when it is above -1000, and a value still at -1000 is passed on unchanged into the
        ' i-variables.
        mW1P = -1000#    'Massestrom am SV1 bei Abblasung in kg/s
        mW2P = -1000#    'Massestrom am SV2 bei Abblasung in kg/s
        rhoD1P = -1000#    'Dichte am SV1 bei Abblasung in kg/m^3
        rhoW1P = -1000#    'Dichte am SV1 bei Abblasung in kg/m^3
        rhoW2P = -1000#    'Dichte am SV2 bei Abblasung in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""

        ' Heights are tested against exactly -1000 because any real height, including a negative
        ' one, is accepted. The other inputs are rejected when below their bound, which also
        ' catches the -1000 marker.
        If pRP < 0.1 Then ooo = "Druck pRP falsch! (pRP >= 0,1)" : GoTo 46
        If HRP = -1000 Then ooo = "Höhe HRP falsch! " : GoTo 46
        If tP < 0 Then ooo = "Temperatur tP falsch! " : GoTo 46
        If HP = -1000 Then ooo = "Höhe HP falsch! " : GoTo 46
        If apK = -1000 Then ooo = "Koeffizient ap falsch! " : GoTo 46
        If bpK = -1000 Then ooo = "Koeffizient bp falsch! " : GoTo 46
        If cpK = -1000 Then ooo = "Koeffizient cp falsch! " : GoTo 46
        If dpK = -1000 Then ooo = "Koeffizient dp falsch! " : GoTo 46
        If VMAX <= 0 Then ooo = "Max. Pumpenförderstrom VMAX falsch! " : GoTo 46

        ' Steuerung = 0 is the first pass. For W < 1 the code returns to label 12 with Steuerung =
        ' 1, and label 23 then uses the flag to send the same pump flow to the SV1 blow-off
        ' instead of the strand results.
        Steuerung = 0    'Zu Beginn ungeregelter Pumpenzufluss

        'Pumpenaussendruck in MPa:
        rhoW = rhoWF(tP)    'Dichte von Wasser (kg/m^3)
        ' The head term is divided by 1000000 so that it adds to pRP on its MPa scale. pRP below
        ' 0.1 has already been rejected, so the Else branch runs only for pRP = 0.1 exactly and
        ' gives the same result.
        If pRP > 0.1 Then pP = pRP + g * rhoW * HRP / 1000000 Else pP = 0.1 + g * rhoW * HRP / 1000000    'Druck in MPa
        ' A negative HRP can pull pP below 0.1; it is held at 0.1.
        If pP < 0.1 Then pP = 0.1

        'Pumpendruckhöhe in mWS:
        If V <> 1 Then GoTo 121
        ' Hq carries the height used on the first pass, H1. The second pass sets Hq = HP, which
        ' cancels the "- HP" term below.
        Hq = H1    'Häufungsgeschwindigkeit
12:
        ' This reverses the conversion above: the pressure difference times 1000000, divided by g
        ' and rhoW, gives metres of water, to which the height difference is added.
        HFstern = (pA1 - pP) / g / rhoW * 1000000 + Hq - HP    'Druckhöhe in mWS
121:
        ' On the first pass for V > 1 this replaces the value above with one based on pA2 and H2.
        If V > 1 And Steuerung = 0 Then HFstern = (pA2 - pP) / g / rhoW * 1000000 + H2 - HP    'Druckhöhe in mWS
        ' A required head of zero or less means the case does not apply.
        If HFstern <= 0 Then ooo = "Lastfall unzutreffend!" : Beep() : GoTo 46

        'Pumpenförderstrom Vp (m^3/h):
        Vp = 0    'm^3/h
        ' V0 and V00 use 0 to mean "not found yet". V0 ends up holding a flow whose head is below
        ' HFstern and V00 one whose head is above. Once both exist, the search bisects between
        ' them.
        V0 = 0    'm^3/h
        V00 = 0    'm^3/h

13:
        ' The pump curve is a cubic in Vp. The search stops when HF is within 0.1 % of HFstern;
        ' for HFstern = 50 that tolerance is 0.05.
        HF = apK + bpK * Vp + cpK * Vp ^ 2 + dpK * Vp ^ 3    'Druckhöhe in mWS
        If Math.Abs(HF - HFstern) / HFstern < 1 / 1000 Then GoTo 23
        ' At Vp = 0 the curve gives the head with no flow. If that is already below HFstern, the
        ' pump cannot deliver and Vp stays 0. Otherwise the search jumps to VMAX.
        If Vp = 0 Then GoTo 18
        ' The search assumes HF falls as Vp rises. A head below the target means Vp is too large
        ' and is kept in V0; a head above the target means Vp is too small and is kept in V00.
        If HF < HFstern Then V0 = Vp : GoTo 19
        V00 = Vp : GoTo 20
18:
        If HF < HFstern Then GoTo 23 Else Vp = VMAX : GoTo 13
19:
        ' Only the too-large side is known so far, so the flow steps down by 10 % until the head
        ' rises above the target. Example: VMAX = 100 with HF(100) below HFstern tries 90, then
        ' 81, then 72.9, and so on.
        If V00 = 0 Then Vp = 0.9 * Vp : GoTo 13
        GoTo 22
20:
        ' Only the too-small side is known so far, so the flow steps up by 10 % until the head
        ' drops below the target.
        If V0 = 0 Then Vp = 1.1 * Vp : GoTo 13
        'Suche nach Nullstelle der Zustandsfunktion (Intervall-Halbierungs-Methode):
22:
        ' Once both sides are known, the interval is halved until the tolerance test at label 13
        ' is met.
        Vp = 0.5 * (V0 + V00)
        GoTo 13

23:
        ' On the second pass the Vp just found goes to the SV1 blow-off at label 14 instead of the
        ' strand results.
        If Steuerung = 1 Then GoTo 14
        'Befüllung:
        mW = Vp / 3600 * rhoW    'kg/s
        ' The mass flow above converts m^3/h to kg/s; Vp = 36 with rhoW = 1000 gives 10. For V > 1
        ' the result is stored for strand 2 at label 3, not for strand 1.
        If V > 1 Then GoTo 3
        'Stränge 1 und 3:
        mW1P = mW : rhoW1P = rhoW
4:

        'Weitere Pumpenvolumenströme in Summe?
        If W < 1 Then Hq = HP : Steuerung = 1 : GoTo 12 Else GoTo 17

3:
        'Strang 2 und 3:
        mW2P = mW : rhoW2P = rhoW
        ' V = 3 continues to label 4, where W < 1 starts the second pass. For V = 2, or when W >=
        ' 1, no SV1 blow-off is computed and mD1P stays -1000.
        If V = 3 Then GoTo 4
        GoTo 17
14:
        'Abblasemenge des SV1:
        p = pA1    'MPa
        ' The blow-off state at SV1 is pA1 and tDN, and the density comes from the DP branch: DP =
        ' 1 uses rhoGF, DP = 2 uses rhoSF, and DP = 3 uses rhoHF while tS < t. When DP = 3 meets
        ' tS >= t, the code itself sets tDN = tS and DP = 2, and these changed values are later
        ' stored as tDi and Di. The blow-off mass flow is the same volume flow Vp taken at this
        ' density.
        t = tDN    'Grad Celcius (Medientemperatur)
        'Dichtebestimmung rhoD1P am SV1:
        If DP = 1 Then rhoD1P = rhoGF(t, p) : GoTo 15
        'Falls Wasserdampf vorliegt:
        If DP = 2 Then rhoD1P = rhoSF(p) : GoTo 15
        'Falls Wasser-Dampf-Gemisch vorliegt, wird in den höheren Druckraum umgerechnet:
        If DP = 3 Then tS = TSF(p) : If tS < t Then rhoD1P = rhoHF(t, p) : GoTo 15 Else tDN = tS : DP = 2 : rhoD1P = rhoSF(p)
15:
        'Pumpenmassestrom:
        mD1P = Vp / 3600 * rhoD1P    'kg/s

17:
        'Bildschirmausgabe Berechnung:
        TextBox14.Text = "Druck am Pumpensaugstutzen in MPa: pP: = "
        xyz = fo26(pP)
        TextBox38.Text = xyz
        'Falls momentan eine Abblasung vorliegt:
        If mD1P > -1000 Then
            TextBox15.Text = "Abblasestrom des SV1: Massestrom in kg/s: mD1P: = "
            xyz = fo24(mD1P)
            TextBox39.Text = xyz
            TextBox16.Text = "Dichte in kg/m^3: rhoD1P: = "
            xyz = fo23(rhoD1P)
            TextBox40.Text = xyz
        End If
        If mW1P > -1000 Then
            TextBox12.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1P: = "
            xyz = fo34(mW1P)
            TextBox23.Text = xyz
            TextBox18.Text = "Dichte in kg/m^3: rhoW1P: = "
            xyz = fo41(rhoW1P)
            TextBox21.Text = xyz
        End If
        ' mW1P and mW2P share TextBox12, 23, 18 and 21. If both were set, the strand 2 values
        ' would overwrite the strand 1 values.
        If mW2P > -1000 Then
            TextBox12.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2P: = "
            xyz = fo34(mW2P)
            TextBox23.Text = xyz
            TextBox18.Text = "Dichte in kg/m^3: rhoW2P: = "
            xyz = fo41(rhoW2P)
            TextBox21.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_Pumpenzufluss()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "P"    'Lastfallbezeichnung
        'Speicherung der Daten:
        'Durch den Pumpenzufluss:
        mW1i = mW1P : rhoW1i = rhoW1P    'kg/s und kg/m^3
        ' Fields that do not exist in this load case are stored as 0. Fields of this case that
        ' were not computed on this run keep -1000.
        mWD1i = 0.0#
        rhoWD1i = 0.0#
        mD1i = mD1P : rhoD1i = rhoD1P    'kg/s und kg/m^3
        'Durch Schreiber:
        mW2i = mW2P : rhoW2i = rhoW2P    'kg/s und kg/m^3
        mD2i = 0.0#
        rhoD2i = 0.0#
        tWi = tP    'Wassertemperatur bei Rohrenweichung
        tWDi = 0.0#    'Wassertemperatur bei Rohrenweichung
        ' tDN and DP may have been changed at label 14 when DP = 3, and the changed values are
        ' what gets stored here.
        tDi = tDN    'bei V = 1
        Di = DP    'Beginn Strang 1, V = 1

        ' This text stays visible because ooo is empty on success, so label 46 does not overwrite
        ' it.
        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

2000:
        'Ventilzuströmung:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Zuströmung von Wasser durch ungeregeltes Stellventil"
        LastfallBildLaden(Programmdatei & "Ventilzufluss.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:

        xyz = TextBox17.Text
        ' These are the same boxes as in the pump case, read here as pV, HV, tV and kvstern.
        If Not IsNumeric(xyz) Then pV = -1000 : GoTo 2029
        pV = CSng(xyz)    'Druck in MPa
2029:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then HV = -1000 : GoTo 2030
        HV = CSng(xyz)    'Höhe in mNN
2030:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then tV = -1000 : GoTo 2033
        tV = CSng(xyz)    'Temperatur in °C
2033:
        xyz = TextBox30.Text
        If Not IsNumeric(xyz) Then kvstern = -1000 : GoTo 2034
        kvstern = CSng(xyz)    'Kennreihe kv*
2034:
        'späterer Test beim Einsatz für das Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000
        'wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0
        'vorliegen, dann "Strang schon bearbeiteten" dazwischen schalten
        'und im Falle rhoD1P oder mW1P > 0 diese Werte aufaddieren
        '(bei V < 3 maximal 3 Stränge!)
        mD1V = -1000#    'Massestrom kg/s
        ' These are the same -1000 markers as in the pump case; only the flows set below are shown
        ' and passed on.
        mWD1V = -1000#    'Massestrom kg/s
        mW1V = -1000#    'Massestrom kg/s
        mW2V = -1000#    'Massestrom kg/s
        rhoD1V = -1000#    'Dichte kg/m^3
        rhoWD1V = -1000#    'Dichte kg/m^3
        rhoW1V = -1000#    'Dichte kg/m^3
        rhoW2V = -1000#    'Dichte kg/m^3


        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""
        If pV < 0.1 Then ooo = "Druck pV falsch! (pV >= 0,1)" : GoTo 46
        If HV = -1000 Then ooo = "Höhe HV falsch! " : GoTo 46
        If tV < 0 Then ooo = "Temperatur tV falsch! " : GoTo 46
        ' kvstern = 0 passes this check and produces zero flow.
        If kvstern < 0 Then ooo = "Ventilkoeffizient kv* falsch! " : GoTo 46

        ' The second pass enters label 2004 with pND = pA1 and Steuerung = 1, and label 2008 then
        ' converts that flow into the SV1 blow-off.
        Steuerung = 0    'Zu Beginn ungeregeltes Ventil

        t = tV
        rhoW = rhoWF(t)
        'Falls Wasserdampf vorliegt:
        If V = 2 Then p = pA2 Else p = pA1
        ' tS is taken at the vessel pressure of the strand the water enters, pA2 for V = 2 and pA1
        ' otherwise. If tV is above tS the inflow partly flashes (label 2002); otherwise it stays
        ' liquid (label 2001).
        tS = TSF(p)
        If tV > tS Then GoTo 2002 Else GoTo 2001

2002:
        ' In the flashing branch the driving difference is pV - p against the vessel pressure,
        ' with no static head.
        If pV <= p Then ooo = "Lastfall unzutreffend!" : Beep() : GoTo 46
        ' The flashing branch is rejected for V = 2.
        If V = 2 Then ooo = "Wasserdampfbildung! Sicherheitsventil an höchster Stelle anordnen!" : Beep() : GoTo 46
        'zwecks hW vor Siedebeginn (kJ/kg):
        hW = hWF(t, p)
        ' hW must be taken at the inlet temperature before t is switched to tS for the saturation
        ' values.
        t = tS
        hWS = hWSF(t)
        ' xWDV below is the fraction that flashes, (hW - hWS) / DhV. Example: hW = 500, hWS = 420
        ' and DhV = 2250 give 0.036, so a valve flow of m = 2.8 splits into about 0.10 to mWD1V
        ' and 2.70 to mW1V.
        DhV = DhVF(t)
        'xWDV bestimmen (spezifische Enthalpiedifferenz zwischen der Zuströmenthalpie
        'und der Sattwasserenthalpie bezogen auf die Verdampfungsenthalpie):
        xWDV = (hW - hWS) / DhV
        'Massenstrom m durch das Ventil:
        m = 0.028 * kvstern * (rhoW * (pV - p)) ^ 0.5
        'Wassermassestrom am SV1:
        mWD1V = m * xWDV    'kg/s
        ' The steam part and the water part always add up to m.
        mW1V = m - mWD1V    'kg/s

        'Dichtebestimmung rhoWD1V und rhoW1V am SV1:
        rhoS = rhoSF(p)    'kg/m^3
        ' The water density is taken again at tS, which replaces the value computed at tV.
        rhoW = rhoWF(t)    'kg/m^3
        rhoW1V = rhoW    'kg/m^3
        rhoWD1V = rhoS    'kg/m^3
        'Aktualisierung der Temperatur des oberen Volumens:
        tVS = tS    'Grad Celcius
        ' tVSS is set only in this flashing branch; in the liquid branch it keeps the 0 from the
        ' start of the handler.
        tVSS = tS    'Grad Celcius

        'Dichtebestimmung rhoD1V am SV1:
        If W = 1 Then GoTo 2009    'Bei abgesperrtem Eintritt keine Becken- und/oder Druckmediumsmengen entnehmen!
2010:
        ' This part computes the SV1 blow-off at pA1 and tDN. It is reached after the flashing
        ' branch with Steuerung = 0, which uses the volume balance, and from label 2004 with
        ' Steuerung = 1, which goes to label 2008. The density follows DP as in the pump case,
        ' including the change of tDN and DP when DP = 3 meets tS >= t.
        p = pA1    'MPa
        ' With Steuerung = 0, the blow-off is the summed volume of the steam and water parts times
        ' rhoD1V. Example: 0.1 at 2 kg/m^3 plus 2.7 at 950 kg/m^3 is 0.0528 m^3/s, which at rhoD1V
        ' = 1.2 gives about 0.063.
        t = tDN    'Grad Celcius (Medientemperatur)
        'Dichtebestimmung rhoD1V am SV1:
        If DP = 1 Then rhoD1V = rhoGF(t, p) : GoTo 2003
        'Falls Wasserdampf vorliegt:
        If DP = 2 Then rhoD1V = rhoSF(p) : GoTo 2003
        'Falls Wasser-Dampf-Gemisch vorliegt, wird in den höheren Druckraum umgerechnet:
        If DP = 3 Then tS = TSF(p) : If tS < t Then rhoD1V = rhoHF(t, p) : GoTo 2003 Else tDN = tS : DP = 2 : rhoD1V = rhoSF(p)
2003:
        'Abblasemassestrom mD1V:
        If Steuerung = 1 Then GoTo 2008
        'Abblasemassestrom durch die Bedingung mD1V / rhoD1V = const. am SV1:
        mD1V = (mWD1V / rhoWD1V + mW1V / rhoW1V) * rhoD1V    'kg/s

        GoTo 2009

2001:
        'Wasser unterhalb der Sattwassertemperatur:
        tVS = tV
        'Druck (MPa) nach dem Ventil:
        If V = 1 Then pND = pA1 + g * rhoW * (H1 - HV) / 1000000 Else pND = pA2 + g * rhoW * (H2 - HV) / 1000000
2004:
        ' pND is the vessel pressure plus the static head between the vessel height and HV; the
        ' valve needs pV above it. The flow that follows is m = 0.028 * kvstern * sqrt(rhoW * (pV
        ' - pND)). Example: kvstern = 10, rhoW = 1000 and a difference of 0.1 give 0.028 * 10 * 10
        ' = 2.8.
        If pND >= pV Then ooo = "Lastfall unzutreffend!" : Beep() : GoTo 46
        'Massenstrom m durch das Ventil:
        m = 0.028 * kvstern * (rhoW * (pV - pND)) ^ 0.5
        'Dichtebestimmung rhoD1V am SV1:
        If Steuerung = 1 Then GoTo 2010
        'Strang 1:
        If V <> 1 Then GoTo 2005

        ' For V = 1 the valve flow goes to strand 1.
        mW1V = m : rhoW1V = rhoW
2006:
        'Weitere Volumen- und Massenströme?
        If W = 1 Then GoTo 2009    'Bei abgesperrtem Eintritt keine Becken- und/oder Druckmediumsmengen entnehmen!
        ' The second pass recomputes the valve flow against pA1 alone. Label 2008 then scales it
        ' by rhoD1V / rhoW, which keeps the volume flow the same.
        pND = pA1 : Steuerung = 1 : GoTo 2004
2005:
        'Strang 2:
        mW2V = m : rhoW2V = rhoW
        ' V = 3 stores strand 2 and then also takes the second pass; V = 2 stops here.
        If V = 3 Then GoTo 2006
        GoTo 2009

2008:
        'Abblasemenge des SV1:
        'Abblasemassestrom durch die Bedingung mD1V / rhoD1V = const. am SV1:
        mD1V = m * rhoD1V / rhoW    'kg/s

2009:
        'Bildschirmausgabe Berechnung:
        If mD1V > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mD1V: = "
            xyz = fo24(mD1V)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoD1V: = "
            xyz = fo23(rhoD1V)
            TextBox39.Text = xyz
        End If
        If mWD1V > -1000 Then
            TextBox16.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1V: = "
            xyz = fo34(mWD1V)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoWD1V: = "
            xyz = fo23(rhoWD1V)
            TextBox23.Text = xyz
        End If
        If mW1V > -1000 Then
            TextBox18.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1V: = "
            xyz = fo34(mW1V)
            TextBox21.Text = xyz
            TextBox25.Text = "Dichte in kg/m^3: rhoW1V: = "
            xyz = fo41(rhoW1V)
            TextBox26.Text = xyz
        End If
        ' mW1V and mW2V share TextBox18, 21, 25 and 26.
        If mW2V > -1000 Then
            TextBox18.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2V: = "
            xyz = fo34(mW2V)
            TextBox21.Text = xyz
            TextBox25.Text = "Dichte in kg/m^3: rhoW2V: = "
            xyz = fo41(rhoW2V)
            TextBox26.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_Ventilzufluss()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "V"    'Lastfallbezeichnung
        'Speicherung der Daten:
        'Durch das Ventil:
        mW1i = mW1V : rhoW1i = rhoW1V    'kg/s und kg/m^3
        ' The flashing parts mWD1V and rhoWD1V are set only in the flashing branch; otherwise they
        ' keep -1000.
        mWD1i = mWD1V : rhoWD1i = rhoWD1V    'kg/s und kg/m^3
        mD1i = mD1V : rhoD1i = rhoD1V    'kg/s und kg/m^3
        'Durch Schreiber:
        mW2i = mW2V : rhoW2i = rhoW2V    'kg/s und kg/m^3
        mD2i = 0.0#    'kg/s und kg/m^3
        rhoD2i = 0.0#    'kg/s und kg/m^3
        ' tVS is tS after flashing and tV otherwise; tVSS stays 0 in the liquid branch.
        tWi = tVS    'Wassertemperatur im oberen Volumen bei Siedebeginn
        tWDi = tVSS    'Wassertemperatur im oberen Volumen bei Siedebeginn
        tDi = tDN    'Wassertemperatur im unterem Volumen bei Rohrenweichung
        Di = DP    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

3000:
        'Druckmedieneinwirkung:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Zuströmung von Druckmedium durch ungeregelten Druckminderer"
        LastfallBildLaden(Programmdatei & "Druckmedienzufluss.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then pM = -1000 : GoTo 3020
        pM = CSng(xyz)    'Druck des Medienbehälters in MPa
3020:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then HM = -1000 : GoTo 3021
        HM = CSng(xyz)    'Höhe Medienbehälter in mNN
3021:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then tM = -1000 : GoTo 3022
        tM = CSng(xyz)    'Druckmediumtemperatur in °C
3022:
        xyz = TextBox30.Text
        If Not IsNumeric(xyz) Then CHARM = -1000 : GoTo 3025
        ' CInt rounds a decimal entry to a whole number, with .5 going to the even number, so
        ' "2.5" becomes 2.
        CHARM = CInt(xyz)    'Charakteristik des Druckminderers
3025:
        xyz = TextBox20.Text
        If Not IsNumeric(xyz) Then kvsternM = -1000 : GoTo 3027
        kvsternM = CSng(xyz)    'Kennreihe kv* bei CHAR = 1
3027:
        xyz = TextBox31.Text
        If Not IsNumeric(xyz) Then xT = -1000 : GoTo 3028
        xT = CSng(xyz)    'Kennzahl der kritischen Druckverhältniss bei CHAR = 1
3028:
        xyz = TextBox32.Text
        If Not IsNumeric(xyz) Then dD = -1000 : GoTo 3029
        dD = CSng(xyz)    'innerer Durchmesser bei CHAR = 2
3029:
        xyz = TextBox33.Text
        If Not IsNumeric(xyz) Then dinnen = -1000 : GoTo 3030
        dinnen = CSng(xyz)    'äußerer Durchmesser bei CHAR = 2
3030:
        xyz = TextBox34.Text
        If Not IsNumeric(xyz) Then A = -1000 : GoTo 3031
        A = CSng(xyz)    'Druckabzugs-Querschnittsfläche bei CHAR = 3
3031:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0
        'Vorliegen, dann "Strang schon bearbeiteten" dazwischen schalten und im Falle rhoD1P oder mW1P > 0 diese
        'Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mD1M = -1000#    'Massestrom kg/s
        mD2M = -1000#    'Massestrom kg/s
        mW2M = -1000#    'Massestrom kg/s
        rhoD1M = -1000#    'Dichte in kg/m^3
        rhoD2M = -1000#    'Dichte in kg/m^3
        rhoW2M = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""
        If pM < 0 Then ooo = "Druck pM falsch!" : GoTo 46
        If HM = -1000 Then ooo = "Höhe HM falsch!" : GoTo 46
        If tM < -20 Then ooo = "Temperatur tM falsch!" : GoTo 46
        ' CHARM selects the data set: 1 uses kvsternM and xT, 2 uses the diameters dD and dinnen,
        ' and 3 uses the area A. Only the set belonging to the chosen CHARM is checked.
        If CHARM < 1 Or CHARM > 3 Then ooo = "CHAR falsch! (CHAR = 1, 2 oder 3)" : GoTo 46
        If CHARM = 1 And kvsternM <= 0 Then ooo = "kvstern* falsch!" : GoTo 46
        If CHARM = 1 And xT <= 0 Then ooo = "xT falsch!" : GoTo 46
        If CHARM = 2 And dD <= 0 Then ooo = "dD falsch!" : GoTo 46
        If CHARM = 2 And dinnen <= 0 Then ooo = "d falsch!" : GoTo 46
        If CHARM = 3 And A <= 0 Then ooo = "A falsch!" : GoTo 46

        ' The inputs of the unused data sets are reset to -1000, so the boxes below are blanked
        ' and only the used set stays visible.
        If CHARM = 1 Then dD = -1000 : dinnen = -1000 : A = -1000
        If CHARM = 2 Then kvsternM = -1000 : xT = -1000 : A = -1000
        If CHARM = 3 Then kvsternM = -1000 : xT = -1000 : dD = -1000 : dinnen = -1000

        ' The checked inputs are written back to their boxes in the program's number formats.
        If pM = -1000 Then TextBox17.Text = "" Else xyz = fo24(pM) : TextBox17.Text = xyz    'MPa
        If HM = -1000 Then TextBox19.Text = "" Else xyz = fo23(HM) : TextBox19.Text = xyz    'mNN
        If tM = -1000 Then TextBox29.Text = "" Else xyz = fo31(tM) : TextBox29.Text = xyz    'Grad Celcius
        If CHARM = -1000 Then TextBox30.Text = "" Else TextBox30.Text = CHARM.ToString()
        If kvsternM = -1000 Then TextBox20.Text = "" Else xyz = fo33(kvsternM) : TextBox20.Text = xyz    'm^3/h
        ' For CHARM 2 and 3, kvsternM is computed below, so its box is left empty.
        If CHARM > 1 Then TextBox20.Text = ""
        If xT = -1000 Then TextBox31.Text = "" Else xyz = fo22(xT) : TextBox31.Text = xyz
        If dD = -1000 Then TextBox32.Text = "" Else xyz = fo30(dD) : TextBox32.Text = xyz
        If dinnen = -1000 Then TextBox33.Text = "" Else xyz = fo30(dinnen) : TextBox33.Text = xyz
        If A = -1000 Then TextBox34.Text = "" Else xyz = fo60(A) : TextBox34.Text = xyz


        ' Steuerung = 1 marks the second pass through label coM, with pND = pNDstern; it is taken
        ' only for V = 2 or 4 with W > 0.
        Steuerung = 0    'Zu Beginn ungeregeltes Druckuntersetzungsventil (bei V > 1)

        'kvsternM berechnen bei CHAR = 2 und 3:
        If CHARM = 2 Then
            ' Example: dD = 50 and dinnen = 100 give mm = 0.25 and alpha = 1 / (1 + 0.707 * 0.866
            ' - 0.25) = 0.734, so kvsternM = 0.04 * 2500 * 0.734 = 73.4.
            mm = (dD / dinnen) ^ 2
            alpha = 1 / (1 + 0.707 * (1 - mm) ^ 0.5 - mm)
            kvsternM = 0.04 * dD ^ 2 * alpha
            ' For CHARM 2 and 3, xT is fixed at 0.55 and any entered value is replaced.
            xT = 0.55
        End If
        If CHARM = 3 Then
            alpha = 0.64
            ' Example: A = 100 gives kvsternM = 0.051 * 100 * 0.64 = 3.26.
            kvsternM = 0.051 * A * alpha
            xT = 0.55
        End If


        'Pnachangabe:
        If V = 2 Then pND = pA2 Else pND = pA1

        'Pnachprüfung bei geregeltem Zufluss:
        If V = 2 Or V = 4 Then
            ' pNDstern and rhoW are set only for V = 2 or 4. They are used only on the second
            ' pass, which requires the same condition.
            t = tWN
            rhoW = rhoWF(t)
            pNDstern = pA2 - g * rhoW * (HM - H2) / 1000000
        End If

        'xsternüberprüfung:
        p = pM
        t = tM
        ' For DP = 1, kappa is 1.4 and no enthalpy is needed, because the temperature search after
        ' label coM is skipped when DP = 1.
        If DP = 1 Then rhoG = rhoGF(t, p) : kappa = 1.4 : rhoM = rhoG : GoTo coM
        tS = TSF(p)
        ' Otherwise, when tS >= t the medium is taken as saturated: tM itself is raised to tS and
        ' shown again after the results, and oo carries a note. Above tS, rhoHF and kappa = 1.3
        ' are used. hhM is the enthalpy held constant through the reducer.
        If tS >= t Then t = tS : tM = tS : hS = hSF(t) : rhoS = rhoSF(p) : kappa = 1.135 : rhoM = rhoS : hhM = hS : oo = " ---  Temperatur entspricht der Sattdampftemperatur bei pM!  --- " : GoTo coM
        hH = hHF(t, p) : rhoH = rhoHF(t, p) : kappa = 1.3 : rhoM = rhoH : hhM = hH

coM:
        ' pM must exceed the downstream pressure, which also keeps x positive for the square root
        ' below.
        If pM <= pND Then ooo = "Lastfall unzutreffend!" : Beep() : GoTo 46

        ' Example: pM = 1.0 and pND = 0.3 give x = 0.7.
        x = (pM - pND) / pM    'Druckverhältniss am Ventil
        ' x is capped at kappa / 1.4 * xT; with kappa = 1.4 and xT = 0.55, the 0.7 above becomes
        ' 0.55. At the cap, the factor (1 - x / (2.143 * kappa * xT)) equals 1 - 1 / (1.4 *
        ' 2.143), about 0.667, for any kappa and xT.
        xmax = kappa / 1.4 * xT
        If x > xmax Then x = xmax
        m = 0.028 * kvsternM * (1 - x / (2.143 * kappa * xT)) * (x * pM * rhoM) ^ 0.5


        ' From here on, the state is evaluated at the downstream pressure pND.
        p = pND

        'Temperaturbestimmung nach dem Druckuntersetzungsventil:
        If DP = 1 Then rhoG = rhoGF(t, p) : rhoD = rhoG : tMS = tM : GoTo 3067

        'Falls Wasserdampf vorliegt:
        tS = TSF(p)
        'Mittlere Temperatur tM zu Beginn anpeilen:
        t = (tM + tS) / 2
        't0 ist die bekannte Temperatur deren spezifische Enthalpie noch größer als die Enthalpie hM ist:
        t0 = 0
        't00 ist die bekannte Temperatur deren spezifische Enthalpie noch kleiner als die Enthalpie hM ist:
        t00 = 0

3100:
        ' This searches for the temperature at pND that has the enthalpy hhM. t0 keeps a
        ' temperature whose hH is above hhM and t00 one whose hH is below; 0 means not found yet.
        ' One-sided steps move t 10 % of the way toward tS or away from it, and once both sides
        ' are known the interval is halved. The tolerance is 0.01 % of hhM, for example 0.28 at
        ' hhM = 2800.
        hH = hHF(t, p)
        If Math.Abs((hH - hhM) / hhM) < 0.0001 Then GoTo 3119
        If hH > hhM Then t0 = t : If t00 = 0 Then t = 0.9 * t + 0.1 * tS : GoTo 3100 Else GoTo 3118
        t00 = t
        If t0 = 0 Then t = 1.1 * t - 0.1 * tS : GoTo 3100
3118:
        t = 0.5 * (t0 + t00)
        GoTo 3100

3119:
        'Falls Wasser-Dampf-Gemisch vorliegt, wird die Dichte bei der ermittelten Temperatur errechnet:
        rhoH = rhoHF(t, p)
        rhoD = rhoH
        tMS = t
        ' DP is set to 3 here and later stored as Di, so any steam medium passed through the
        ' reducer is handed on with DP = 3.
        DP = 3

3067:
        ' On the first pass, the reducer flow goes to strand 2 for V = 2 and to the SV1 blow-off
        ' otherwise. The second pass goes to label 3017.
        If Steuerung = 1 Then GoTo 3017
        If V = 2 Then mD2M = m : rhoD2M = rhoD Else mD1M = m : rhoD1M = rhoD

        'Pnachprüfung bei geregeltem Zufluss:
        If (V = 2 Or V = 4) And W > 0 Then pND = pNDstern : Steuerung = 1 : GoTo coM
        ' Reached when no second pass is taken, that is when V is neither 2 nor 4, or W is 0 or
        ' less.
        GoTo 3018

3017:
        ' The volume of medium entering at pNDstern displaces the same volume of water, so the
        ' medium mass flow is multiplied by rhoW / rhoD.
        mW2M = m * rhoW / rhoD : rhoW2M = rhoW

3018:

        'Bildschirmausgabe Berechnung:
        'falls Abblasung vorliegt:
        'Strang 1:
        If mD1M > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mD1M: = "
            xyz = fo34(mD1M)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoD1M: = "
            xyz = fo23(rhoD1M)
            TextBox39.Text = xyz
        End If
        'Strang 1 und 2:
        If mD2M > -1000 Then
            TextBox16.Text = "Abblasestrom des SV2: Massestrom kg/s: mD2M: = "
            xyz = fo34(mD2M)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoD2M: = "
            xyz = fo23(rhoD2M)
            TextBox23.Text = xyz
        End If
        'Strang 2 und 3:
        If mW2M > -1000 Then
            TextBox18.Text = "Abblasestrom des SV2: Massestrom kg/s: mW2M: = "
            xyz = fo34(mW2M)
            TextBox21.Text = xyz
            TextBox25.Text = "Dichte in kg/m^3: rhoW2M: = "
            xyz = fo41(rhoW2M)
            TextBox26.Text = xyz
        End If
        ' oo replaces the text in TextBox25, including the rhoW2M label if that was written there.
        If oo <> "" Then TextBox25.Text = oo

        'Reinitialisierung von tM, falls bei der Berechnung abgeändert:
        If tM = -1000 Then TextBox29.Text = "" Else xyz = fo31(tM) : TextBox29.Text = xyz    'Grad Celcius

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_Druckmedienzufluss()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "M"    'Lastfallbezeichnung
        'Speicherung der Daten:
        'Durch den Pumpenzufluss:
        mW1i = 0.0# : rhoW1i = 0.0#    'kg/s und kg/m^3
        mWD1i = 0.0#
        rhoWD1i = 0.0#
        mD1i = mD1M : rhoD1i = rhoD1M    'kg/s und kg/m^3
        'Durch Schreiber:
        mW2i = mW2M : rhoW2i = rhoW2M    'kg/s und kg/m^3
        mD2i = mD2M : rhoD2i = rhoD2M    'kg/s und kg/m^3
        ' tWi receives tWN here, not a temperature computed in this case.
        tWi = tWN    'Druckmedientemperatur vor Druckminderer bei Rohrenweichung im Unterteilstrang 1
        tWDi = 0.0#
        ' tMS is tM for DP = 1 and the temperature found by the search for steam.
        tDi = tMS    'Medientemperatur nach dem Druckminderer bei V = 1
        Di = DP    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

4000:
        'Rohrbrüche, Strömung in Betriebsmedium:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Zuströmung von Wasser durch Rohrbruch"
        LastfallBildLaden(Programmdatei & "Rohrbruch.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        ' These are the same boxes as before, read here as pR, HR, tR and dR.
        If Not IsNumeric(xyz) Then pR = -1000 : GoTo 4035
        pR = CSng(xyz)    'Druck des Betriebsmediums in (MPa)
4035:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then HR = -1000 : GoTo 4036
        HR = CSng(xyz)    'Höhe Medienbehälter in mNN
4036:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then tR = -1000 : GoTo 4044
        tR = CSng(xyz)    'Medientemperatur vor Rohrbruch in °C
4044:
        xyz = TextBox30.Text
        If Not IsNumeric(xyz) Then dR = -1000 : GoTo 4045
        dR = CSng(xyz)    'Rohrleitungsdurchmesser in m
4045:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle rhoD1P oder mW1P > 0 diese
        'Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mD1R = -1000#    'Massestrom kg/s
        mWD1R = -1000#    'Massestrom kg/s
        mW1R = -1000#    'Massestrom kg/s
        mW2R = -1000#    'Massestrom kg/s
        rhoD1R = -1000#    'Dichte in kg/m^3
        rhoWD1R = -1000#    'kg/m^3
        rhoW1R = -1000#    'Dichte in kg/m^3
        rhoW2R = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""

        If pR < 0.1 Then ooo = "Druck pR falsch! (pR >= 0,1)" : GoTo 46
        If HR = -1000 Then ooo = "Höhe HR falsch!" : GoTo 46
        If tR < 0 Then ooo = "Temperatur tR falsch!" : GoTo 46
        ' dR = 0 passes this check and produces zero flow.
        If dR < 0 Then ooo = "Durchmesser dR falsch!" : GoTo 46


        Steuerung = 0    'Zu Beginn ungeregelte Rohrbruchabströmung

        t = tR
        rhoW = rhoWF(t)
        'Falls Wasserdampf vorliegt:
        If V = 2 Then p = pA2 Else p = pA1
        tS = TSF(p)
        ' This follows the same branch rule as the valve case: tR above tS of the entered strand
        ' goes to the flashing branch.
        If tR > tS Then GoTo 4002 Else GoTo 4001

4002:
        If pR <= p Then ooo = "Lastfall unzutreffend!" : Beep() : GoTo 46
        ' The flashing branch is rejected for V = 2.
        If V = 2 Then ooo = "Wasserdampfbildung! Sicherheitsventil an höchster Stelle anordnen!" : Beep() : GoTo 46
        'zwecks hW vor Siedebeginn (kJ/kg):
        hW = hWF(t, p)
        ' hW must be taken at tR before t is switched to tS.
        t = tS
        hWS = hWSF(t)
        ' xWDR below is the flashing fraction, as in the valve case. The flow m grows with dR^2
        ' and with the square root of rhoW times the pressure difference: doubling dR multiplies
        ' it by 4, and four times the difference doubles it.
        DhV = DhVF(t)
        'xWDR bestimmen (spezifische Enthalpiedifferenz zwischen der Beharrungszustands-
        'enthalpie beim Siedebeginn und der Zuströmenthalpie):
        xWDR = (hW - hWS) / DhV
        'Massenstrom m beim Wassernaturumlauf:
        m = 0.000354 * pi * dR ^ 2 * (rhoW * (pR - p)) ^ 0.5
        'Wassermassestrom am SV1:
        mWD1R = m * xWDR    'kg/s
        'Abblasemassestrom durch die Bedingung mWD1R / mD1R = const. am SV1:
        mW1R = m - mWD1R    'kg/s

        'Dichtebestimmung rhoWD1R und rhoW1R am SV1:
        rhoS = rhoSF(p)    'kg/m^3
        'Dichtebestimmung rhoW1R am SV1:
        rhoW = rhoWF(t)    'kg/m^3
        ' The water density is taken again at tS, which replaces the value at tR.
        rhoW1R = rhoW    'kg/m^3
        rhoWD1R = rhoS    'kg/m^3
        'Aktualisierung der Temperatur des oberen Volumens: tRS = tS.
        tRS = tS    'Grad Celcius
        ' tRSS is set only in this flashing branch; otherwise it stays 0.
        tRSS = tS    'Grad Celcius

        'Dichtebestimmung rhoD1R am SV1:
        If W = 1 Then GoTo 4009    'Bei abgesperrtem Eintritt keine Becken- und/oder Druckmediumsmengen entnehmen!
4010:
        ' The SV1 blow-off is computed at pA1 and tDN exactly as in the valve case, including the
        ' change of tDN and DP when DP = 3 meets tS >= t.
        p = pA1    'MPa
        t = tDN    'Grad Celcius (Medientemperatur)
        'Dichtebestimmung rhoD1R am SV1:
        If DP = 1 Then rhoD1R = rhoGF(t, p) : GoTo 4003
        'Falls Wasserdampf vorliegt:
        If DP = 2 Then rhoD1R = rhoSF(p) : GoTo 4003
        'Falls Wasser-Dampf-Gemisch vorliegt, wird in den höheren Druckraum umgerechnet:
        If DP = 3 Then tS = TSF(p) : If tS < t Then rhoD1R = rhoHF(t, p) : GoTo 4003 Else tDN = tS : DP = 2 : rhoD1R = rhoSF(p)
4003:
        'Abblasemassestrom mD1R:
        If Steuerung = 1 Then GoTo 4008
        'Abblasemassestrom durch die Bedingung mD1R / rhoD1R = const. am SV1:
        mD1R = (mWD1R / rhoWD1R + mW1R / rhoW1R) * rhoD1R    'kg/s


        GoTo 4009

4001:
        'gesättigtes Wasser:
        tRS = tR
        'Druck (MPa) vor Rohrbruch:
        If V = 1 Then pBD = pA1 + g * rhoW * (H1 - HR) / 1000000 Else pBD = pA2 + g * rhoW * (H2 - HR) / 1000000
4004:
        ' Reached for tR <= tS. pBD is the vessel pressure plus the static head to HR, and the
        ' rupture needs pR above it.
        If pBD >= pR Then ooo = "Lastfall unzutreffend!" : Beep() : GoTo 46
        'Massenstrom m beim Wassernaturumlauf (beim Druckmedium muss die Dichte beim Zustandsdruck bestimmt werden!):
        m = 0.000354 * pi * dR ^ 2 * (rhoW * (pR - pBD)) ^ 0.5
        'Dichtebestimmung rhoD1R am SV1:
        If Steuerung = 1 Then GoTo 4010    'Volumenstrom bei Aufschaltung mZ
        'Strang 1:
        If V <> 1 Then GoTo 4005

        ' For V = 1 the rupture flow goes to strand 1.
        mW1R = m : rhoW1R = rhoW
4006:
        'Weitere Zwangsvolumen- und Massenströme?
        If W = 1 Then GoTo 4009    'Bei abgesperrtem Eintritt keine Becken- und/oder Druckmediumsmengen entnehmen!
        ' The second pass recomputes the flow against pA1 alone and converts it at label 4008 by
        ' rhoD1R / rhoW.
        pBD = pA1 : Steuerung = 1 : GoTo 4004
4005:
        'Strang 2:
        mW2R = m : rhoW2R = rhoW
        ' V = 3 stores strand 2 and then takes the second pass; V = 2 stops here.
        If V = 3 Then GoTo 4006
        GoTo 4009

4008:
        'Abblasemenge des SV1:
        'Abblasemassestrom durch die Bedingung mD1R / rhoD1R = const. am SV1:
        mD1R = m * rhoD1R / rhoW    'kg/s

4009:
        'Bildschirmausgabe Berechnung:
        If mD1R > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mD1R: = "
            xyz = fo24(mD1R)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoD1R: = "
            xyz = fo23(rhoD1R)
            TextBox39.Text = xyz
        End If
        If mWD1R > -1000 Then
            TextBox16.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1R: = "
            xyz = fo34(mWD1R)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoWD1R: = "
            xyz = fo23(rhoWD1R)
            TextBox23.Text = xyz
        End If
        If mW1R > -1000 Then
            TextBox18.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1R: = "
            xyz = fo34(mW1R)
            TextBox21.Text = xyz
            TextBox25.Text = "Dichte in kg/m^3: rhoW1R: = "
            xyz = fo41(rhoW1R)
            TextBox26.Text = xyz
        End If
        ' mW1R and mW2R share TextBox18, 21, 25 and 26.
        If mW2R > -1000 Then
            TextBox18.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2R: = "
            xyz = fo34(mW2R)
            TextBox21.Text = xyz
            TextBox25.Text = "Dichte in kg/m^3: rhoW2R: = "
            xyz = fo41(rhoW2R)
            TextBox26.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_Rohrbruch()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "R"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = mW1R : rhoW1i = rhoW1R    'kg/s und kg/m^3
        mWD1i = mWD1R : rhoWD1i = rhoWD1R    'kg/s und kg/m^3
        mD1i = mD1R : rhoD1i = rhoD1R    'kg/s und kg/m^3
        'Durch Schreiber:
        mW2i = mW2R : rhoW2i = rhoW2R    'kg/s und kg/m^3
        mD2i = 0.0#
        rhoD2i = 0.0#
        ' tRS is tS after flashing and tR otherwise; tRSS stays 0 in the liquid branch.
        tWi = tRS    'Wassertemperatur im oberen Volumen bei Siedebeginn
        tWDi = tRSS    'Wassertemperatur im oberen Volumen bei Siedebeginn
        tDi = tDN    'bei V = 1
        Di = DP    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

5000:
        'Rohrbrüche, Strömung in Dampfumgebung:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Zuströmung von Wasserdampf durch Rohrbruch_Dampf"
        LastfallBildLaden(Programmdatei & "Rohrbruch_Dampf.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then pRD = -1000 : GoTo 5037
        pRD = CSng(xyz)    '(MPa)
5037:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then tRD = -1000 : GoTo 5038
        tRD = CSng(xyz)    'Dampftemperatur vor Rohrbruch
5038:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then dRD = -1000 : GoTo 5040
        dRD = CSng(xyz)    'Rohrleitungsdurchmesser in m
5040:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle rhoD1P oder mW1P > 0 diese
        'Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mWD1RD = -1000#    'Massestrom kg/s
        rhoWD1RD = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""

        If pRD < 0.1 Then ooo = "Druck pRD falsch! (pRD >= 0,1)" : GoTo 46
        If tRD < 0 Then ooo = "Temperatur tRD falsch!" : GoTo 46
        If dRD < 0 Then ooo = "Durchmesser dRD falsch!" : GoTo 46
        ' Only V = 1 is allowed, and pA1 is the downstream pressure.
        If V > 1 Then ooo = "Variante V > 1 unzulässig!" : Beep() : GoTo 46

        'pBD bestimmen:
        If pRD <= pA1 Then ooo = "Lastfall RD unzutreffend!" : Beep() : GoTo 46

        ' xT is fixed at 0.55; there is no input for it in this case.
        xT = 0.55
        'kappa und xstern bestimmen:
        p = pRD    'Zustandsdruck nach dem Bruch
        tS = TSF(p)    'Sattwassertemperatur beim Zustandsdruck
        ' Above tS, kappa is 1.3, the enthalpy comes from hHF and the density from rhoHF at pRD.
        ' Otherwise tRD is raised to tS, the saturated values are used with kappa = 1.135, and oo
        ' carries a note that is shown with the result.
        If tRD > tS Then kappa = 1.3 : t = tRD : hH = hHF(t, p) : hRD = hH : rhoH = rhoHF(t, p) : rhoRD = rhoH Else kappa = 1.135 : t = tS : tRD = tS : hS = hSF(t) : hRD = hS : rhoS = rhoSF(p) : rhoRD = rhoS : oo = "---  Temperatur entspricht der Sattdampftemperatur bei pRD!  --- "

        'Berechnungsdruck ist der Druck im Verdampfer:
        pBD = pA1    'MPa
        ' From here on, p is the vessel pressure used for the downstream temperature search.
        p = pBD

        'Abblasemassestrom (kg/s)
        'xstern bestimmen:
        x = (pRD - pBD) / pRD    'Druckverhältniss am Bruchort
        ' The pressure ratio is capped as in the reducer case. The flow then uses the term
        ' 0.000354 * pi * dRD^2 where the reducer uses kvsternM.
        xmax = kappa / 1.4 * xT
        If x > xmax Then x = xmax
        'Massenstrom bestimmen:
        mWD1RD = 0.000354 * pi * dRD ^ 2 * (1 - x / (2.143 * kappa * xT)) * (x * pRD * rhoRD) ^ 0.5

        'Temperaturbestimmung am Bruchort:
        'tRD ist die bekannte Temperatur des Mediums vor dem Rohrbruch:
        tS = TSF(p)
        ' This searches for the temperature at pA1 that has the enthalpy hRD, using the same
        ' scheme as label 3100 and starting halfway between tRD and tS.
        t = (tRD + tS) / 2
        't0 ist die bekannte Temperatur deren spezifische Enthalpie noch größer als die Enthalpie hRD ist:
        t0 = 0
        't00 ist die bekannte Temperatur deren spezifische Enthalpie noch kleiner als die Enthalpie hRD ist:
        t00 = 0
5003:
        hH = hHF(t, p)

        If Math.Abs((hH - hRD) / hRD) < 0.0001 Then GoTo 5011    'Größtfehler als Genauigkeit der gesuchten Temperatur eingeben!
        If hH > hRD Then t0 = t : If t00 = 0 Then t = 0.9 * t + 0.1 * tS : GoTo 5003 Else GoTo 5028
        t00 = t
        If t0 = 0 Then t = 1.1 * t - 0.1 * tS : GoTo 5003
5028:
        t = 0.5 * (t0 + t00)
        GoTo 5003

5011:
        'Dampfdichte rhoH:
        rhoH = rhoHF(t, p)
        rhoWD1RD = rhoH


        'Bildschirmausgabe Berechnung:
        If mWD1RD > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1RD: = "
            xyz = fo34(mWD1RD)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoWD1RD: = "
            xyz = fo23(rhoWD1RD)
            TextBox39.Text = xyz
            If oo <> "" Then
                TextBox25.Text = oo
                ' tRD may have been raised to tS, so the box shows the value actually used.
                If tRD = -1000 Then TextBox19.Text = "" Else xyz = fo31(tRD) : TextBox19.Text = xyz    'Grad Celcius
            End If
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_Rohrbruch_Dampf()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "RD"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = 0.0# : rhoW1i = 0.0#    'kg/s und kg/m^3
        mWD1i = mWD1RD : rhoWD1i = rhoWD1RD    'kg/s und kg/m^3
        mD1i = 0.0# : rhoD1i = 0.0#    'kg/s und kg/m^3
        'Durch Schreiber:
        mW2i = 0.0# : rhoW2i = 0.0#    'kg/s und kg/m^3
        mD2i = 0.0# : rhoD2i = 0.0#    'kg/s und kg/m^3
        tWi = 0.0#
        ' t is the temperature found by the search.
        tWDi = t    'Dampftemperatur am Bruchort
        tDi = 0.0#    'bei V = 1
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

6000:
        'Heizeinwirkung_1, Behälterinhalt bei abgesperrtem Zulauf:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Aufheizung des abgesperrten Behälterinhalts H1"
        LastfallBildLaden(Programmdatei & "H1.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then QH = -1000 : GoTo 6045
        QH = CSng(xyz)    'Wärmeleistung in W
6045:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then tmax = -1000 : GoTo 6060
        tmax = CSng(xyz)    'max. Wasserinnentemperatur in °C
6060:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle rhoD1P oder mW1P > 0 diese
        'Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mW1H1 = -1000#    'Massestrom kg/s
        rhoW1H1 = -1000#    'Dichte in kg/m^3
        mW2H1 = -1000#    'Massestrom kg/s
        rhoW2H1 = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""

        If QH < 0 Then ooo = "Wärmeleistung QH!" : GoTo 46
        If tmax < 0 Then ooo = "Temperatur tmax falsch!" : GoTo 46
        ' Only V = 1 and V = 2 are handled; V selects SV1 or SV2 for the result.
        If V > 2 Then ooo = "Variante V > 2 unzulässig!" : Beep() : GoTo 46

        If V = 1 Then p = pA1 Else p = pA2
        tS = TSF(p)
        ' The case applies only while tmax stays at or below tS of the vessel pressure.
        If tmax > tS Then ooo = "Lastfall H1 unzutreffend!" : Beep() : GoTo 46

        ' The properties are taken at tmax. Example: rhoW = 950, DVDT = 0.0007, QH = 100000 and cW
        ' = 4200 give m = 950 * 0.0007 * 100000 / 4200, about 15.8.
        t = tmax
        'Dichte rhoW:
        rhoW = rhoWF(t)
        'DVDT bestimmen:
        DVDT = DVDTF(t)    'DVDTF(t) ist Funktion
        'DVDT ist die volumetrische Ausdehnungszahl von Wasser (1/m^3), die aus der Wasserdichte berechnet werden kann.
        'cW (J/kg*K) ist Wärmekapazität bei isotherme Zustandsänderung:
        cW = CWF(t)    'Funktion
        'Wasserausdehnung zu Beginn der Erwärmung:
        m = rhoW * DVDT * QH / cW    'kg/s

        'Abblasemenge des SV1:
        If V = 1 Then
            'Strang 1:
            'Wassermassestrom am SV1:
            mW1H1 = m : rhoW1H1 = rhoW    'kg/s und kg/m^3
        Else
            'Strang 2:
            'Wassermassestrom am SV2:
            mW2H1 = m : rhoW2H1 = rhoW    'kg/s und kg/m^3
        End If


        'Bildschirmausgabe Berechnung:
        'falls Abblasung vorliegt:
        'Strang 1:
        If mW1H1 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H1: = "
            xyz = fo34(mW1H1)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoW1H1: = "
            xyz = fo41(rhoW1H1)
            TextBox39.Text = xyz
        End If
        'Strang 1 und 2:
        If mW2H1 > -1000 Then
            TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H1: = "
            xyz = fo34(mW2H1)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoW2H1: = "
            xyz = fo41(rhoW2H1)
            TextBox23.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H1()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H1"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = mW1H1 : rhoW1i = rhoW1H1    'kg/s und kg/m^3
        mWD1i = 0.0#
        rhoWD1i = 0.0#
        mD1i = 0.0#
        rhoD1i = 0.0#
        'Durch Schreiber:
        mW2i = mW2H1 : rhoW2i = rhoW2H1    'kg/s und kg/m^3
        mD2i = 0.0#
        rhoD2i = 0.0#
        ' t is tmax here.
        tWi = t    'Wassertemperatur
        tWDi = 0.0#
        tDi = 0.0#
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

7000:
        'Heizeinwirkung_2, Behälterinhalt bei abgesperrtem Zulauf:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Aufheizung des abgesperrten Behälterinhalts H2"
        LastfallBildLaden(Programmdatei & "H2.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then tH = -1000 : GoTo 7061
        tH = CSng(xyz)    'Temperatur in °C
7061:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then A1s = -1000 : GoTo 7064
        A1s = CSng(xyz)    'Heizfläche A' in m^2
7064:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then k1s = -1000 : GoTo 7065
        k1s = CSng(xyz)    'Wärmedurchgangskoeffizient k' in W/(m^2 * K)
7065:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle rhoD1P oder mW1P > 0 diese
        'Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mW1H2 = -1000#    'Massestrom kg/s
        rhoW1H2 = -1000#    'Dichte in kg/m^3
        mW2H2 = -1000#    'Massestrom kg/s
        rhoW2H2 = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""

        If tH < 0 Then ooo = "Temperatur tH falsch!" : GoTo 46
        If A1s < 0 Then ooo = "Heizfläche A' falsch!" : GoTo 46
        If k1s < 0 Then ooo = "Wärmedurchgangskoeffizient k' falsch!" : GoTo 46
        If V > 2 Then ooo = "Variante V > 2 unzulässig!" : Beep() : GoTo 46

        If V = 1 Then p = pA1 Else p = pA2
        tS = TSF(p)
        If tH > tS Then ooo = "Lastfall H2 unzutreffend!" : Beep() : GoTo 46

        ' The property temperature is 0.37 * tH + 8, so tH = 100 gives 45, and tH - t = 55 drives
        ' the heat flow k1s * A1s * (tH - t) in the flow formula.
        t = 0.37 * tH + 8
        'Dichte rhoW:
        rhoW = rhoWF(t)
        'DVDT bestimmen:
        DVDT = DVDTF(t)    'DVDTF(t) ist Funktion
        'DVDT ist die volumetrische Ausdehnungszahl von Wasser (1/m^3), die aus der Wasserdichte berechnet werden kann.
        'cW (J/kg*K) ist Wärmekapazität bei isotherme Zustandsänderung:
        cW = CWF(t)    'Funktion
        'Wasserausdehnung zu Beginn der Erwärmung:
        m = rhoW * DVDT * (tH - t) * k1s * A1s / cW    'kg/s

        If V = 1 Then
            'Strang 1:
            'Wassermassestrom am SV1:
            mW1H2 = m : rhoW1H2 = rhoW
        Else
            'Strang 2:
            'Wassermassestrom am SV2:
            mW2H2 = m : rhoW2H2 = rhoW
        End If


        'Bildschirmausgabe Berechnung:
        If mW1H2 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H2: = "
            xyz = fo34(mW1H2)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoW1H2: = "
            xyz = fo41(rhoW1H2)
            TextBox39.Text = xyz
        End If
        'Strang 1 und 2:
        If mW2H2 > -1000 Then
            TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H2: = "
            xyz = fo34(mW2H2)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoW2H2: = "
            xyz = fo41(rhoW2H2)
            TextBox23.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H2()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H2"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = mW1H2 : rhoW1i = rhoW1H2    'kg/s und kg/m^3
        mWD1i = 0.0#
        rhoWD1i = 0.0#
        mD1i = 0.0#
        rhoD1i = 0.0#
        'Durch Schreiber:
        mW2i = mW2H2 : rhoW2i = rhoW2H2    'kg/s und kg/m^3
        mD2i = 0.0#
        rhoD2i = 0.0#
        ' t is the property temperature 0.37 * tH + 8, not tH.
        tWi = t    'Wassertemperatur
        tWDi = 0.0#
        tDi = 0.0#
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

8000:
        'Heizeinwirkung_3, Behälterinhalt bei abgesperrtem Zulauf:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Aufheizung des abgesperrten Behälterinhalts H3"
        LastfallBildLaden(Programmdatei & "H3.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then tH = -1000 : GoTo 8080
        tH = CSng(xyz)    'Temperatur in °C
8080:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then A1s = -1000 : GoTo 8081
        A1s = CSng(xyz)    'Heizfläche A' mit Wärmedurchgangskoeffizient k' in m^2
8081:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then k1s = -1000 : GoTo 8082
        k1s = CSng(xyz)    'Wärmedurchgangskoeffizient k' mit Heizfläche A' in W/(m^2 * K)
8082:
        xyz = TextBox30.Text
        If Not IsNumeric(xyz) Then mH = -1000 : GoTo 8083
        mH = CSng(xyz)    'Heizmedienstrom in kg/s
8083:
        xyz = TextBox20.Text
        If Not IsNumeric(xyz) Then HMED = -1000 : GoTo 8084
        HMED = CInt(xyz)    'Art des Heizmediums (1 = Wasserheizung; 2 = Zirkulationsheizung)
8084:
        xyz = TextBox31.Text
        If Not IsNumeric(xyz) Then cH = -1000 : GoTo 8085
        cH = CSng(xyz)    'Wärmekapazität des Heizmediums in J/(kg * K)
8085:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle rhoD1P oder mW1P > 0 diese
        'Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mW1H3 = -1000#    'Massestrom kg/s
        rhoW1H3 = -1000#    'Dichte in kg/m^3
        mW2H3 = -1000#    'Massestrom kg/s
        rhoW2H3 = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""

        If tH < 0 Then ooo = "Temperatur tH falsch!" : GoTo 46
        If A1s < 0 Then ooo = "Heizfläche A' falsch!" : GoTo 46
        If k1s < 0 Then ooo = "Wärmedurchgangskoeffizient k' falsch!" : GoTo 46
        If mH < 0 Then ooo = "Heizmedienstrom mH falsch!" : GoTo 46
        If HMED <> 1 And HMED <> 2 Then ooo = "Art des Heizmediums HMED falsch!" : GoTo 46
        If HMED = 2 And cH < 0 Then ooo = "Wärmekapazität cH falsch!" : GoTo 46
        ' For HMED = 1, the entered cH is replaced by cW at tH. t is set to tH only for this call
        ' and is overwritten below.
        If HMED = 1 Then t = tH : cW = CWF(t) : cH = cW
        If V > 2 Then ooo = "Variante V > 2 unzulässig!" : Beep() : GoTo 46

        If V = 1 Then p = pA1 Else p = pA2
        tS = TSF(p)
        If tH > tS Then ooo = "Lastfall H3 unzutreffend!" : Beep() : GoTo 46

        ' CCH limits the heat transfer: the flow uses CCH * (1 - exp(-k1s * A1s / CCH)) in place
        ' of k1s * A1s. With k1s * A1s = CCH the factor is 0.632.
        CCH = mH * cH
        ' This is the same property temperature rule as in H2; it replaces the tH set above.
        t = 0.37 * tH + 8

        'Dichte rhoW:
        rhoW = rhoWF(t)
        'DVDT bestimmen:
        DVDT = DVDTF(t)    'DVDTF(t) ist Funktion
        'DVDT ist die volumetrische Ausdehnungszahl von Wasser (1/m^3), die aus der Wasserdichte berechnet werden kann.
        'cW (J/kg*K) ist Wärmekapazität bei isotherme Zustandsänderung:
        cW = CWF(t)    'Funktion
        'Wasserausdehnung zu Beginn der Erwärmung:
        m = (rhoW * DVDT * (tH - t) * CCH / cW * _
        (1 - Math.Exp(-k1s * A1s / CCH)))

        If V = 1 Then
            'Strang 1:
            'Wassermassestrom am SV1:
            mW1H3 = m : rhoW1H3 = rhoW
        Else
            'Strang 2:
            'Wassermassestrom am SV2:
            mW2H3 = m : rhoW2H3 = rhoW
        End If


        'Bildschirmausgabe Berechnung:
        'falls Abblasung vorliegt:
        'Strang 1:
        If mW1H3 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H3: = "
            xyz = fo34(mW1H3)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoW1H3: = "
            xyz = fo41(rhoW1H3)
            TextBox39.Text = xyz
        End If
        'Strang 1 und 2:
        If mW2H3 > -1000 Then
            TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H3: = "
            xyz = fo34(mW2H3)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoW2H3: = "
            xyz = fo41(rhoW2H3)
            TextBox23.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H3()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H3"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = mW1H3 : rhoW1i = rhoW1H3    'kg/s und kg/m^3
        mWD1i = 0.0#
        rhoWD1i = 0.0#
        mD1i = 0.0#
        rhoD1i = 0.0#
        'Durch Schreiber:
        mW2i = mW2H3 : rhoW2i = rhoW2H3    'kg/s und kg/m^3
        mD2i = 0.0#
        rhoD2i = 0.0#
        tWi = t    'Wassertemperatur
        tWDi = 0.0#
        tDi = 0.0#
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

9000:
        'Heizeinwirkung_4:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Aufheizung des zirkulierenden Anlageninhalts bei verhinderter Wärmeabfuhr H4"
        LastfallBildLaden(Programmdatei & "H4.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then QH = -1000 : GoTo 9040
        QH = CSng(xyz)    'Wärmeleistung in W
9040:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then tmax = -1000 : GoTo 9041
        tmax = CSng(xyz)    'max. Wasserinnentemperatur in °C
9041:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then mZ = -1000 : GoTo 9042
        mZ = CSng(xyz)    'Wasserzufluss in kg/s
9042:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle rhoD1P oder mW1P > 0 diese
        'Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mW1H4 = -1000#    'Massestrom kg/s
        rhoW1H4 = -1000#    'Dichte in kg/m^3
        mW2H4 = -1000#    'Massestrom kg/s
        rhoW2H4 = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""
        If QH < 0 Then ooo = "Wärmeleistung QH!" : GoTo 46
        If tmax < 0 Then ooo = "Temperatur tmax falsch!" : GoTo 46
        If mZ < 0 Then ooo = "Wasserzufluss mZ falsch!" : GoTo 46
        If V > 2 Then ooo = "Variante V > 2 unzulässig!" : Beep() : GoTo 46

        If V = 1 Then p = pA1 Else p = pA2
        tS = TSF(p)
        If tmax > tS Then ooo = "Lastfall H4 unzutreffend!" : Beep() : GoTo 46

        ' The flow uses QH as in H1, but with properties at 0.37 * tmax + 8 instead of tmax.
        t = 0.37 * tmax + 8
        'Dichte rhoW:
        rhoW = rhoWF(t)
        'DVDT bestimmen:
        DVDT = DVDTF(t)    'DVDTF(t) ist Funktion
        'DVDT ist die volumetrische Ausdehnungszahl von Wasser (1/m^3), die aus der Wasserdichte berechnet werden kann.
        'cW (J/kg*K) ist Wärmekapazität bei isotherme Zustandsänderung:
        cW = CWF(t)    'Funktion
        'Wasserausdehnung zu Beginn der Erwärmung:
        m = rhoW * DVDT * QH / cW    'kg/s

        'Abblasemenge des SV1:
        If V = 1 Then
            'Strang 1:
            'Wassermassestrom am SV1:
            mW1H4 = m : rhoW1H4 = rhoW
        Else
            'Strang 2:
            'Wassermassestrom am SV2:
            mW2H4 = m : rhoW2H4 = rhoW
        End If

        'Bildschirmausgabe Berechnung:
        'falls Abblasung vorliegt:
        'Strang 1:
        If mW1H4 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H4: = "
            xyz = fo34(mW1H4)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoW1H4: = "
            xyz = fo41(rhoW1H4)
            TextBox39.Text = xyz
        End If
        'Strang 1 und 2:
        If mW2H4 > -1000 Then
            TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H4: = "
            xyz = fo34(mW2H4)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoW2H4: = "
            xyz = fo41(rhoW2H4)
            TextBox23.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H4()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H4"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = mW1H4 : rhoW1i = rhoW1H4    'kg/s und kg/m^3
        mWD1i = 0.0#
        rhoWD1i = 0.0#
        mD1i = 0.0#
        rhoD1i = 0.0#
        'Durch Schreiber:
        mW2i = mW2H4 : rhoW2i = rhoW2H4    'kg/s und kg/m^3
        mD2i = 0.0#
        rhoD2i = 0.0#
        tWi = t    'Wassertemperatur
        tWDi = 0.0#
        tDi = 0.0#
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

10000:
        'Heizeinwirkung_5:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Aufheizung des zirkulierenden Anlageninhalts bei verhinderter Wärmeabfuhr H5"
        LastfallBildLaden(Programmdatei & "H5.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then tH = -1000 : GoTo 10089
        tH = CSng(xyz)    'Temperatur in °C
10089:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then A1s = -1000 : GoTo 10090
        A1s = CSng(xyz)    'Heizfläche A' mit Wärmedurchgangskoeffizient k' in m^2
10090:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then k1s = -1000 : GoTo 10091
        k1s = CSng(xyz)    'Wärmedurchgangskoeffizient k' mit Heizfläche A' in W/(m^2 * K)
10091:
        xyz = TextBox30.Text
        If Not IsNumeric(xyz) Then mZ = -1000 : GoTo 10092
        mZ = CSng(xyz)    'Wasserzufluss in kg/s
10092:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle rhoD1P oder mW1P > 0 diese
        'Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mW1H5 = -1000#    'Massestrom kg/s
        rhoW1H5 = -1000#    'Dichte in kg/m^3
        mW2H5 = -1000#    'Massestrom kg/s
        rhoW2H5 = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""
        If tH < 0 Then ooo = "Temperatur tH falsch!" : GoTo 46
        If A1s < 0 Then ooo = "Heizfläche A' falsch!" : GoTo 46
        If k1s < 0 Then ooo = "Wärmedurchgangskoeffizient k' falsch!" : GoTo 46
        If mZ < 0 Then ooo = "Wasserzufluss mZ falsch!" : GoTo 46
        If V > 2 Then ooo = "Variante V > 2 unzulässig!" : Beep() : GoTo 46

        If V = 1 Then p = pA1 Else p = pA2
        tS = TSF(p)
        If tH > tS Then ooo = "Lastfall H5 unzutreffend!" : Beep() : GoTo 46

        t = 0.37 * tH + 8
        'Dichte rhoW:
        rhoW = rhoWF(t)
        'DVDT bestimmen:
        DVDT = DVDTF(t)    'DVDTF(t) ist Funktion
        'DVDT ist die volumetrische Ausdehnungszahl von Wasser (1/m^3), die aus der Wasserdichte berechnet werden kann.
        'cW (J/kg*K) ist Wärmekapazität bei isotherme Zustandsänderung:
        cW = CWF(t)    'Funktion
        'Wasserausdehnung zu Beginn der Erwärmung:
        m = (1 - Math.Exp(-k1s * A1s / mZ / cW))
        ' m holds intermediate values here. Example: k1s * A1s / (mZ * cW) = 1 gives 1 - e^-1 =
        ' 0.632 and 1 / 0.632 - 0.5 = 1.082, so the flow is rhoW * DVDT * (tH - t) * mZ / 1.082.
        m = 1 / m - 0.5
        m = rhoW * DVDT * (tH - t) * mZ / m

        If V = 1 Then
            'Strang 1:
            'Wassermassestrom am SV1:
            mW1H5 = m : rhoW1H5 = rhoW
        Else
            'Strang 2:
            'Wassermassestrom am SV2:
            mW2H5 = m : rhoW2H5 = rhoW
        End If


        'Bildschirmausgabe Berechnung:
        'falls Abblasung vorliegt:
        'Strang 1:
        If mW1H5 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H5: = "
            xyz = fo34(mW1H5)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoW1H5: = "
            xyz = fo41(rhoW1H5)
            TextBox39.Text = xyz
        End If
        'Strang 1 und 2:
        If mW2H5 > -1000 Then
            TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H5: = "
            xyz = fo34(mW2H5)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoW2H5: = "
            xyz = fo41(rhoW2H5)
            TextBox23.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H5()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H5"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = mW1H5 : rhoW1i = rhoW1H5    'kg/s und kg/m^3
        mWD1i = 0.0#
        rhoWD1i = 0.0#
        mD1i = 0.0#
        rhoD1i = 0.0#
        'Durch Schreiber:
        mW2i = mW2H5 : rhoW2i = rhoW2H5    'kg/s und kg/m^3
        mD2i = 0.0#
        rhoD2i = 0.0#
        tWi = t    'Wassertemperatur
        tWDi = 0.0#
        tDi = 0.0#
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

11000:
        'Heizeinwirkung_6:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Aufheizung des zirkulierenden Anlageninhalts bei verhinderter Wärmeabfuhr H6"
        LastfallBildLaden(Programmdatei & "H6.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then tH = -1000 : GoTo 11094
        tH = CSng(xyz)    'Temperatur in °C
11094:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then A1s = -1000 : GoTo 11095
        A1s = CSng(xyz)    'Heizfläche A' mit Wärmedurchgangskoeffizient k' in m^2
11095:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then k1s = -1000 : GoTo 11096
        k1s = CSng(xyz)    'Wärmedurchgangskoeffizient k' mit Heizfläche A' in W/(m^2 * K)
11096:
        xyz = TextBox30.Text
        If Not IsNumeric(xyz) Then mH = -1000 : GoTo 11097
        mH = CSng(xyz)    'Heizmedienstrom
11097:
        xyz = TextBox20.Text
        If Not IsNumeric(xyz) Then HMED = -1000 : GoTo 11098
        HMED = CInt(xyz)    'Art des Heizmediums (1 = Wasserheizung; 2 = Zirkulationsheizung)
11098:
        xyz = TextBox31.Text
        If Not IsNumeric(xyz) Then cH = -1000 : GoTo 11099
        cH = CSng(xyz)    'Wärmekapazität des Heizmediums in J/(kg * K)
11099:
        xyz = TextBox32.Text
        If Not IsNumeric(xyz) Then mZ = -1000 : GoTo 11100
        mZ = CSng(xyz)    'Wasserzufluss in kg/s
11100:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle rhoD1P oder mW1P > 0 diese
        'Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mW1H6 = -1000#    'Massestrom kg/s
        rhoW1H6 = -1000#    'Dichte in kg/m^3
        mW2H6 = -1000#    'Massestrom kg/s
        rhoW2H6 = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""

        If tH < 0 Then ooo = "Temperatur tH falsch!" : GoTo 46
        If A1s < 0 Then ooo = "Heizfläche A' falsch!" : GoTo 46
        If k1s < 0 Then ooo = "Wärmedurchgangskoeffizient k' falsch!" : GoTo 46
        If mH < 0 Then ooo = "Heizmedienstrom mH falsch!" : GoTo 46
        If HMED <> 1 And HMED <> 2 Then ooo = "Art des Heizmediums HMED falsch!" : GoTo 46
        If HMED = 2 And cH < 0 Then ooo = "Wärmekapazität cH falsch!" : GoTo 46
        If mZ < 0 Then ooo = "Wasserzufluss mZ falsch!" : GoTo 46
        ' For HMED = 1, cH is replaced by cW at tH; t is overwritten below.
        If HMED = 1 Then t = tH : cW = CWF(t) : cH = cW
        If V > 2 Then ooo = "Variante V > 2 unzulässig!" : Beep() : GoTo 46

        If V = 1 Then p = pA1 Else p = pA2
        tS = TSF(p)
        If tH > tS Then ooo = "Lastfall H6 unzutreffend!" : Beep() : GoTo 46

        CCH = mH * cH
        t = 0.37 * tH + 8
        'Dichte rhoW:
        rhoW = rhoWF(t)
        'DVDT bestimmen:
        DVDT = DVDTF(t)    'DVDTF(t) ist Funktion
        'DVDT ist die volumetrische Ausdehnungszahl von Wasser (1/m^3), die aus der Wasserdichte berechnet werden kann.
        'cW (J/kg*K) ist Wärmekapazität bei isotherme Zustandsänderung:
        cW = CWF(t)    'Funktion
        ' CCZ uses cW at the property temperature.
        CCZ = mZ * cW
        ' An exact equality selects the limit form of PHI. For example, CCZ = CCH = 4200 with k1s
        ' * A1s = 4200 gives PHI = 0.5. PHI then takes the place of the 1 - exp term of H5.
        If CCZ = CCH Then
            PHI = k1s * A1s / (CCZ + k1s * A1s)
        Else
            m = (1 / CCH - 1 / CCZ) * k1s * A1s
            m = Math.Exp(m)
            PHI = (1 - m) / (1 - CCZ / CCH * m)
        End If
        'Wasserausdehnung zu Beginn der Erwärmung:
        m = ( _
        rhoW * DVDT * (tH - t) * mZ / (1 / PHI - 0.5))

        If V = 1 Then
            'Strang 1:
            'Wassermassestrom am SV1:
            mW1H6 = m : rhoW1H6 = rhoW
        Else
            'Strang 2:
            'Wassermassestrom am SV2:
            mW2H6 = m : rhoW2H6 = rhoW
        End If


        'Bildschirmausgabe Berechnung:
        'falls Abblasung vorliegt:
        'Strang 1:
        If mW1H6 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H6: = "
            xyz = fo34(mW1H6)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoW1H6: = "
            xyz = fo41(rhoW1H6)
            TextBox39.Text = xyz
        End If
        'Strang 1 und 2:
        If mW2H6 > -1000 Then
            TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H6: = "
            xyz = fo34(mW2H6)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoW2H6: = "
            xyz = fo41(rhoW2H6)
            TextBox23.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H6()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H6"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = mW1H6 : rhoW1i = rhoW1H6    'kg/s und kg/m^3
        mWD1i = 0.0#
        rhoWD1i = 0.0#
        mD1i = 0.0#
        rhoD1i = 0.0#
        'Durch Schreiber:
        mW2i = mW2H6 : rhoW2i = rhoW2H6    'kg/s und kg/m^3
        mD2i = 0.0#
        rhoD2i = 0.0#
        tWi = t    'Wassertemperatur
        tWDi = 0.0#
        tDi = 0.0#
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

12000:
        'Heizeinwirkung_7, Heizeinwirkung Verdampfen von Behälterinhalt im Unterteilstrang bei abgesperrtem Zulauf:
        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Verdampfen des abgesperrten Behälterinhalts H7"
        LastfallBildLaden(Programmdatei & "H7.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then QH = -1000 : GoTo 12101
        QH = CSng(xyz)    'Wärmeleistung in W
12101:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle
        'rhoD1P oder mW1P > 0 diese Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mWD1H7 = -1000#    'Massestrom kg/s
        rhoWD1H7 = -1000#    'Dichte kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""

        If QH < 0 Then ooo = "Wärmeleistung QH falsch!" : GoTo 46
        ' Only V = 1 is allowed, and the evaporation pressure is pA1.
        If V > 1 Then ooo = "Variante V > 1 unzulässig!" : Beep() : GoTo 46

        'p Druck im Verdampfer (MPa):
        p = pA1    'MPa
        tS = TSF(p)
        'tS Sattwassertemperatur beim Verdampfungsdruck:
        'rhoS Dichte von Sattdampf beim Verdampfungsdruck (kg/m^3):
        rhoS = rhoSF(p)
        'Abblasemassestrom aus dem Druckbehälter:
        t = tS
        'Verdampfungsenthalpiedifferenz bei der Sattwassertemperatur tS:
        DhV = DhVF(t)
        ' All of QH evaporates water at tS, so the flow is inversely proportional to DhV.
        mWD1H7 = QH / DhV    'kg/s
        rhoWD1H7 = rhoS    'kg/m^3

        'Bildschirmausgabe Berechnung:
        If mWD1H7 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H7: = "
            xyz = fo34(mWD1H7)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoWD1H7: = "
            xyz = fo23(rhoWD1H7)
            TextBox39.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H7()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H7"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = 0.0# : rhoW1i = 0.0#
        mWD1i = mWD1H7 : rhoWD1i = rhoWD1H7
        mD1i = 0.0# : rhoD1i = 0.0#
        'Durch Schreiber:
        mW2i = 0.0# : rhoW2i = 0.0#
        mD2i = 0.0# : rhoD2i = 0.0#
        tWi = 0.0#
        ' t is tS here.
        tWDi = t    'Sattwassertemperatur beim Verdampfungsdruck
        tDi = 0.0#
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

13000:
        'Heizeinwirkung_8, Heizeinwirkung Oberteilstrang bei abgesperrten Eintritt
        '(Verdampfen von Behälterinhalt):

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Verdampfen des abgesperrten Behälterinhalts H8"
        LastfallBildLaden(Programmdatei & "H8.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then tH = -1000 : GoTo 13105
        tH = CSng(xyz)    'Temperatur in °C
13105:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then A2s = -1000 : GoTo 13111
        A2s = CSng(xyz)    'Heizfläche A'' in m^2
13111:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then k2s = -1000 : GoTo 13112
        k2s = CSng(xyz)    'Wärmedurchgangskoeffizient k'' in W/(m^2 * K)
13112:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle
        'rhoD1P oder mW1P > 0 diese Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mWD1H8 = -1000#    'Massestrom kg/s
        rhoWD1H8 = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""
        If tH < 0 Then ooo = "Temperatur tH falsch!" : GoTo 46
        If A2s < 0 Then ooo = "Heizfläche A'' falsch!" : GoTo 46
        If k2s < 0 Then ooo = "Wärmedurchgangskoeffizient k'' falsch!" : GoTo 46
        If V > 1 Then ooo = "Variante V > 1 unzulässig!" : Beep() : GoTo 46

        p = pA1
        ' Unlike H1 to H6, this case needs tH at or above tS; tH = tS gives zero flow.
        tS = TSF(p)
        'tS Sattwassertemperatur beim Verdampfungsdruck:
        If tH < tS Then ooo = "Lastfall H8 unzutreffend!" : Beep() : GoTo 46
        rhoS = rhoSF(p)
        ' The flow below is k2s * A2s * (tH - tS) / DhV. Example: k2s * A2s = 1000, tH - tS = 20
        ' and DhV = 2000 give 10.
        t = tS
        'Verdampfungsenthalpiedifferenz bei der Sattwassertemperatur tS:
        DhV = DhVF(t)
        'Abblasemassestrom bei verhinderter Dampfabfuhr im Bereich des oberen Volumens des Druckbehälters:
        mWD1H8 = k2s * A2s / DhV * (tH - tS)    'kg/s

        'Dichte im oberen Bereich des Druckbehälters:
        rhoWD1H8 = rhoS    'kg/m^3

        'Bildschirmausgabe Berechnung:
        If mWD1H8 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H8: = "
            xyz = fo34(mWD1H8)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoWD1H8: = "
            xyz = fo23(rhoWD1H8)
            TextBox39.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H8()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H8"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = 0.0# : rhoW1i = 0.0#
        mWD1i = mWD1H8 : rhoWD1i = rhoWD1H8
        mD1i = 0.0# : rhoD1i = 0.0#
        'Durch Schreiber:
        mW2i = 0.0# : rhoW2i = 0.0#
        mD2i = 0.0# : rhoD2i = 0.0#
        tWi = 0.0#
        tWDi = t    'Sattwassertemperatur beim Verdampfungsdruck
        tDi = 0.0#
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

14000:
        'Heizeinwirkung_9, Heizeinwirkung Oberteilstrang bei abgesperrten Eintritt
        '(Verdampfen von Behälterinhalt):

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Verdampfen des abgesperrten Behälterinhalts H9"
        LastfallBildLaden(Programmdatei & "H9.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then tH = -1000 : GoTo 14113
        tH = CSng(xyz)    'Temperatur in °C
14113:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then A2s = -1000 : GoTo 14114
        A2s = CSng(xyz)    'Heizfläche A'' in m^2
14114:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then k2s = -1000 : GoTo 14115
        k2s = CSng(xyz)    'Wärmedurchgangskoeffizient k'' in W/(m^2 * K)
14115:
        xyz = TextBox30.Text
        If Not IsNumeric(xyz) Then mH = -1000 : GoTo 14116
        mH = CSng(xyz)    'Heizmedienstrom in kg/s
14116:
        xyz = TextBox20.Text
        If Not IsNumeric(xyz) Then HMED = -1000 : GoTo 14117
        HMED = CInt(xyz)    'Art des Heizmediums (1 oder 2)
14117:
        xyz = TextBox31.Text
        If Not IsNumeric(xyz) Then cH = -1000 : GoTo 14118
        cH = CSng(xyz)    'Wärmekapazität des Heizmediums in J/(kg * K)
14118:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im Falle rhoD1P oder mW1P > 0 diese
        'Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mWD1H8 = -1000#    'Massestrom kg/s
        rhoWD1H8 = -1000#    'Dichte in kg/m^3

        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""

        If tH < 0 Then ooo = "Temperatur tH falsch!" : GoTo 46
        If A2s < 0 Then ooo = "Heizfläche A'' falsch!" : GoTo 46
        If k2s < 0 Then ooo = "Wärmedurchgangskoeffizient k'' falsch!" : GoTo 46
        If mH < 0 Then ooo = "Heizmedienstrom mH falsch!" : GoTo 46
        If HMED <> 1 And HMED <> 2 Then ooo = "Art des Heizmediums HMED falsch!" : GoTo 46
        If HMED = 2 And cH < 0 Then ooo = "Wärmekapazität cH falsch!" : GoTo 46
        ' For HMED = 1, cH is replaced by cW at tH.
        If HMED = 1 Then t = tH : cW = CWF(t) : cH = cW
        If V > 1 Then ooo = "Variante V > 1 unzulässig!" : Beep() : GoTo 46

        'CCH (J/(K*s)) sind die Aufheizkoeffizienten:
        CCH = mH * cH

        p = pA1
        tS = TSF(p)
        'tS Sattwassertemperatur beim Verdampfungsdruck:
        If tH < tS Then ooo = "Lastfall H9 unzutreffend!" : Beep() : GoTo 46
        rhoS = rhoSF(p)
        t = tS
        'Verdampfungsenthalpiedifferenz bei der Sattwassertemperatur tS:
        DhV = DhVF(t)
        ' This is H8 with the heat limited by CCH: the factor (1 - exp(-k2s * A2s / CCH)) is 0.632
        ' when k2s * A2s = CCH.
        mWD1H9 = CCH / DhV * (tH - tS) * (1 - Math.Exp(-k2s * A2s / CCH))

        'Dichte im oberen Bereich des Druckbehälters:
        rhoWD1H9 = rhoS    'kg/m^3

        'Bildschirmausgabe Berechnung:
        If mWD1H9 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H9: = "
            xyz = fo34(mWD1H9)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoWD1H9: = "
            xyz = fo23(rhoWD1H9)
            TextBox39.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H9()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H9"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = 0.0# : rhoW1i = 0.0#
        mWD1i = mWD1H9 : rhoWD1i = rhoWD1H9
        mD1i = 0.0# : rhoD1i = 0.0#
        'Durch Schreiber:
        mW2i = 0.0# : rhoW2i = 0.0#
        mD2i = 0.0# : rhoD2i = 0.0#
        tWi = 0.0#
        tWDi = t    'Sattwassertemperatur beim Verdampfungsdruck
        tDi = 0.0#
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

15000:
        'Heizeinwirkung_10:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Aufheizen/Verdampfen des Behälterinhalts bei konstanter Zuströmung H10"
        LastfallBildLaden(Programmdatei & "H10.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then QH = -1000 : GoTo 15030
        QH = CSng(xyz)    'Wärmeleistung in W
15030:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then mZ = -1000 : GoTo 15045
        mZ = CSng(xyz)    'Wasserzufluss in kg/s
15045:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then tZ = -1000 : GoTo 15047
        tZ = CSng(xyz)    'Wassertemperatur in °C
15047:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im
        'Falle rhoD1P oder mW1P > 0 diese Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mWD1H10 = -1000#    'Massestrom kg/s
        rhoWD1H10 = -1000#    'Dichte in kg/m^3
        mW1H10 = -1000#    'Massestrom kg/s
        rhoW1H10 = -1000#    'Dichte in kg/m^3
        mW2H10 = -1000#    'Massestrom kg/s
        rhoW2H10 = -1000#    'Dichte in kg/m^3

        'SiedeThermometer, dient dazu, dass Massestrom am SV erst geprüft werden kann!
        tHSS = 0.0#    '(Grad Celcius) bei Aufheizung im Oberteilstrang.
        ' Both are reset so that a temperature not reached on the path taken is stored as 0.
        tHS = 0.0#    'Temperatur (Grad Celcius) wo das Medium im unteren Volumen beim Aufsieden bei der Aufheizung verharrt. In der Regel wird das untere Volumen eines _Strang-Behälters auf die Sattwassertemp. beim Verdampfungsdruck vom oberen Volumen aufgeheizt.


        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""
        If QH < 0 Then ooo = "Wärmeleistung QH falsch!" : GoTo 46
        If tZ < 0 Then ooo = "Wassertemperatur tZ falsch!" : GoTo 46
        If mZ < 0 Then ooo = "Wasserzufluss mZ falsch!" : GoTo 46
        ' Only V = 1 and V = 2 are handled, and boiling is possible only for V = 1.
        If V > 2 Then ooo = "Variante V > 2 unzulässig!" : Beep() : GoTo 46

        If V = 1 Then p = pA1 Else p = pA2
        tS = TSF(p)
        'Ausbleibende Siedebeginntemperatur bei der Aufheizung feststellen: Wenn im Zustrom bereits Wasserdampf vorliegt, wird das angespeiste Wasser überhitzt
        CCZ = mZ * 4200
        '(Grad Celcius) Anpeilen der Siedebeginntemperaturstelle
        t = tZ + QH / CCZ
        ' t is the outlet temperature if all the heat warmed the inflow, using a fixed 4200 as
        ' specific heat. Example: mZ = 1 and QH = 210000 give tZ + 50. Above tS, only V = 1
        ' continues, into the boiling branch.
        If t > tS Then
            If V = 1 Then GoTo 15003
            ooo = "Wasserdampfbildung! Variante V = 2 unzulässig!" : Beep() : GoTo 46
        End If
        ' Without boiling, the whole inflow mZ reaches SV1 as water at t.
        If V = 1 Then
            'Strang 1:
            'bis Siedebeginn:
            rhoW = rhoWF(t)
            mW1H10 = mZ : rhoW1H10 = rhoW
            tHS = t
            GoTo 15019
        End If
        'Strang 2:
        'bis Siedebeginn:
        t = tZ
        ' For V = 2 the density is taken at tZ, not at the heated temperature.
        rhoW = rhoWF(t)
        mW2H10 = mZ : rhoW2H10 = rhoW
        tHS = t
        GoTo 15019
15003:
        'ab Siedebeginn:
        t = tS
        DhV = DhVF(t)    'in (kJ/kg)
        rhoS = rhoSF(p)

        ' cW is taken at the mean of tZ and tS.
        t = 0.5 * (tZ + tS)
        cW = CWF(t)    'Wärmekapazität von Wasser (J/kg*°C)
        ' The heat left after warming mZ from tZ to tS produces steam. Example: QH = 500000 with
        ' mZ * cW * (tS - tZ) = 420000 leaves 80000, which is divided by DhV.
        m = (QH - mZ * cW * (tS - tZ)) / DhV    '(kg/s)

        'Massenstrom bei Sattdampfbildung:
        mWD1H10 = m : rhoWD1H10 = rhoS
        ' When the steam flow m reaches mZ, no water remains and mW1H10 stays -1000. Otherwise the
        ' rest, mZ - m, leaves as water at tS.
        tHSS = tS
        'falls Siedebeginn nach Wassereinschuss beginnt:
        If m >= mZ Then GoTo 15019
        'Wassermassestrom am SV1:
        mW1H10 = mZ - m
        t = tS
        rhoW = rhoWF(t)
        rhoW1H10 = rhoW
        tHS = t

15019:
        'Bildschirmausgabe Berechnung:
        'Strang 1:
        If mWD1H10 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H10: = "
            xyz = fo34(mWD1H10)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoWD1H10: = "
            xyz = fo23(rhoWD1H10)
            TextBox39.Text = xyz
        End If
        If mW1H10 > -1000 Then
            TextBox16.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H10: = "
            xyz = fo34(mW1H10)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoW1H10: = "
            xyz = fo41(rhoW1H10)
            TextBox23.Text = xyz
        End If
        'Strang 2:
        If mW2H10 > -1000 Then
            TextBox18.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H10: = "
            xyz = fo34(mW2H10)
            TextBox21.Text = xyz
            TextBox25.Text = "Dichte in kg/m^3: rhoW2H10: = "
            xyz = fo41(rhoW2H10)
            TextBox26.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H10()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H10"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = mW1H10 : rhoW1i = rhoW1H10    'kg/s und kg/m^3
        mWD1i = mWD1H10 : rhoWD1i = rhoWD1H10    'kg/s und kg/m^3
        mD1i = 0.0# : rhoD1i = 0.0#    'kg/s und kg/m^3
        'Durch Schreiber:
        mW2i = mW2H10 : rhoW2i = rhoW2H10    'kg/s und kg/m^3
        mD2i = 0.0# : rhoD2i = 0.0#    'kg/s und kg/m^3
        tWi = tHS    'Wassertemperatur im oberen Volumen bei Siedebeginn
        tWDi = tHSS    'Wassertemperatur im oberen Volumen bei Siedebeginn
        tDi = 0.0#    'bei _Strang 1, V = 1
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

16000:
        'Heizeinwirkung_11:

        TextBox130.Text = ""
        ooo = ""
        oo = ""
        TextBox24.Text = "Modul 2: Aufheizen/Verdampfen des Behälterinhalts bei konstanter Zuströmung H11"
        LastfallBildLaden(Programmdatei & "H11.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then tH = -1000 : GoTo 16049
        tH = CSng(xyz)    'Temperatur in °C
16049:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then AG = -1000 : GoTo 16052
        AG = CSng(xyz)    'Gesamteintragungsheizfläche in m^2
16052:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then k1s = -1000 : GoTo 16053
        k1s = CSng(xyz)    'Wärmedurchgangskoeffizient k' in W/(m^2 * K)
16053:
        xyz = TextBox30.Text
        If Not IsNumeric(xyz) Then k2s = -1000 : GoTo 16054
        k2s = CSng(xyz)    'Wärmedurchgangskoeffizient k'' in W/(m^2 * K)
16054:
        xyz = TextBox20.Text
        If Not IsNumeric(xyz) Then mZ = -1000 : GoTo 16055
        mZ = CSng(xyz)    'Wasserzufluss in kg/s
16055:
        xyz = TextBox31.Text
        If Not IsNumeric(xyz) Then tZ = -1000 : GoTo 16056
        tZ = CSng(xyz)    'Wassertemperatur in °C
16056:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im
        'Falle rhoD1P oder mW1P > 0 diese Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mWD1H11 = -1000#    'Massestrom kg/s
        rhoWD1H11 = -1000#    'Dichte in kg/m^3
        mW1H11 = -1000#    'Massestrom kg/s
        rhoW1H11 = -1000#    'Dichte in kg/m^3
        mW2H11 = -1000#    'Massestrom kg/s
        rhoW2H11 = -1000#    'Dichte in kg/m^3

        'SiedeThermometer, dient dazu, dass Massestrom am SV erst geprüft werden kann!
        tHSS = 0.0#    '(Grad Celcius) bei Aufheizung im Oberteilstrang.
        tHS = 0.0#    'Temperatur (Grad Celcius) wo das Medium im unteren Volumen beim Aufsieden bei der Aufheizung verharrt.In der Regel wird das untere Volumen eines _Strang-Behälters auf die Sattwassertemp. beim Verdampfungsdruck vom oberen Volumen aufgeheizt.


        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""
        If tH < 0 Then ooo = "Temperatur tH falsch!" : GoTo 46
        If AG < 0 Then ooo = "Heizfläche AG falsch!" : GoTo 46
        If k1s < 0 Then ooo = "Wärmedurchgangskoeffizient k' falsch!" : GoTo 46
        If k2s < 0 Then ooo = "Wärmedurchgangskoeffizient k'' falsch!" : GoTo 46
        If tZ < 0 Then ooo = "Wassertemperatur tZ falsch!" : GoTo 46
        If mZ < 0 Then ooo = "Wasserzufluss mZ falsch!" : GoTo 46
        If V > 2 Then ooo = "Variante V > 2 unzulässig!" : Beep() : GoTo 46
        ' tH must be above tZ for the logarithm and exponential terms below to describe heating.
        If tH <= tZ Then ooo = "Lastfall H11 unzutreffend!" : Beep() : GoTo 46

        If V = 1 Then p = pA1 Else p = pA2
        tS = TSF(p)
        'Ausbleibende Siedebeginntemperatur bei der Aufheizung feststellen: Wenn im Zustrom bereits Wasserdampf vorliegt, wird das angespeiste Wasser überhitzt
        CCZ = mZ * 4200
        '(Grad Celcius) Anpeilen der Siedebeginntemperaturstelle
        t = tH - (tH - tZ) * Math.Exp(-k1s * AG / CCZ)
        ' t is the inflow heated over all of AG at constant tH, with 4200 as specific heat.
        ' Example: k1s * AG / CCZ = 1, tH = 200 and tZ = 20 give 200 - 180 * 0.368 = 133.8.
        If t > tS Then
            If V = 1 Then GoTo 16003
            ooo = "Wasserdampfbildung! Variante V = 2 unzulässig!" : Beep() : GoTo 46
        End If
        If V = 1 Then
            'Strang 1:
            'bis Siedebeginn:
            rhoW = rhoWF(t)
            mW1H11 = mZ : rhoW1H11 = rhoW
            tHS = t
            GoTo 16019
        End If
        'Strang 2:
        'bis Siedebeginn:
        t = tZ
        rhoW = rhoWF(t)
        mW2H11 = mZ : rhoW2H11 = rhoW
        tHS = t
        GoTo 16019
16003:
        'ab Siedebeginn:
        t = tS
        DhV = DhVF(t)    'in (kJ/kg)
        rhoS = rhoSF(p)

        ' cW is taken at the mean of tZ and tS.
        t = 0.5 * (tZ + tS)
        cW = CWF(t)    'Wärmekapazität von Wasser (J/kg*°C)
        'Aufteilung der Gesamtheizfläche in A1s und A2s:
        A1s = mZ * cW / k1s * Math.Log((tH - tZ) / (tH - tS))
        ' A1s above is the area needed to bring mZ from tZ to tS. Here t lies between tS and tH,
        ' so tH > tS and the log argument is above 1. Example: tH = 200, tZ = 20 and tS = 150 give
        ' ln(180 / 50) = 1.28. The rest of AG evaporates water with k2s.
        A2s = AG - A1s
        ' The flow m is converted to steam at tS by DhV; a negative A2s gives a negative m.
        m = k2s * A2s / DhV * (tH - tS)    '(kg/s)

        'Massenstrom bei Sattdampfbildung:
        mWD1H11 = m : rhoWD1H11 = rhoS
        tHSS = tS
        'falls Siedebeginn nach Wassereinschuss beginnt:
        If m >= mZ Then GoTo 16019
        'Wassermassestrom am SV1:
        mW1H11 = mZ - m
        t = tS
        rhoW = rhoWF(t)
        rhoW1H11 = rhoW
        tHS = t

16019:
        'Bildschirmausgabe Berechnung:
        'Strang 1:
        If mWD1H11 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H11: = "
            xyz = fo34(mWD1H11)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoWD1H11: = "
            xyz = fo23(rhoWD1H11)
            TextBox39.Text = xyz
        End If
        If mW1H11 > -1000 Then
            TextBox16.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H11: = "
            xyz = fo34(mW1H11)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoW1H11: = "
            xyz = fo41(rhoW1H11)
            TextBox23.Text = xyz
        End If
        'Strang 2:
        If mW2H11 > -1000 Then
            TextBox18.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H11: = "
            xyz = fo34(mW2H11)
            TextBox21.Text = xyz
            TextBox25.Text = "Dichte in kg/m^3: rhoW2H11: = "
            xyz = fo41(rhoW2H11)
            TextBox26.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H11()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H11"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = mW1H11 : rhoW1i = rhoW1H11    'kg/s und kg/m^3
        mWD1i = mWD1H11 : rhoWD1i = rhoWD1H11    'kg/s und kg/m^3
        mD1i = 0.0# : rhoD1i = 0.0#    'kg/s und kg/m^3
        'Durch Schreiber:
        mW2i = mW2H11 : rhoW2i = rhoW2H11    'kg/s und kg/m^3
        mD2i = 0.0# : rhoD2i = 0.0#    'kg/s und kg/m^3
        tWi = tHS    'Wassertemperatur im oberen Volumen bei Siedebeginn
        tWDi = tHSS    'Wassertemperatur im oberen Volumen bei Siedebeginn
        tDi = 0.0#    'bei _Strang 1, V = 1
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

17000:
        'Heizeinwirkung_12:

        TextBox130.Text = ""
        ooo = ""
        oo = ""

        TextBox24.Text = "Modul 2: Aufheizen/Verdampfen des Behälterinhalts bei konstanter Zuströmung H12"
        LastfallBildLaden(Programmdatei & "H12.jpg")
        PictureBox1.Visible = True

        If File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo 46

        'Behälterdaten laden
        LADEN_Behaelter()

        'Eingabedaten holen:
        'Randbedingungen:
        xyz = TextBox17.Text
        If Not IsNumeric(xyz) Then tH = -1000 : GoTo 17057
        tH = CSng(xyz)    'Temperatur in °C
17057:
        xyz = TextBox19.Text
        If Not IsNumeric(xyz) Then AG = -1000 : GoTo 17058
        AG = CSng(xyz)    'Gesamteintragungsheizfläche in m^2
17058:
        xyz = TextBox29.Text
        If Not IsNumeric(xyz) Then k1s = -1000 : GoTo 17063
        k1s = CSng(xyz)    'Wärmedurchgangskoeffizient k' in W/(m^2 * K)
17063:
        xyz = TextBox30.Text
        If Not IsNumeric(xyz) Then k2s = -1000 : GoTo 17064
        k2s = CSng(xyz)    'Wärmedurchgangskoeffizient k'' in W/(m^2 * K)
17064:
        xyz = TextBox20.Text
        If Not IsNumeric(xyz) Then mZ = -1000 : GoTo 17065
        mZ = CSng(xyz)    'Wasserzufluss in kg/s
17065:
        xyz = TextBox31.Text
        If Not IsNumeric(xyz) Then tZ = -1000 : GoTo 17066
        tZ = CSng(xyz)    'Wassertemperatur in °C
17066:
        xyz = TextBox32.Text
        If Not IsNumeric(xyz) Then mH = -1000 : GoTo 17067
        mH = CSng(xyz)    'Heizmedienstrom in kg/s
17067:
        xyz = TextBox33.Text
        If Not IsNumeric(xyz) Then HMED = -1000 : GoTo 17068
        HMED = CInt(xyz)    'Art des Heizmediums
17068:
        xyz = TextBox34.Text
        If Not IsNumeric(xyz) Then cH = -1000 : GoTo 17069
        cH = CSng(xyz)    'Wärmekapazität des Heizmediums in J/kg*K
17069:
        'Später beim Einsatz im Programm Modul Sicherheitsventile:
        'Wenn diese Variablen auf ungleich -1000 wurden oder wenn Abblasemengen rhoD1P oder mW1P > 0 vorliegen,
        'dann "Strang schon bearbeiteten" dazwischen schalten und im
        'Falle rhoD1P oder mW1P > 0 diese Werte aufaddieren (bei V < 3 maximal 3 Stränge!)
        mWD1H12 = -1000#    'Massestrom kg/s
        rhoWD1H12 = -1000#    'Dichte in kg/m^3
        mW1H12 = -1000#    'Massestrom kg/s
        rhoW1H12 = -1000#    'Dichte in kg/m^3
        mW2H12 = -1000#    'Massestrom kg/s
        rhoW2H12 = -1000#    'Dichte in kg/m^3

        'SiedeThermometer, dient dazu, dass Massestrom am SV erst geprüft werden kann!
        tHSS = 0.0#    '(Grad Celcius) bei Aufheizung im Oberteilstrang.
        tHS = 0.0#    'Temperatur (Grad Celcius) wo das Medium im unteren Volumen beim Aufsieden bei der Aufheizung verharrt.In der Regel wird das untere Volumen eines _Strang-Behälters auf die Sattwassertemp. beim Verdampfungsdruck vom oberen Volumen aufgeheizt.


        'Eingabedatenüberprüfung:
        TextBox130.Text = ""
        ooo = ""
        oo = ""
        If tH < 0 Then ooo = "Temperatur tH falsch!" : GoTo 46
        If AG < 0 Then ooo = "Heizfläche AG falsch!" : GoTo 46
        If k1s < 0 Then ooo = "Wärmedurchgangskoeffizient k' falsch!" : GoTo 46
        If k2s < 0 Then ooo = "Wärmedurchgangskoeffizient k'' falsch!" : GoTo 46
        If mH < 0 Then ooo = "Heizmedienstrom mH falsch!" : GoTo 46
        If HMED <> 1 And HMED <> 2 Then ooo = "Art des Heizmediums HMED falsch!" : GoTo 46
        If HMED = 2 And cH < 0 Then ooo = "Wärmekapazität cH falsch!" : GoTo 46
        If mZ < 0 Then ooo = "Wasserzufluss mZ falsch!" : GoTo 46
        If tZ < 0 Then ooo = "Wassertemperatur tZ falsch!" : GoTo 46
        If HMED = 1 Then t = tH : cW = CWF(t) : cH = cW
        If V > 2 Then ooo = "Variante V > 2 unzulässig!" : Beep() : GoTo 46
        ' tH must be above tZ, as in H11.
        If tH <= tZ Then ooo = "Lastfall H12 unzutreffend!" : Beep() : GoTo 46

        'CCH (J/(K*s)) sind die Aufheizkoeffizienten:
        CCH = mH * cH

        If V = 1 Then p = pA1 Else p = pA2
        tS = TSF(p)
        'Ausbleibende Siedebeginntemperatur bei der Aufheizung feststellen: Wenn im Zustrom bereits Wasserdampf vorliegt, wird das angespeiste Wasser überhitzt
        CCZ = mZ * 4200
        ' This first estimate uses all of AG and the CCZ based on 4200; it only decides whether
        ' boiling starts.
        If CCZ = CCH Then
            PHI = k1s * AG / (CCZ + k1s * AG)
        Else
            m = (1 / CCH - 1 / CCZ) * k1s * AG
            m = Math.Exp(m)
            PHI = (1 - m) / (1 - CCZ / CCH * m)
        End If
        'Anpeilen der Siedebeginntemperaturstelle
        t = tZ + (tH - tZ) * PHI

        ' t = tZ + (tH - tZ) * PHI is the outlet temperature without boiling; above tS, only V = 1
        ' continues.
        If t > tS Then
            If V = 1 Then GoTo 17003
            ooo = "Wasserdampfbildung! Variante V = 2 unzulässig!" : Beep() : GoTo 46
        End If
        If V = 1 Then
            'Strang 1:
            'bis Siedebeginn:
            rhoW = rhoWF(t)
            mW1H12 = mZ : rhoW1H12 = rhoW
            tHS = t
            GoTo 17019
        End If
        'Strang 2:
        'bis Siedebeginn:
        t = tZ
        rhoW = rhoWF(t)
        mW2H12 = mZ : rhoW2H12 = rhoW
        tHS = t
        GoTo 17019

17003:
        'ab Siedebeginn:
        t = tS
        DhV = DhVF(t)    ' (in kJ/kg)
        rhoS = rhoSF(p)

        t = 0.5 * (tZ + tS)
        cW = CWF(t)    'Wärmekapazität von Wasser (J/kg*°C)
        ' CCZ is recomputed with cW, replacing the 4200 value for the area split below.
        CCZ = mZ * cW
        'Heizfläche A2s (m^2) stellen:
        A2s = 0.1 * AG
        ' A2s starts at 10 % of AG, and n shrinks the correction step as 0.1 / n.
        n = 1
17004:        'Iteration von A1s und A2s
        ' tHstern is the heating medium temperature after it passes A2s while evaporating water at
        ' tS.
        tHstern = tS + (tH - tS) * Math.Exp(-k2s * A2s / CCH)
        ' The heat the medium gives up on A2s, divided by DhV, is the steam flow.
        mWD = CCH / DhV * (tH - tHstern)
        A1s = AG - A2s
        'Wassertemperatur beim Siedebeginn:
        If CCZ = CCH Then
            PHI = k1s * A1s / (CCZ + k1s * A1s)
        Else

            m = (1 / CCH - 1 / CCZ) * k1s * A1s
            m = Math.Exp(m)
            PHI = (1 - m) / (1 - CCZ / CCH * m)
        End If
        ' tSo is the water temperature reached on A1s = AG - A2s, with the medium entering A1s at
        ' tHstern.
        tSo = tZ + (tHstern - tZ) * PHI    'tSo ist die Wassertemperatur am Ende der Heizfläche A1s

        'Abweichung der Siedebeginnstemperatur zur vorgesehenen wird getestet, dann falls zulässig,
        'soll die weitere Berechnung stattfinden!
        If Math.Abs(tS - tSo) < 1 / 10 Then GoTo 17008
        'Anpeilen von A2s(m^2)
        If tSo > tS Then A2s = A2s * (1 + 0.1 / n) Else A2s = A2s * (1 - 0.1 / n)
        ' The iteration converges when tSo is within 0.1 of tS. If tSo is above tS, A1s heats too
        ' much, so A2s grows; if below, A2s shrinks. The steps are 10 %, 5 %, 3.3 %, and so on, of
        ' the current A2s.
        n = n + 1
        GoTo 17004

17008:
        'Massenstrom bei Sattdampfbildung:
        mWD1H12 = mWD
        rhoWD1H12 = rhoS
        ' If mWD reaches mZ, no water remains and mW1H12 stays -1000. Otherwise mZ - mWD leaves as
        ' water at tS.
        tHSS = tS
        'falls Siedebeginn nach Wassereinschuss beginnt:
        If mWD >= mZ Then GoTo 17019
        'Wassermassestrom am SV1:
        mW1H12 = mZ - mWD
        t = tS
        rhoW = rhoWF(t)
        rhoW1H12 = rhoW
        tHS = t

17019:
        'Bildschirmausgabe Berechnung:
        'Strang 1:
        If mWD1H12 > -1000 Then
            TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H12: = "
            xyz = fo34(mWD1H12)
            TextBox38.Text = xyz
            TextBox15.Text = "Dichte in kg/m^3: rhoWD1H12: = "
            xyz = fo23(rhoWD1H12)
            TextBox39.Text = xyz
        End If
        If mW1H12 > -1000 Then
            TextBox16.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H12: = "
            xyz = fo34(mW1H12)
            TextBox40.Text = xyz
            TextBox12.Text = "Dichte in kg/m^3: rhoW1H12: = "
            xyz = fo41(rhoW1H12)
            TextBox23.Text = xyz
        End If
        'Strang 2:
        If mW2H12 > -1000 Then
            TextBox18.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H12: = "
            xyz = fo34(mW2H12)
            TextBox21.Text = xyz
            TextBox25.Text = "Dichte in kg/m^3: rhoW2H12: = "
            xyz = fo41(rhoW2H12)
            TextBox26.Text = xyz
        End If

        'Die Berechnungsergebnisse werden gespeichert!
        SPEICHERUNG_H12()

        'Zur Durchführung im Modul 1 sollen folgende Variabeln in einem seperaten Unterprogramm zur Verfügung stehen:
        'Speicherung der Daten (falls Modul 1 auf dieses UP aufbaut, können diese entfallen):
        LFi = "H12"    'Lastfallbezeichnung
        'Speicherung der Daten:
        mW1i = mW1H12 : rhoW1i = rhoW1H12    'kg/s und kg/m^3
        mWD1i = mWD1H12 : rhoWD1i = rhoWD1H12    'kg/s und kg/m^3
        mD1i = 0.0# : rhoD1i = 0.0#    'kg/s und kg/m^3
        'Durch Schreiber:
        mW2i = mW2H12 : rhoW2i = rhoW2H12    'kg/s und kg/m^3
        mD2i = 0.0# : rhoD2i = 0.0#    'kg/s und kg/m^3
        tWi = tHS  'Wassertemperatur im oberen Volumen bei Siedebeginn
        tWDi = tHSS    'Wassertemperatur im oberen Volumen bei Siedebeginn
        tDi = 0.0#    'bei _Strang 1, V = 1
        Di = 0    'Beginn Strang 1, V = 1

        TextBox130.Text = "Berechnung und Speicherung sind abgeschlossen!"
        Beep()

        GoTo 46

46:
        'Ausgabe von Fehlermeldungen und ähnlichen wichtigen Vorkommnissen:
        If ooo <> "" Then TextBox130.Text = ooo : Beep()

    End Sub

End Class
End Namespace
