Option Strict Off
Option Explicit On
Imports System.IO

Namespace Programm
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Modul 2"

#Region "Membervariablen Modul 2"

    ''''Variablendeklaration 
    ' Gemessene oder zu berechnende Größen in der folgenden Reihenfolge:
    '------------------------------------------------------------------------------------------
    ' G1*    : Zuströmung von Wasser durch ungeregelte Pumpenförderung
    ' G2*    : Aufheizung des abgesperrten Behälterinhalts
    ' G3*    : Aufheizung des totsträngig angeschlossenen Wärmebereitstellers
    ' G4*    : Verdampfen des abgesperrten Behälterinhalts
    ' G5*    : Zuströmung von Wasser durch ungeregeltes Stellventil
    ' G6*    : Zuströmung von Dampf durch ungeregeltes Stellventil
    ' G7*    : Zuströmung von Druckmedium durch ungeregeltes Druckminderventil
    ' G8*    : Zuströmung von Wasser durch Rohrbruch
    ' G9*    : Aufheizung des abgesperrten Behälterinhalt S.172 Block 4
    ' G10     : Aufheizung des abgesperrten Behälterinhalts S.172 Block am Wärmetauscher
    ' G10*    : Aufheizung des abgesperrten Behälterinhalts S.174 Block am Wärmetauscher 3
    ' G10*    : verhinderter Wärmeabfuhr Model S.185 Block 4
    ' G11     : verhinderter Wärmeabfuhr bei Aufheizen des zirkulierenden Anlageninhalts S.186 
    ' G11*    : Verdampfen des abgesperrten Behälterinhalts 
    ' G12     : verhinderter Wärmeabfuhr
    ' G12*    : Wärmebereitsteller 
    'G13     : gemeinsame Variablen
#End Region


#Region "Modul 2"
#Region "Buttonklick - Lastfall auswählen, Formular 1 vorbelegen"
    ''' <summary>
    ''' Single handler for Button3 that sets up the input form for the chosen load case. Each branch
    ''' shows the case picture, resets that case's variables to -1000 and writes the input-line
    ''' labels. Every path ends at Weiter, and nothing is calculated here.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '##############################################################################################  
        'Buttonnummer Button3 :                   Dateneingabe in Form1; Berechnung und Ergebnisausgabe über Funktion erfolgt bei den anderen Buttons
        '############################################################################################## 
        '''ableitende Module
        '
        'Lastfall H1:                            Aufheizung des abgesperrten Behälterinhaltes    
        'Lastfall H2:                            Aufheizung des abgesperrten Behälterinhaltes
        'Lastfall H3:                            Aufheizung des abgesperrten Behälterinhaltes
        'Lastfall H4:                            Aufheizung des zirkulierenden Anlageninhaltes bei verhinderter Wärmeabfuhr
        'Lastfall H5:                            Aufheizung des zirkulierenden Anlageninhaltes bei verhinderter Wärmeabfuhr
        'Lastfal H6:                             Aufheizung des zirkulierenden Anlageninhaltes bei verhinderter Wärmeabfuhr
        '
        'Lastfall H7:                            Verdampfen des abgesperrten Behälterinhaltes
        'Lastfall H8:                            Verdampfen des abgesperrten Behälterinhaltes
        'Lastfall H9:                            Verdampfen des abgesperrten Behälterinhaltes
        'Lastfall H10:                           Aufheizen/Verdampfen des Behälterinhaltes bei konstanter Zuströmung
        'Lastfall H11:                           Aufheizen/Verdampfen des Behälterinhaltes bei konstanter Zuströmung
        'Lastfall H12:                           Aufheizen/Verdampfen des Behälterinhaltes bei konstanter Zuströmung
        '
        ' ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        If StartOK = 0 Then
            TextBox130.Text = "Bitte erst STARTEN!"
            Beep()
            GoTo Weiter
        End If
        ' Lastfall is cleared first so that a code from an earlier click cannot remain when no
        ' case is selected now.
        Lastfall = ""
        ooo = ""
        ' The checks run in the order RadioButton1 to RadioButton17, and the first checked button
        ' decides the case. Each one sets Lastfall and jumps to its label, so no later check runs
        ' after a match.
        If RadioButton1.Checked = True Then Lastfall = "P" : GoTo L1
        If RadioButton2.Checked = True Then Lastfall = "V" : GoTo L2
        If RadioButton3.Checked = True Then Lastfall = "M" : GoTo L4
        If RadioButton4.Checked = True Then Lastfall = "R" : GoTo L6
        If RadioButton5.Checked = True Then Lastfall = "RD" : GoTo L7Dampf
        If RadioButton6.Checked = True Then Lastfall = "H1" : GoTo L9
        If RadioButton7.Checked = True Then Lastfall = "H2" : GoTo L10a
        If RadioButton8.Checked = True Then Lastfall = "H3" : GoTo L11a
        If RadioButton9.Checked = True Then Lastfall = "H4" : GoTo L12a
        If RadioButton10.Checked = True Then Lastfall = "H5" : GoTo L13a
        If RadioButton11.Checked = True Then Lastfall = "H6" : GoTo L14a
        If RadioButton12.Checked = True Then Lastfall = "H7" : GoTo L15a
        If RadioButton13.Checked = True Then Lastfall = "H8" : GoTo L16a
        If RadioButton14.Checked = True Then Lastfall = "H9" : GoTo L17a
        If RadioButton15.Checked = True Then Lastfall = "H10" : GoTo L18a
        If RadioButton16.Checked = True Then Lastfall = "H11" : GoTo L19a
        If RadioButton17.Checked = True Then Lastfall = "H12" : GoTo L20a

        ' This is reached only when no button is checked, so Lastfall is still the "" set above.
        ' The block leaves through Weiter, which means L1 is entered only by its GoTo.
        If Lastfall = "" Then
            TextBox130.Text = "Lastfall fehlt!"
            Beep()
            GoTo Weiter

        End If

L1:
        TextBox130.Text = ""

        TextBox24.Text = "Modul 2: Zuströmung von Wasser durch ungeregelte Pumpenförderung" 'Programmablauf
        ' Programmdatei is prepended with no separator, so it must already end in one.
        ' Image.FromFile throws if the file is missing or is not a valid image. The exception ends
        ' the handler before NULLEINTRAG and the resets run.
        LastfallBildLaden(Programmdatei & "Pumpenzufluss.jpg")
        PictureBox1.Visible = True
        NULLEINTRAG()
        ' Every input and result of case P is reset to -1000 after NULLEINTRAG. So -1000 is the
        ' starting value of these fields whatever NULLEINTRAG does, and each real entry has to
        ' overwrite it.
        pRP = -1000
        HRP = -1000
        tP = -1000
        HP = -1000
        apK = -1000             'Koeffizienten der Pumpenkennlinie  
        bpK = -1000          ' "
        cpK = -1000           ' "
        dpK = -1000         ' "
        VMAX = -1000
        mD1P = -1000       'Dampfströme
        mW1P = -1000       'Zweiphasenströme
        mW2P = -1000       'Wasserströme
        rhoD1P = -1000         'Dampfdichte
        rhoW1P = -1000         'Zweiphasendichte
        rhoW2P = -1000         'Wasserdichte
        'Eingabezeilen   
        TextBox1.Text = "Bekannter hydrostatischer Druck an einem signifikaten Punkt in der Saugrohrleitung in MPa: pRP = "     'Text1
        ' HRP is signed and is taken relative to the suction nozzle, not to the vessel floor.
        TextBox2.Text = "Vorzeichenbehaftete Höhe dieses Punktes bezogen auf den Saugrohrstutzen in m: HRP"                'Text2
        TextBox3.Text = "Temperatur des zuströmenden Wassers in °C: tP = "         'Text3
        ' HP is measured from the lowest point of the vessel pressure space or from a chosen
        ' reference plane.
        TextBox4.Text = "Saugstutzenhöhe über dem tiefsten Punkt des Behälterdruckraumes oder der gewählten Bezugsebene in m: HP = "      'Text4
        ' TextBox5 carries the formula, not an input. The four coefficients follow in TextBox6 to
        ' TextBox9. Example: ap = 60, bp = -0.05, cp = -0.001, dp = 0 at V = 100 m^3/h gives HF =
        ' 60 - 5 - 10 + 0 = 45 m.
        TextBox5.Text = "'''Approximation der Pumpenkennlinie: HF = ap + bp * V + cp * V^2 + dp * V^3  mit HF in m und V in m^3/h '''     "      'Text5
        TextBox6.Text = "1. Koeffizient: ap = "    'Text6
        TextBox7.Text = "2. Koeffizient: bp = "    'Text7
        TextBox8.Text = "3. Koeffizient: cp = "    'Text8
        TextBox9.Text = "4. Koeffizient: dp = "    'Text9
        ' An approximate VMAX is enough according to the label.
        TextBox10.Text = "Maximaler Pumpenförderstrom (es genügt eine Näherung) in m^3/h: VMAX = "    'Text10


        ' Only case P writes the dashed separator into TextBox20.
        TextBox20.Text = "- - - - - - - - - - -  "    'Text20

        GoTo Weiter

L2:     '##############################################################################################                               
        'Buttonnummer Button3 :                   Dateneingabe in Form1; Berechnung und Ergebnisausgabe über Funktion erfolgt bei den anderen Buttons
        '############################################################################################## 
        'Lastfall V:                             Zuströmung von Wasser durch ungeregeltes Stellventil
        '
        '############################################################################################## 

        TextBox130.Text = ""


        TextBox24.Text = "Modul 2: Zuströmung von Wasser durch ungeregeltes Stellventil" 'Programmablauf
        LastfallBildLaden(Programmdatei & "Ventilzufluss.jpg")
        PictureBox1.Visible = True
        NULLEINTRAG()
        pV = -1000
        HV = -1000
        tV = -1000
        kvstern = -1000           'Ventilkoeffizient
        mD1V = -1000          'Dampfströme
        mWD1V = -1000         'Wasser-/Dampfströme
        mW1V = -1000          'Zweiphasenströme
        mW2V = -1000          'Wasserströme
        rhoD1V = -1000        'Dampfdichte
        rhoWD1V = -1000       'Wasser-/Dampfdichte
        rhoW1V = -1000        'Zweiphasendichte
        rhoW2V = -1000        'Wasserdichte
        'Eingabezeilen   
        TextBox1.Text = "Druck vor dem Stellventil in MPa: pV = "                            'Text1
        TextBox2.Text = "Höhe des Armatureneintritts über dem tiefsten Punkt des Behälterdruckraumes in m: HV"                'Text2
        TextBox3.Text = "Temperatur des zuströmenden Wassers in °C: tV = "     'Text3
        ' kv* is asked for including its plus tolerance, in m^3/h.
        TextBox4.Text = "Ventilkoeffizient mit Plustoleranz in m^3/h: kv* = "      'Text4

        GoTo Weiter

L4:     '##############################################################################################                               
        'Buttonnummer Button3 :                   Dateneingabe in Form1; Berechnung und Ergebnisausgabe über Funktion erfolgt bei dem anderen Button
        '############################################################################################## 
        'Lastfall M:                             Zuströmung von Druckmedium durch ungeregelten Druckminderer
        '               
        '############################################################################################## 

        TextBox130.Text = ""

        TextBox24.Text = "Modul 2: Zuströmung von Druckmedium durch ungeregelten Druckminderer" 'Für alle Druckmedien Art 1:Wasser  2:Wasserdampf; Prozedurname Druckmedienzufluss
        LastfallBildLaden(Programmdatei & "Druckmedienzufluss.jpg")
        PictureBox1.Visible = True
        NULLEINTRAG()
        pM = -1000            'Druck vor dem Druckminderer
        HM = -1000             'Geodätische Höhe
        tM = -1000             'Temperatur
        ' CHARM is an Integer, and -1000 lies outside its codes 1 to 3, so a reset value is never
        ' taken for a valid throttle type.
        CHARM = -1000      'Charakteristik des Drosselorgans (1 Ventil; 2 Blende; 3 blendenähnliche Öffnung) 
        kvsternM = -1000           'Kritische Ausflusskoeffizient
        xT = -1000
        dD = -1000             'Blendenöffnungsdurchmesser
        dinnen = -1000
        A = -1000              'Drosselquerschnittsfläche
        mD1M = -1000          'Dampfströme
        mD2M = -1000
        mW2M = -1000          'Wasserströme
        rhoD1M = -1000        'Dampfdichte
        rhoD2M = -1000
        rhoW2M = -1000        'Wasserdichte
        'Eingabezeilen   
        TextBox1.Text = "Druck vor dem Druckminderer in MPa: pM = "    'Text1
        TextBox2.Text = "Höhe des Armatureneintritts über dem tiefsten Punkt des Behälterdruckraumes in m: HM"    'Text2
        TextBox3.Text = "Eintrittstemperatur des Druckmedienstromes in °C: tM = "     'Text3
        ' The label calls the code CHAR, while the member is CHARM. Only one group of the
        ' following lines applies: 1 uses kv* and xT, 2 uses dD and d, and 3 uses A.
        TextBox4.Text = "Charakteristik des Drosselorgans (1 Ventil; 2 Blende; 3 blendenähnliche Öffnung): CHAR = "  'Text4
        TextBox5.Text = "Ventilkoeffizient mit Plustoleranz (nur bei CHAR = 1) in m^3/h : kv* = "      'Text5
        TextBox6.Text = "Modifiziertes krit. Differenzdruckverhältnis (nur bei CHAR = 1) [Buch S.64]: xT = "   'Text6
        ' dD and d are asked for in mm and A in mm^2, not in m or m^2.
        TextBox7.Text = "Blendenöffnungsdurchmesser (nur bei CHAR = 2) in mm : dD = "       'Text7
        TextBox8.Text = "Rohrinnendurchmesser (nur bei CHAR = 2) in mm : d = "      'Text8
        TextBox9.Text = "Drosselqueraschnitt (nur bei CHAR = 3) in mm^2 : A = "       'Text9

        GoTo Weiter

L6:     '##############################################################################################                               
        'Buttonnummer Button3 : 
        '############################################################################################## 
        'Lastfall R:                             Zuströmung von Wasser durch Rohrbruch
        '
        '##############################################################################################       

        TextBox130.Text = ""

        TextBox24.Text = "Modul 2: Zuströmung von Wasser durch Rohrbruch" 'Programmablauf
        LastfallBildLaden(Programmdatei & "Rohrbruch.jpg")
        PictureBox1.Visible = True
        NULLEINTRAG()
        pR = -1000
        HR = -1000
        tR = -1000
        dR = -1000
        mD1R = -1000          'Dampfströme
        mWD1R = -1000        'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        mW1R = -1000          'Zweiphasenströme
        mW2R = -1000        'Wasserströme
        rhoD1R = -1000        'Dampfdichte
        rhoWD1R = -1000      'Wasser-/Dampfdichte
        rhoW1R = -1000        'Zweiphasendichte
        rhoW2R = -1000        'Wasserdichte
        'Eingabezeilen   
        TextBox1.Text = "Druck am Eintritt in die Rohrschlange in MPa: pR = "    'Text1
        TextBox2.Text = "Höhe des Rohrschlangeneintritts über dem tiefsten Punkt des Behälterdruckraumes in m: HR"    'Text2
        TextBox3.Text = "Temperatur des zuströmenden Wassers in °C: tR = "     'Text3                 
        TextBox4.Text = "Rohrinnendurchmesser der Rohrschlange in mm: dR = "     'Text4

        GoTo Weiter

L7Dampf:     '##############################################################################################                               
        'Buttonnummer Button3 : 
        '############################################################################################## 
        'Lastfall RD:                            Zuströmung von Wasserdampf durch Rohrbruch
        '
        '##############################################################################################       

        TextBox130.Text = ""

        TextBox24.Text = "Modul 2: Zuströmung von Wasserdampf durch Rohrbruch_Dampf" 'Programmablauf
        LastfallBildLaden(Programmdatei & "Rohrbruch_Dampf.jpg")
        PictureBox1.Visible = True
        'Modul 2 G1*    : Zuströmung von Medium durch Rohrbruch
        NULLEINTRAG()

        pRD = -1000
        tRD = -1000
        dRD = -1000
        mWD1RD = -1000       'Massestrom in kg/s
        rhoWD1RD = -1000    'Dichte von Wasser und Wasser-Wasserdampfgemischen in kg/m³

        'Eingabezeilen   
        TextBox1.Text = "Druck am Eintritt in die Rohrschlange in MPa: pRD = "
        ' Case RD has no height input, unlike R, which asks for HR.
        TextBox2.Text = "Temperatur des zuströmenden Dampfes in °C: tRD = "
        TextBox3.Text = "Rohrinnendurchmesser des Dampfrohres in mm: dRD = "


        GoTo Weiter

L9:     '##############################################################################################
        'Buttonnummer Button3 :                   Dateneingabe in Form1; Berechnung und Ergebnisausgabe über Funktion erfolgt bei den Buttons
        '##############################################################################################  
        'Lastfall H1:                            Aufheizung des abgesperrten Behälterinhaltes
        '                                              
        '##############################################################################################  

        TextBox130.Text = ""

        ' H1 asks only for QH and tmax. Its four results start at -1000.
        TextBox24.Text = "Modul 2: Aufheizung des abgesperrten Behälterinhalts H1"
        LastfallBildLaden(Programmdatei & "H1.jpg")
        PictureBox1.Visible = True
        NULLEINTRAG()
        QH = -1000              'Temp.-unabhäng.zuge.Wärmeleistung
        tmax = -1000            'Temperatur des Behälters im Fall des abgesperrten Behälterinhaltes (Ansprechwert des Sicherheitstemperaturbegrenzers)
        mW1H1 = -1000           'Spez. Masseströme in kg/(m^3 s) bzw. kg/(m^2 s)
        mW2H1 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW1H1 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m^3
        rhoW2H1 = -1000         'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³

        'Eingabezeilen   
        TextBox1.Text = "Temperaturunabhängig zugeführte Wärmeleistung in W: QH = "  'Text1
        ' tmax is the response value of the safety temperature limiter, in °C.
        TextBox2.Text = "Maximale Temperatur des Wassers im Behälter (Ansprechwert Sicherheitstemperaturbegrenzer) in °C: tmax = "  'Text2


        GoTo Weiter

L10a:
        'H2
        '##############################################################################################
        'Buttonnummer Button3 :                   Dateneingabe in Form1; Berechnung und Ergebnisausgabe über Funktion erfolgt bei den Buttons
        '##############################################################################################  
        'Lastfall H2:                            Aufheizung des abgesperrten Behälterinhaltes
        '                                              
        '  ##############################################################################################  

        TextBox130.Text = ""

        TextBox24.Text = "Modul 2: Aufheizung des abgesperrten Behälterinhalts H2"
        LastfallBildLaden(Programmdatei & "H2.jpg")
        PictureBox1.Visible = True
        NULLEINTRAG()
        tH = -1000              'Konstante Temperatur im Fall einer latenten Wärmeentbindung
        A1s = -1000             'Oberfläche des Heizregisters
        k1s = -1000             'Wärmedurchgangskoeffizient des Heizregisters 
        mW1H2 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        mW2H2 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW1H2 = -1000         'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        rhoW2H2 = -1000         'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³

        'Eingabezeilen   
        TextBox1.Text = "Konstante Temperatur des Heizmediums bei latenter Wärmeentbindung in °C: tH = "  'Text1
        ' A' is asked for in m^2 and k' in W/(m^2 K).
        TextBox2.Text = "Heizfläche des Wassererwärmers in m^2: A' = "    'Text2
        TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "  'Text3

        GoTo Weiter

L11a: '##############################################################################################                               
        'Buttonnummer Button3 :                   Dateneingabe in Form1; Berechnung und Ergebnisausgabe über Funktion erfolgt bei den Buttons
        '############################################################################################## 
        'Lastfall H3:                            Aufheizung des abgesperrten Behälterinhaltes
        '               
        '############################################################################################## 

        TextBox130.Text = ""

        TextBox24.Text = "Modul 2: Aufheizung des abgesperrten Behälterinhalts H3"
        LastfallBildLaden(Programmdatei & "H3.jpg")
        PictureBox1.Visible = True
        NULLEINTRAG()
        tH = -1000                     'Konstante Temperatur im Fall einer latenten Wärmeentbindung
        A1s = -1000                    'Oberfläche des Heizregisters
        k1s = -1000                    'Wärmedurchgangskoeffizient des Heizregisters 
        mH = -1000             'Heizmedienstrom
        cH = -1000             'Spezifische Wärmekapazität des Heizmediums
        ' HMED is an Integer, and -1000 lies outside its codes 1 and 2. cH is asked for only when
        ' HMED = 2.
        HMED = -1000        'Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium)
        mW1H3 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        mW2H3 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW1H3 = -1000         'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        rhoW2H3 = -1000         'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        'Eingabezeilen  
        TextBox1.Text = "Eintrittstemperatur des Heizmediums bei fühlbarer Wärmeentbindung in °C: tH = "  'Text1
        TextBox2.Text = "Heizfläche des Wassererwärmers in m^2: A' = "    'Text2
        TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "  'Text3
        ' mH is asked for in kg/s.
        TextBox4.Text = "Heizmedienstrom in kg/s: mH ="  'Text4
        ' HMED = 2 makes the cH line in TextBox6 relevant. With HMED = 1 that line is not needed.
        TextBox5.Text = "Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium): HMED = "  'Text5
        TextBox6.Text = "Spezifische Wärmekapazität (nur bei HMED = 2) in J/(kg K): cH = "  'Text6

        GoTo Weiter

L12a:   '##############################################################################################
        'Buttonnummer Button3 :                   Dateneingabe in Form1; Berechnung und Ergebnisausgabe über Funktion erfolgt bei den Buttons
        '############################################################################################## 
        'Lastfall H4:                            Erwärmungsvorgang im zirkulierenden Behälterinhalt
        '                                         bei verhinderter Wärmeabfuhr
        '############################################################################################## 

        TextBox130.Text = ""

        TextBox24.Text = "Modul 2: Aufheizung des zirkulierenden Anlageninhalts bei verhinderter Wärmeabfuhr H4"
        LastfallBildLaden(Programmdatei & "H4.jpg")
        PictureBox1.Visible = True
        NULLEINTRAG()
        QH = -1000              'Temp.-unabhäng.zuge.Wärmeleistung
        tmax = -1000            'Temperatur des Behälters im Fall des abgesperrten Behälterinhaltes (Ansprechwert des Sicherheitstemperaturbegrenzers)
        mZ = -1000              'Wasserzufluss in den Wärmebereitsteller 
        ' Case H4 resets the H2 result fields mW1H2, mW2H2, rhoW1H2 and rhoW2H2.
        mW1H2 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        mW2H2 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW1H2 = -1000         'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        rhoW2H2 = -1000         'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        'Eingabezeilen   
        TextBox1.Text = "Temperaturunabhängig zugeführte Wärmeleistung in W: QH = "  'Text1
        TextBox2.Text = "Maximale Temperatur des Wassers im Behälter (Ansprechwert des Sicherheitstemperaturbegrenzers in °C: tmax = "  'Text2 
        ' The input line asks for mZ in kg/s.
        TextBox3.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = " 'Text3

        GoTo Weiter

L13a:   '##############################################################################################
        'Buttonnummer Button3 :                   Dateneingabe in Form1; Berechnung und Ergebnisausgabe über Funktion erfolgt bei den Buttons
        '##############################################################################################  
        'Lastfall H5:                            Erwärmungsvorgang im zirkulierenden Behälterinhalt
        '                                              
        '############################################################################################## 

        TextBox130.Text = ""

        TextBox24.Text = "Modul 2: Aufheizung des zirkulierenden Anlageninhalts bei verhinderter Wärmeabfuhr H5"
        LastfallBildLaden(Programmdatei & "H5.jpg")
        PictureBox1.Visible = True

        NULLEINTRAG()
        tH = -1000             'Konstante Temperatur des Heizmediums bei latenter Wärmeentbindung
        A1s = -1000            'Oberfläche des Heizregisters
        k1s = -1000            'Wärmedurchgangskoeffizient des Wärmetauschers 
        mZ = -1000             'Wasserzufluss in den Wärmebereitsteller (l/min)
        mW1H5 = -1000          'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        mW2H5 = -1000          'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW1H5 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        rhoW2H5 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        'Eingabezeilen   
        TextBox1.Text = "Konstante Temperatur des Heizmediums bei latenter Wärmeentbindung in °C: tH = "    'Text1
        TextBox2.Text = "Heizfläche des Wassererwärmers in m^2: A' = "     'Text2
        TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "        'Text3
        TextBox4.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "  'Text4

        GoTo Weiter

L14a:   '##############################################################################################
        'Buttonnummer Button3 :                   Dateneingabe in Form1; Berechnung und Ergebnisausgabe über Funktion erfolgt bei den Buttons
        '############################################################################################## 
        'weiterer Lastfall H6
        '                                              
        '##############################################################################################  

        TextBox130.Text = ""

        TextBox24.Text = "Modul 2: Aufheizung des zirkulierenden Anlageninhalts bei verhinderter Wärmeabfuhr H6"
        LastfallBildLaden(Programmdatei & "H6.jpg")
        PictureBox1.Visible = True

        'Modul 2 H6
        NULLEINTRAG()
        tH = -1000                     'Konstante Temperatur im Fall einer latenten Wärmeentbindung
        A1s = -1000                    'Oberfläche des Heizregisters
        k1s = -1000                    'Wärmedurchgangskoeffizient des Heizregisters 
        mH = -1000             'Heizmedienstrom
        cH = -1000             'Spezifische Wärmekapazität des Heizmediums
        HMED = -1000        'Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium)
        mZ = -1000              'Wasserzufluss in den Wärmebereitsteller (l/min)
        mW1H6 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        mW2H6 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW1H6 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        rhoW2H6 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        'Eingabezeilen  
        TextBox1.Text = "Eintrittstemperatur des Heizmediums bei fühlbarer Wärmeentbindung in °C: tH = "    'Text1
        TextBox2.Text = "Heizfläche des Wassererwärmers in m^2: A' = "     'Text2
        TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "        'Text3
        TextBox4.Text = "Heizmedienstrom in kg/s: mH ="  'Text4
        TextBox5.Text = "Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium): HMED = "  'Text5
        TextBox6.Text = "Spezifische Wärmekapazität (nur bei HMED = 2) in J/(kg K): cH = "  'Text6
        TextBox7.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "  'Text7

        GoTo Weiter

L15a: '##############################################################################################                               
        'Buttonnummer Button3 : 

        'Modul 2 H7
        TextBox130.Text = ""

        ' ooo is cleared before the file check, so a message from an earlier click is not shown
        ' again at Weiter. Within this handler, only the Behaelter.dat checks of H7 to H12 set
        ' ooo.
        ooo = "" : oo = ""

        TextBox24.Text = "Modul 2: Verdampfen des abgesperrten Behälterinhalts H7"
        LastfallBildLaden(Programmdatei & "H7.jpg")
        PictureBox1.Visible = True

        ' The picture and heading have already switched to the new case by this point. If
        ' Behaelter.dat is missing, the jump skips LADEN_Behaelter, NULLEINTRAG and all resets, so
        ' the labels and values of the previous case stay as they were. The message is shown at
        ' Weiter.
        If System.IO.File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo Weiter

        ' This is reached only when Behaelter.dat exists under the Objektbezeichnung prefix.
        LADEN_Behaelter()

        NULLEINTRAG()
        QH = -1000              'Temp.-unabhäng.zuge.Wärmeleistung
        mWD1H7 = -1000            'Massestrom in kg/s
        rhoWD1H7 = -1000        'Dichte von Wasser und Wasser-Wasserdampfgemischen in kg/m3
        'Eingabezeilen   
        TextBox1.Text = "Temperaturunabhängig zugeführte Wärmeleistung in W: QH = "  'Text1

        GoTo Weiter

L16a:   '##############################################################################################                               
        'Buttonnummer Button3 : 

        'Modul 2 H8
        TextBox130.Text = ""
        ooo = "" : oo = ""

        TextBox24.Text = "Modul 2: Verdampfen des abgesperrten Behälterinhalts H8"
        LastfallBildLaden(Programmdatei & "H8.jpg")
        PictureBox1.Visible = True

        If System.IO.File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo Weiter

        LADEN_Behaelter()

        NULLEINTRAG()
        tH = -1000              'Konstante Temperatur des Heizmediums bei latenter Wärmeentbindung
        ' A2s and k2s are the evaporator surface and coefficient (A'', k''). A1s and k1s are the
        ' water heater's (A', k').
        A2s = -1000      'Heizfläche des Wasserverdampfer
        k2s = -1000    'Wärmedurchgangskoeffizient des Wasserverdampfers
        mWD1H8 = -1000            'Massestrom in kg/s
        rhoWD1H8 = -1000        'Dichte von Wasser und Wasser-Wasserdampfgemischen in kg/m3
        'Eingabezeilen   
        TextBox1.Text = "Konstante Temperatur des Heizmediums bei latenter Wärmeentbindung in °C: tH = "  'Text1
        TextBox2.Text = "Heizfläche des Wasserverdampfers in m^2: A'' = "  'Text2
        TextBox3.Text = "Wärmedurchgangskoeffizient des Wasserverdampfers in W/(m^2 K): k'' = "  'Text3

        GoTo Weiter

L17a:  '##############################################################################################                               
        'Buttonnummer Button3 : 

        'Modul 2 H9
        TextBox130.Text = ""
        ooo = "" : oo = ""

        TextBox24.Text = "Modul 2: Verdampfen des abgesperrten Behälterinhalts H9"
        LastfallBildLaden(Programmdatei & "H9.jpg")
        PictureBox1.Visible = True

        If System.IO.File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo Weiter

        LADEN_Behaelter()

        NULLEINTRAG()
        tH = -1000                     'Konstante Temperatur im Fall einer latenten Wärmeentbindung
        A2s = -1000    'Heizfläche des Wasserverdampfer
        k2s = -1000    'Wärmedurchgangskoeffizient des Wasserverdampfers
        mH = -1000             'Heizmedienstrom
        HMED = -1000        'Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium)
        cH = -1000             'Spezifische Wärmekapazität des Heizmediums
        mWD1H9 = -1000            'Massestrom in kg/s
        rhoWD1H9 = -1000        'Dichte von Wasser und Wasser-Wasserdampfgemischen in kg/m3
        'Eingabezeilen     
        TextBox1.Text = "Eintrittstemperatur des Heizmediums bei fühlbarer Wärmeentbindung in °C: tH = "      'Text1
        TextBox2.Text = "Heizfläche des Wasserverdampfers in m^2: A'' = "    'Text2
        TextBox3.Text = "Wärmedurchgangskoeffizient des Wasserverdampfers in W/(m^2 K): k'' = "  'Text3
        TextBox4.Text = "Heizmedienstrom in kg/s: mH =" 'Text4
        TextBox5.Text = "Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium): HMED = "  'Text5
        TextBox6.Text = "Spezifische Wärmekapazität (nur bei HMED = 2) in J/(kg K): cH = "  'Text6

        GoTo Weiter

L18a:   '##############################################################################################                               
        'Buttonnummer Button3 : 

        'Modul 2 H10
        TextBox130.Text = ""
        ooo = "" : oo = ""

        TextBox24.Text = "Modul 2: Aufheizen/Verdampfen des Behälterinhalts bei konstanter Zuströmung H10"
        LastfallBildLaden(Programmdatei & "H10.jpg")
        PictureBox1.Visible = True

        ' Same existence check and jump as in H7, so a missing file leaves the previous labels in
        ' place.
        If System.IO.File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo Weiter

        LADEN_Behaelter()

        NULLEINTRAG()
        QH = -1000              'Temp.-unabhäng.zuge.Wärmeleistung
        mZ = -1000               'Wasserzufluss in den Wärmebereitsteller (l/min)
        tZ = -1000                'Temperatur des Wasserzuflusses mZ
        mWD1H10 = -1000            'Massestrom in kg/s
        rhoWD1H10 = -1000        'Dichte von Wasser und Wasser-Wasserdampfgemischen in kg/m3
        mW1H10 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW1H10 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        mW2H10 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW2H10 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³

        'Eingabezeilen 
        TextBox1.Text = "Temperaturunabhängig zugeführte Wärmeleistung in W: QH = "   'Text1
        TextBox2.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "   'Text2
        ' tZ is the temperature of the inflow mZ, in °C.
        TextBox3.Text = "Temperatur des Wasserzuflusses mZ in °C: tZ = "   'Text3

        GoTo Weiter

L19a:   '##############################################################################################                               
        'Buttonnummer Button3 : 

        'Modul 2  H11
        TextBox130.Text = ""
        ooo = "" : oo = ""

        TextBox24.Text = "Modul 2: Aufheizen/Verdampfen des Behälterinhalts bei konstanter Zuströmung H11"
        LastfallBildLaden(Programmdatei & "H11.jpg")
        PictureBox1.Visible = True

        If System.IO.File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo Weiter

        LADEN_Behaelter()

        NULLEINTRAG()
        tH = -1000             'Konstante Temperatur des Heizmediums bei latenter Wärmeentbindung in °C
        ' AG is one combined surface for heater and evaporator, so both k1s and k2s are asked for
        ' instead of separate areas.
        AG = -1000     'Gesamtheizfläche
        ' k1s is asked for as k' and k2s as k'', both in W/(m^2 K).
        k1s = -1000   'Wärmedurchgangskoeffizient des Wassererwärmers
        k2s = -1000    'Wärmedurchgangskoeffizient des Wasserverdampfers
        mZ = -1000              'Wasserzufluss in den Wärmebereitsteller (kg/s)
        tZ = -1000                'Temperatur des Wasserzuflusses mZ
        mWD1H11 = -1000            'Massestrom in kg/s
        rhoWD1H11 = -1000        'Dichte von Wasser und Wasser-Wasserdampfgemischen in kg/m3
        mW1H11 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW1H11 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        mW2H11 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW2H11 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³

        'Eingabezeilen   
        TextBox1.Text = "Eintrittstemperatur des Heizmediums bei latenter Wärmeentbindung in °C: tH = "   'Text1
        TextBox2.Text = "Gesamtheizfläche des kombinierten Wassererwärmers- und -verdampfers in m^2: AG = "    'Text2
        TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "  'Text3
        TextBox4.Text = "Wärmedurchgangskoeffizient des Wasserverdampfers in W/(m^2 K): k'' = "   'Text4
        TextBox5.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "         'Text5
        TextBox6.Text = "Temperatur des Wasserzuflusses mZ in °C: tZ = "         'Text6


        GoTo Weiter

L20a:   '##############################################################################################                               
        'Buttonnummer Button3 : 

        'Modul 2  H12
        TextBox130.Text = ""
        ooo = "" : oo = ""

        TextBox24.Text = "Modul 2: Aufheizen/Verdampfen des Behälterinhalts bei konstanter Zuströmung H12"
        LastfallBildLaden(Programmdatei & "H12.jpg")
        PictureBox1.Visible = True

        If System.IO.File.Exists(Objektbezeichnung & "Behaelter.dat") = False Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo Weiter

        LADEN_Behaelter()

        NULLEINTRAG()
        tH = -1000              'Konstante Temperatur des Heizmediums bei latenter Wärmeentbindung in °C
        AG = -1000     'Gesamtheizfläche
        k1s = -1000   'Wärmedurchgangskoeffizient des Wassererwärmers
        k2s = -1000    'Wärmedurchgangskoeffizient des Wasserverdampfers
        mZ = -1000              'Wasserzufluss in den Wärmebereitsteller (kg/s)
        tZ = -1000                'Temperatur des Wasserzuflusses mZ
        mH = -1000             'Heizmedienstrom                                
        HMED = -1000        'Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium)
        cH = -1000             'Spezifische Wärmekapazität des Heizmediums
        ' H12 resets the same H11 result fields as H11, so both cases share mWD1H11, mW1H11,
        ' mW2H11 and their densities.
        mWD1H11 = -1000            'Massestrom in kg/s
        rhoWD1H11 = -1000        'Dichte von Wasser und Wasser-Wasserdampfgemischen in kg/m3
        mW1H11 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW1H11 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        mW2H11 = -1000           'Spez. Masseströme in kg/(m³ s) bzw. kg/(m² s)
        rhoW2H11 = -1000        'Dichte von Wasser und Wasser-Wasserdampf-gemischen in kg/m³
        'Eingabezeilen
        TextBox1.Text = "Eintrittstemperatur des Heizmediums bei fühlbarer Wärmeentbindung in °C: tH = "   'Text1
        TextBox2.Text = "Gesamtheizfläche des kombinierten Wassererwärmers- und -verdampfers in m^2: AG = "    'Text2
        TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "  'Text3
        TextBox4.Text = "Wärmedurchgangskoeffizient des Wasserverdampfers in W/(m^2 K): k'' = "   'Text4
        TextBox5.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "         'Text5
        TextBox6.Text = "Temperatur des Wasserzuflusses mZ in °C: tZ = "         'Text6
        TextBox7.Text = "Heizmedienstrom in kg/s: mH =" 'Text7
        TextBox8.Text = "Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium): HMED = "  'Text8
        ' H12 is the last branch and runs straight on into Weiter without a GoTo.
        TextBox9.Text = "Spezifische Wärmekapazität (nur bei HMED = 2) in J/(kg K): cH = "  'Text9


' This is the common exit for every branch, including the not-started and no-case paths.
Weiter: '#########################################################################################################################################################################################

        ' This overwrites any text written to TextBox130 earlier in the same click. Inside this
        ' handler only the failed Behaelter.dat check gets here with ooo set.
        If ooo <> "" Then TextBox130.Text = ooo : Beep()
    End Sub

    Private Sub LastfallBildLaden(ByVal Datei As String)
        Dim altesBild As Image = PictureBox1.Image
        PictureBox1.Image = Image.FromFile(Datei)
        If altesBild IsNot Nothing Then altesBild.Dispose()
    End Sub


#End Region


#End Region

#End Region


#Region "Control Declarations"
#End Region
End Class
End Namespace
