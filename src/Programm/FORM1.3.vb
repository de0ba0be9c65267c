Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Namespace Programm
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the saved inputs and safety-valve discharge results of the load case chosen by the
    ''' radio buttons. For that case it shows the diagram, loads the container file and the case
    ''' file, then writes labels and values. Every path, including the error paths, ends at ENDE1,
    ''' where a message in ooo replaces the status text.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        ' All three statements after Then belong to it, so nothing is loaded unless the start
        ' succeeded. ooo is not set on this path.
        If StartOK = 0 Then TextBox130.Text = "Bitte erst STARTEN!" : Beep() : GoTo ENDE1 'nur wenn beim Start kein Fehler festgestellt wurde.


        ' Cleared so that a case left over from an earlier click cannot be used when no button is
        ' checked.
        Lastfall = ""
        ' The first checked button decides the case, and the GoTo skips the remaining tests. A new
        ' load case needs its own line here and its own block below with the same Lastfall code.
        If RadioButton1.Checked = True Then Lastfall = "P" : GoTo HAQ0
        ' "V" is the next case code. Each code set in this chain must match, character for
        ' character, the string tested by one of the If Lastfall = blocks below. Otherwise the
        ' click clears the picture and ends with only the hint text and no data.
        If RadioButton2.Checked = True Then Lastfall = "V" : GoTo HAQ0
        If RadioButton3.Checked = True Then Lastfall = "M" : GoTo HAQ0
        If RadioButton4.Checked = True Then Lastfall = "R" : GoTo HAQ0
        ' "RD" begins with the same letter as "R", but the blocks below compare the whole string
        ' with =. So the "R" block never runs for "RD", and the order of those two blocks does not
        ' matter.
        If RadioButton5.Checked = True Then Lastfall = "RD" : GoTo HAQ0
        ' H1 to H12 map in order to RadioButton6 to RadioButton17, so the number after H is the
        ' button number minus five; for example RadioButton10 gives "H5".
        If RadioButton6.Checked = True Then Lastfall = "H1" : GoTo HAQ0
        If RadioButton7.Checked = True Then Lastfall = "H2" : GoTo HAQ0
        If RadioButton8.Checked = True Then Lastfall = "H3" : GoTo HAQ0
        If RadioButton9.Checked = True Then Lastfall = "H4" : GoTo HAQ0
        If RadioButton10.Checked = True Then Lastfall = "H5" : GoTo HAQ0
        If RadioButton11.Checked = True Then Lastfall = "H6" : GoTo HAQ0
        If RadioButton12.Checked = True Then Lastfall = "H7" : GoTo HAQ0
        If RadioButton13.Checked = True Then Lastfall = "H8" : GoTo HAQ0
        If RadioButton14.Checked = True Then Lastfall = "H9" : GoTo HAQ0
        ' Because whole strings are compared, "H10" matches only its own block; the "H1" block
        ' tested earlier does not catch it.
        If RadioButton15.Checked = True Then Lastfall = "H10" : GoTo HAQ0
        If RadioButton16.Checked = True Then Lastfall = "H11" : GoTo HAQ0
        ' RadioButton17 is the last of the seventeen tests. When none of them is checked, Lastfall
        ' is still "" when control falls through to the next check.
        If RadioButton17.Checked = True Then Lastfall = "H12" : GoTo HAQ0

        ' Only reached when no button is checked, because every match jumps straight to HAQ0.
        If Lastfall = "" Then TextBox130.Text = "Lastfall fehlt!" : Beep() : GoTo ENDE1
' HAQ0 is entered only through the jumps above, because the line before it leaves for ENDE1
' whenever Lastfall is empty. From here on Lastfall always holds one of the seventeen codes.
HAQ0:
        ' This hint stays in TextBox130 unless a failure puts a message into ooo, which overwrites
        ' it at ENDE1.
        TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"


        ' ooo holds the error text shown at ENDE1. It is emptied here so that a successful load
        ' does not repeat a message from an earlier click.
        ooo = "" : oo = ""
        ' The old image is disposed before any new one is loaded, which releases the file that
        ' Image.FromFile keeps open. Setting Image to Nothing right after means that if a later
        ' FromFile throws, the box does not keep a disposed image. Visible is not reset here, so
        ' the box keeps whatever visibility an earlier case gave it until a new image is assigned.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose() : PictureBox1.Image = Nothing

        ' Pump inflow case. It shows ten inputs, more than the other inflow cases, and starts its
        ' results one pair lower. A change to the shared box layout must therefore be checked here
        ' on its own.
        If Lastfall = "P" Then
            ' TextBox24 is the heading of the chosen case. It is written before any file is
            ' checked, so it already names the case when a missing file ends the click.
            TextBox24.Text = "Modul 2: Zuströmung von Wasser durch ungeregelte Pumpenförderung"
            ' Image.FromFile throws when the picture is absent. That exception leaves this handler
            ' before any data file is checked and before ooo can be shown. Programmdatei is joined
            ' to the file name without a separator, so it must already end with one.
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "Pumpenzufluss.jpg") : PictureBox1.Visible = True


            ' Beep and GoTo are part of the Then, so a missing container file also skips the
            ' case-file check and all display. The diagram is already shown at this point, and the
            ' message reaches TextBox130 only at ENDE1.
            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1

            ' The container data is loaded and NULLEINTRAG runs before the case file is even
            ' checked, so both have already run when the case file turns out to be missing. The
            ' case file is loaded after NULLEINTRAG, so its values are the ones displayed.
            LADEN_Behaelter() : NULLEINTRAG()

            ' Objektbezeichnung is used as a plain prefix of every data file name, so any folder
            ' separator must already be part of it. The case file and Behaelter.dat share that
            ' prefix.
            If Not File.Exists(Objektbezeichnung + "Pumpenzufluss.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            ' Called only after Pumpenzufluss.dat was found. This handler has no error handling,
            ' so any exception from this call leaves it without reaching ENDE1.
            LADEN_Pumpenzufluss()

            ' TextBox1 to TextBox10 act as labels whose text depends on the case. This block
            ' writes all ten, cases with fewer inputs write fewer, and this handler never clears
            ' the labels a case leaves out.
            TextBox1.Text = "Bekannter hydrostatischer Druck an einem signifikaten Punkt in der Saugrohrleitung in MPa: pRP = "
            TextBox2.Text = "Vorzeichenbehaftete Höhe dieses Punktes bezogen auf den Saugrohrstutzen in m: HRP"
            TextBox3.Text = "Temperatur des zuströmenden Wassers in °C: tP = "
            ' HRP (label 2) is measured from the suction nozzle, while HP (label 4) places that
            ' nozzle above the lowest point or the chosen reference level. Together they locate
            ' the point where pRP is known.
            TextBox4.Text = "Saugstutzenhöhe über dem tiefsten Punkt des Behälterdruckraumes oder der gewählten Bezugsebene in m: HP = "

            ' The triple quotes are characters inside a string literal, not a comment, so they
            ' appear on screen around the heading. In this curve V is in m^3/h and HF in m.
            TextBox5.Text = "'''Approximation der Pumpenkennlinie: HF = ap + bp * V + cp * V^2 + dp * V^3  mit HF in m und V in m^3/h '''     "

            ' The four coefficient labels share one line joined by ':'. In order, they go with
            ' value boxes TextBox31 to TextBox34.
            TextBox6.Text = "1. Koeffizient: ap = " : TextBox7.Text = "2. Koeffizient: bp = " : TextBox8.Text = "3. Koeffizient: cp = " : TextBox9.Text = "4. Koeffizient: dp = "
            ' VMAX is the largest pump flow in m^3/h, and the label asks only for an
            ' approximation. Its value box is TextBox35, the last input box of the P case.
            TextBox10.Text = "Maximaler Pumpenförderstrom (es genügt eine Näherung) in m^3/h: VMAX = "


            ' In a one-line If, every statement joined by ':' after Else belongs to the Else
            ' branch. So the box gets a formatted value only when the field is not -1000, and
            ' -1000 marks an input never entered, shown as an empty box. Value boxes pair with
            ' labels by position: TextBox1 goes with 17, 2 with 19, 3 with 29, 4 with 30, 5 with
            ' 20, 6 with 31, 7 with 32, 8 with 33, 9 with 34 and 10 with 35. A new input field
            ' must keep this pairing.
            If pRP = -1000 Then TextBox17.Text = "" Else xyz = fo24(pRP) : TextBox17.Text = xyz
            ' By its label HRP is signed, so negative heights are formatted normally. A real
            ' height of exactly -1000 m, though, looks the same as a missing input and shows
            ' blank.
            If HRP = -1000 Then TextBox19.Text = "" Else xyz = fo23(HRP) : TextBox19.Text = xyz
            If tP = -1000 Then TextBox29.Text = "" Else xyz = fo30(tP) : TextBox29.Text = xyz
            If HP = -1000 Then TextBox30.Text = "" Else xyz = fo23(HP) : TextBox30.Text = xyz

            ' Label TextBox5 holds the curve heading in this case, not an input, so its paired box
            ' TextBox20 gets a dash line instead of a value.
            TextBox20.Text = "- - - - - - - - - - -  "
            ' apK to dpK are the curve coefficients named in the label above. For example, ap =
            ' 50, bp = 0, cp = -0.01, dp = 0 and V = 20 m^3/h give HF = 50 - 0.01 * 400 = 46 m.
            If apK = -1000 Then TextBox31.Text = "" Else xyz = fo23(apK) : TextBox31.Text = xyz
            ' bp, cp and dp all go through fo26 while ap goes through fo23, so the constant term
            ' and the flow-dependent terms are formatted differently.
            If bpK = -1000 Then TextBox32.Text = "" Else xyz = fo26(bpK) : TextBox32.Text = xyz
            If cpK = -1000 Then TextBox33.Text = "" Else xyz = fo26(cpK) : TextBox33.Text = xyz
            If dpK = -1000 Then TextBox34.Text = "" Else xyz = fo26(dpK) : TextBox34.Text = xyz
            ' VMAX closes the P inputs. No label or value box beyond the pair TextBox10/TextBox35
            ' is used by this case.
            If VMAX = -1000 Then TextBox35.Text = "" Else xyz = fo33(VMAX) : TextBox35.Text = xyz

            ' Results are tested with > -1000 rather than = -1000, so any result at or below -1000
            ' stays hidden, while inputs blank only at exactly -1000. Result labels and values
            ' come in fixed pairs: 14/38, 15/39, 16/40, 12/23, 18/21 and 25/26. This case starts
            ' at 15/39, the other cases at 14/38.
            If mD1P > -1000 Then
                ' In this case SV1's first result lands in 15/39 and 16/40. TextBox14 and
                ' TextBox38 are not written by this handler for the P case.
                TextBox15.Text = "Abblasestrom des SV1: Massestrom in kg/s: mD1P: = " : xyz = fo24(mD1P) : TextBox39.Text = xyz
                ' The density belongs to the same result as the mass flow above, so both are
                ' written under the one test on mD1P. rhoD1P itself is never compared with -1000.
                TextBox16.Text = "Dichte in kg/m^3: rhoD1P: = " : xyz = fo23(rhoD1P) : TextBox40.Text = xyz
            End If

            ' This SV1 water result uses boxes 12/23 and 18/21, with fo34 for the flow and fo41
            ' for the density. Every mW/rhoW result in this handler uses that same formatter pair.
            If mW1P > -1000 Then
                TextBox12.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1P: = " : xyz = fo34(mW1P) : TextBox23.Text = xyz
                TextBox18.Text = "Dichte in kg/m^3: rhoW1P: = " : xyz = fo41(rhoW1P) : TextBox21.Text = xyz
            End If

            ' SV2 writes into the same four boxes as SV1 above. When both mW1P and mW2P are set,
            ' the SV2 values are the ones left on screen.
            If mW2P > -1000 Then
                TextBox12.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2P: = " : xyz = fo34(mW2P) : TextBox23.Text = xyz
                TextBox18.Text = "Dichte in kg/m^3: rhoW2P: = " : xyz = fo41(rhoW2P) : TextBox21.Text = xyz
            End If

            ' Each case block leaves through ENDE1, so no later Lastfall test runs.
            GoTo ENDE1
        End If


        ' Valve inflow case: four inputs in TextBox17, 19, 29 and 30, and up to four result blocks
        ' in the pairs from 14/38 onward.
        If Lastfall = "V" Then
            TextBox24.Text = "Modul 2: Zuströmung von Wasser durch ungeregeltes Stellventil"
            ' The diagram comes from the program folder prefix Programmdatei, while the data files
            ' use the Objektbezeichnung prefix. Pictures and data can therefore lie in different
            ' places.
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "Ventilzufluss.jpg") : PictureBox1.Visible = True

            ' Behaelter.dat is required here as in every case, even though the valve case also has
            ' its own file.
            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            ' A missing container file gives a message about creating the pressure-protection
            ' variant first, while a missing case file asks for new input. The two separate checks
            ' tell the user which file is absent.
            If Not File.Exists(Objektbezeichnung + "Ventilzufluss.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            ' As in every case, the loader runs only after its own file check has succeeded.
            LADEN_Ventilzufluss()


            ' The V case writes only labels 1 to 4. HV is measured from the lowest point of the
            ' pressure space, not from a suction nozzle as HRP is in the P case.
            TextBox1.Text = "Druck vor dem Stellventil in MPa: pV = "
            TextBox2.Text = "Höhe des Armatureneintritts über dem tiefsten Punkt des Behälterdruckraumes in m: HV"
            TextBox3.Text = "Temperatur des zuströmenden Wassers in °C: tV = "
            ' kv* includes the plus tolerance, so the value shown is the upper valve coefficient
            ' in m^3/h, not a nominal one.
            TextBox4.Text = "Ventilkoeffizient mit Plustoleranz in m^3/h: kv* = "

            ' pV goes through fo24, like pRP, pM, pR and pRD, so every inflow pressure in MPa
            ' shows in the same format.
            If pV = -1000 Then TextBox17.Text = "" Else xyz = fo24(pV) : TextBox17.Text = xyz
            If HV = -1000 Then TextBox19.Text = "" Else xyz = fo23(HV) : TextBox19.Text = xyz
            If tV = -1000 Then TextBox29.Text = "" Else xyz = fo30(tV) : TextBox29.Text = xyz
            ' kvstern uses TextBox30, which holds HP in the P case. A value box means whatever the
            ' label written for the current case says.
            If kvstern = -1000 Then TextBox30.Text = "" Else xyz = fo23(kvstern) : TextBox30.Text = xyz

            ' Unlike the P case, the steam result here starts at the first pair, 14/38 and 15/39.
            If mD1V > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mD1V: = " : xyz = fo24(mD1V) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoD1V: = " : xyz = fo23(rhoD1V) : TextBox39.Text = xyz
            End If

            ' In this case TextBox12 carries a density label and TextBox16 the mass flow, so
            ' TextBox12 has no fixed role across cases. The density uses fo23, as steam results
            ' do, and not fo41 as water results do.
            If mWD1V > -1000 Then
                TextBox16.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1V: = " : xyz = fo34(mWD1V) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoWD1V: = " : xyz = fo23(rhoWD1V) : TextBox23.Text = xyz
            End If

            ' The SV1 water result goes to the last pair, 18/21 and 25/26, which the two steam
            ' results above leave free.
            If mW1V > -1000 Then
                TextBox18.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1V: = " : xyz = fo34(mW1V) : TextBox21.Text = xyz
                TextBox25.Text = "Dichte in kg/m^3: rhoW1V: = " : xyz = fo41(rhoW1V) : TextBox26.Text = xyz
            End If

            ' Shares TextBox18/21 and TextBox25/26 with the SV1 water result above, so SV2 is what
            ' remains visible when both are set.
            If mW2V > -1000 Then
                TextBox18.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2V: = " : xyz = fo34(mW2V) : TextBox21.Text = xyz
                TextBox25.Text = "Dichte in kg/m^3: rhoW2V: = " : xyz = fo41(rhoW2V) : TextBox26.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' Pressure-medium case: four fixed inputs, including the selector CHARM, and up to five
        ' inputs whose boxes are filled only for the matching CHARM value.
        If Lastfall = "M" Then
            TextBox24.Text = "Modul 2: Zuströmung von Druckmedium durch ungeregelten Druckminderer"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "Druckmedienzufluss.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "Druckmedienzufluss.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_Druckmedienzufluss()


            TextBox1.Text = "Druck vor dem Druckminderer in MPa: pM = "
            TextBox2.Text = "Höhe des Armatureneintritts über dem tiefsten Punkt des Behälterdruckraumes in m: HM"
            TextBox3.Text = "Eintrittstemperatur des Druckmedienstromes in °C: tM = "
            ' Labels 5 to 9 are always written, even for throttle types they do not apply to,
            ' while their value boxes are filled only for the chosen type.
            TextBox4.Text = "Charakteristik des Drosselorgans (1 Ventil; 2 Blende; 3 blendenähnliche Öffnung): CHAR = "
            TextBox5.Text = "Ventilkoeffizient mit Plustoleranz (nur bei CHAR = 1) in m^3/h : kv* = "
            TextBox6.Text = "Modifiziertes krit. Differenzdruckverhältnis (nur bei CHAR = 1) [Buch S.64]: xT = "
            ' dD and d belong together for an orifice (CHAR = 2), and their values go to TextBox32
            ' and TextBox33.
            TextBox7.Text = "Blendenöffnungsdurchmesser (nur bei CHAR = 2) in mm : dD = "
            TextBox8.Text = "Rohrinnendurchmesser (nur bei CHAR = 2) in mm : d = "
            TextBox9.Text = "Drosselqueraschnitt (nur bei CHAR = 3) in mm^2 : A = "


            If pM = -1000 Then TextBox17.Text = "" Else xyz = fo24(pM) : TextBox17.Text = xyz
            If HM = -1000 Then TextBox19.Text = "" Else xyz = fo23(HM) : TextBox19.Text = xyz
            ' tM goes through fo31, the same formatter as tRD in the steam pipe-break case.
            If tM = -1000 Then TextBox29.Text = "" Else xyz = fo31(tM) : TextBox29.Text = xyz
            ' CHARM is a selector (1 valve, 2 orifice, 3 orifice-like opening, as the label says).
            ' It is written as plain text without a formatter, and it decides which of the blocks
            ' below fills boxes.
            If CHARM = -1000 Then TextBox30.Text = "" Else TextBox30.Text = CHARM.ToString


            ' Only the parameters of the chosen throttle type are written here. For the other
            ' types, the boxes are not touched by this block.
            If CHARM = 1 Then
                ' Example: CHARM = 1 fills TextBox20 (kv*) and TextBox31 (xT) and leaves TextBox32
                ' to TextBox34 untouched. CHARM = 2 fills only 32 and 33, and CHARM = 3 fills only
                ' 34. A CHARM still at -1000, or any other value, fills none of them. kvsternM is
                ' a separate field from kvstern of the V case.
                If kvsternM = -1000 Then TextBox20.Text = "" Else xyz = fo33(kvsternM) : TextBox20.Text = xyz
                ' xT is a pressure-difference ratio and is formatted with fo22.
                If xT = -1000 Then TextBox31.Text = "" Else xyz = fo22(xT) : TextBox31.Text = xyz
            End If

            ' The three throttle blocks are separate If statements, not ElseIf, but at most one
            ' can match because CHARM holds a single value.
            If CHARM = 2 Then
                ' dD and dinnen are both in mm and share fo30; the label calls dinnen "d".
                If dD = -1000 Then TextBox32.Text = "" Else xyz = fo30(dD) : TextBox32.Text = xyz
                If dinnen = -1000 Then TextBox33.Text = "" Else xyz = fo30(dinnen) : TextBox33.Text = xyz
            End If

            If CHARM = 3 Then
                ' A is an area in mm^2 formatted with fo60, the same formatter QH uses in the
                ' heating cases.
                If A = -1000 Then TextBox34.Text = "" Else xyz = fo60(A) : TextBox34.Text = xyz
            End If

            ' The M case has three result blocks: SV1 steam in 14/38 and 15/39, SV2 steam in 16/40
            ' and 12/23, and SV2 water in 18/21 and 25/26. None of them tests an SV1 water flow.
            If mD1M > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mD1M: = " : xyz = fo34(mD1M) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoD1M: = " : xyz = fo23(rhoD1M) : TextBox39.Text = xyz
            End If

            ' SV2 steam has boxes of its own here, so both steam results can show at once.
            If mD2M > -1000 Then
                TextBox16.Text = "Abblasestrom des SV2: Massestrom kg/s: mD2M: = " : xyz = fo34(mD2M) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoD2M: = " : xyz = fo23(rhoD2M) : TextBox23.Text = xyz
            End If

            If mW2M > -1000 Then
                TextBox18.Text = "Abblasestrom des SV2: Massestrom kg/s: mW2M: = " : xyz = fo34(mW2M) : TextBox21.Text = xyz
                TextBox25.Text = "Dichte in kg/m^3: rhoW2M: = " : xyz = fo41(rhoW2M) : TextBox26.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' Water pipe-break case. It uses the same box layout as the V case: four inputs and four
        ' result blocks in the same pairs.
        If Lastfall = "R" Then
            TextBox24.Text = "Modul 2: Zuströmung von Wasser durch Rohrbruch"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "Rohrbruch.jpg") : PictureBox1.Visible = True

            ' A missing Behaelter.dat ends the R case before the case file is checked, so a user
            ' lacking both files first sees only the container message.
            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "Rohrbruch.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_Rohrbruch()

            TextBox1.Text = "Druck am Eintritt in die Rohrschlange in MPa: pR = "
            TextBox2.Text = "Höhe des Rohrschlangeneintritts über dem tiefsten Punkt des Behälterdruckraumes in m: HR"
            TextBox3.Text = "Temperatur des zuströmenden Wassers in °C: tR = "
            ' dR is the inner diameter of the coil in mm. It goes to TextBox30, the box paired
            ' with label 4.
            TextBox4.Text = "Rohrinnendurchmesser der Rohrschlange in mm: dR = "

            If pR = -1000 Then TextBox17.Text = "" Else xyz = fo24(pR) : TextBox17.Text = xyz
            If HR = -1000 Then TextBox19.Text = "" Else xyz = fo23(HR) : TextBox19.Text = xyz
            If tR = -1000 Then TextBox29.Text = "" Else xyz = fo30(tR) : TextBox29.Text = xyz
            If dR = -1000 Then TextBox30.Text = "" Else xyz = fo23(dR) : TextBox30.Text = xyz

            ' SV1 steam result: mass flow through fo24 and density through fo23, the same formats
            ' as mD1P and mD1V.
            If mD1R > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mD1R: = " : xyz = fo24(mD1R) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoD1R: = " : xyz = fo23(rhoD1R) : TextBox39.Text = xyz
            End If

            ' The steam-water result goes to 16/40 and 12/23 with its density through fo23, as in
            ' the V case.
            If mWD1R > -1000 Then
                TextBox16.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1R: = " : xyz = fo34(mWD1R) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoWD1R: = " : xyz = fo23(rhoWD1R) : TextBox23.Text = xyz
            End If

            If mW1R > -1000 Then
                TextBox18.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1R: = " : xyz = fo34(mW1R) : TextBox21.Text = xyz
                TextBox25.Text = "Dichte in kg/m^3: rhoW1R: = " : xyz = fo41(rhoW1R) : TextBox26.Text = xyz
            End If

            ' Same boxes as the SV1 water result above; with both set, the SV2 values stay on
            ' screen.
            If mW2R > -1000 Then
                TextBox18.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2R: = " : xyz = fo34(mW2R) : TextBox21.Text = xyz
                TextBox25.Text = "Dichte in kg/m^3: rhoW2R: = " : xyz = fo41(rhoW2R) : TextBox26.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' This case has no height input, so temperature and pipe diameter move up into the boxes
        ' paired with labels 2 and 3 (TextBox19 and TextBox29).
        If Lastfall = "RD" Then 'Rohrbruch_Dampf

            ' Steam pipe-break case with three inputs and one result. Like every other case, it
            ' still needs Behaelter.dat.
            TextBox24.Text = "Modul 2: Zuströmung von Wasserdampf durch Rohrbruch_Dampf"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "Rohrbruch_Dampf.jpg") : PictureBox1.Visible = True


            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1

            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "Rohrbruch_Dampf.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_Rohrbruch_Dampf()

            ' Here labels 2 and 3 hold temperature and diameter, while in the R case they hold
            ' height and temperature. The value boxes follow the labels, not the quantity.
            TextBox1.Text = "Druck am Eintritt in die Rohrschlange in MPa: pRD = "
            TextBox2.Text = "Temperatur des zuströmenden Dampfes in °C: tRD = "
            TextBox3.Text = "Rohrinnendurchmesser des Dampfrohres in mm: dRD = "

            If pRD = -1000 Then TextBox17.Text = "" Else xyz = fo24(pRD) : TextBox17.Text = xyz
            ' tRD goes to TextBox19, which holds the height HR in the R case, and is formatted
            ' with fo31.
            If tRD = -1000 Then TextBox19.Text = "" Else xyz = fo31(tRD) : TextBox19.Text = xyz
            If dRD = -1000 Then TextBox29.Text = "" Else xyz = fo23(dRD) : TextBox29.Text = xyz

            ' The only result of this case uses the first pair, 14/38 and 15/39.
            If mWD1RD > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1RD: = " : xyz = fo34(mWD1RD) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoWD1RD: = " : xyz = fo23(rhoWD1RD) : TextBox39.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H1 to H12 follow the same order as the inflow cases: diagram, container file, case file,
        ' labels, then values and results.
        If Lastfall = "H1" Then
            ' Heating of the shut-off vessel content with a fixed heat input: two inputs and up to
            ' two results.
            TextBox24.Text = "Modul 2: Aufheizung des abgesperrten Behälterinhalts H1"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H1.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H1.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H1()

            ' QH in W is independent of temperature, per the label. tmax is the response value of
            ' the safety temperature limiter.
            TextBox1.Text = "Temperaturunabhängig zugeführte Wärmeleistung in W: QH = "
            TextBox2.Text = "Maximale Temperatur des Wassers im Behälter (Ansprechwert Sicherheitstemperaturbegrenzer) in °C: tmax = "

            ' QH goes through fo60 in every case that shows it: H1, H4, H7 and H10.
            If QH = -1000 Then TextBox17.Text = "" Else xyz = fo60(QH) : TextBox17.Text = xyz
            If tmax = -1000 Then TextBox19.Text = "" Else xyz = fo30(tmax) : TextBox19.Text = xyz

            ' In every heating case the first result is in 14/38 and 15/39. Here it is a water
            ' result, so its density uses fo41.
            If mW1H1 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H1: = " : xyz = fo34(mW1H1) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoW1H1: = " : xyz = fo41(rhoW1H1) : TextBox39.Text = xyz
            End If

            ' SV2 has its own pair, 16/40 and 12/23, so in H1 to H6 both safety valves can be
            ' shown together.
            If mW2H1 > -1000 Then
                TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H1: = " : xyz = fo34(mW2H1) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoW2H1: = " : xyz = fo41(rhoW2H1) : TextBox23.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H2 heats with a medium at constant temperature (latent heat release) through a heater
        ' with area A' and coefficient k'. It has three inputs.
        If Lastfall = "H2" Then
            TextBox24.Text = "Modul 2: Aufheizung des abgesperrten Behälterinhalts H2"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H2.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H2.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H2()

            TextBox1.Text = "Konstante Temperatur des Heizmediums bei latenter Wärmeentbindung in °C: tH = "
            TextBox2.Text = "Heizfläche des Wassererwärmers in m^2: A' = "
            TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "

            ' A1s and k1s are the fields behind A' and k'. The same pair returns in H3, H5 and H6,
            ' and k1s again in H11 and H12.
            If tH = -1000 Then TextBox17.Text = "" Else xyz = fo30(tH) : TextBox17.Text = xyz
            If A1s = -1000 Then TextBox19.Text = "" Else xyz = fo33(A1s) : TextBox19.Text = xyz
            ' k1s goes through fo50 in every case, and so does k2s.
            If k1s = -1000 Then TextBox29.Text = "" Else xyz = fo50(k1s) : TextBox29.Text = xyz

            ' The results follow the H1 layout exactly; only the field names change.
            If mW1H2 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H2: = " : xyz = fo34(mW1H2) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoW1H2: = " : xyz = fo41(rhoW1H2) : TextBox39.Text = xyz
            End If

            If mW2H2 > -1000 Then
                TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H2: = " : xyz = fo34(mW2H2) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoW2H2: = " : xyz = fo41(rhoW2H2) : TextBox23.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H3 replaces H2's constant medium temperature with an entering temperature under sensible
        ' heat release. It adds the heating medium flow mH and the medium type HMED, for labels 1
        ' to 6.
        If Lastfall = "H3" Then

            TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"


            ooo = "" : oo = ""

            TextBox24.Text = "Modul 2: Aufheizung des abgesperrten Behälterinhalts H3"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H3.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H3.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H3()

            TextBox1.Text = "Eintrittstemperatur des Heizmediums bei fühlbarer Wärmeentbindung in °C: tH = "
            TextBox2.Text = "Heizfläche des Wassererwärmers in m^2: A' = "
            TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "
            TextBox4.Text = "Heizmedienstrom in kg/s: mH ="
            ' HMED selects water (1) or any other medium (2), and per label 6 the specific heat cH
            ' matters only for 2.
            TextBox5.Text = "Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium): HMED = "
            TextBox6.Text = "Spezifische Wärmekapazität (nur bei HMED = 2) in J/(kg K): cH = "

            If tH = -1000 Then TextBox17.Text = "" Else xyz = fo30(tH) : TextBox17.Text = xyz
            If A1s = -1000 Then TextBox19.Text = "" Else xyz = fo33(A1s) : TextBox19.Text = xyz
            If k1s = -1000 Then TextBox29.Text = "" Else xyz = fo50(k1s) : TextBox29.Text = xyz
            If mH = -1000 Then TextBox30.Text = "" Else xyz = fo24(mH) : TextBox30.Text = xyz
            ' HMED is checked against -1000 like any numeric input and formatted with fo20, the
            ' formatter tZ also uses.
            If HMED = -1000 Then TextBox20.Text = "" Else xyz = fo20(HMED) : TextBox20.Text = xyz
            ' cH is written for every HMED other than 1, including an HMED still at -1000. For
            ' water (1), its box is not written here.
            If HMED <> 1 Then
                If cH = -1000 Then TextBox31.Text = "" Else xyz = fo52(cH) : TextBox31.Text = xyz
            End If

            If mW1H3 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H3: = " : xyz = fo34(mW1H3) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoW1H3: = " : xyz = fo41(rhoW1H3) : TextBox39.Text = xyz
            End If

            If mW2H3 > -1000 Then
                TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H3: = " : xyz = fo34(mW2H3) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoW2H3: = " : xyz = fo41(rhoW2H3) : TextBox23.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H4 is H1 plus a water inflow mZ, using labels 1 to 3 and boxes 17, 19 and 29.
        If Lastfall = "H4" Then
            TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"


            ooo = "" : oo = ""
            TextBox24.Text = "Modul 2: Aufheizung des zirkulierenden Anlageninhalts bei verhinderter Wärmeabfuhr H4"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H4.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H4.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H4()

            TextBox1.Text = "Temperaturunabhängig zugeführte Wärmeleistung in W: QH = "
            TextBox2.Text = "Maximale Temperatur des Wassers im Behälter (Ansprechwert des Sicherheitstemperaturbegrenzers in °C: tmax = "
            TextBox3.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "

            If QH = -1000 Then TextBox17.Text = "" Else xyz = fo60(QH) : TextBox17.Text = xyz
            If tmax = -1000 Then TextBox19.Text = "" Else xyz = fo30(tmax) : TextBox19.Text = xyz
            ' mZ in kg/s goes through fo24 in every case, and its box moves with its label
            ' position: TextBox29 here, 30 in H5, 32 in H6, 19 in H10, and 20 in H11 and H12.
            If mZ = -1000 Then TextBox29.Text = "" Else xyz = fo24(mZ) : TextBox29.Text = xyz

            If mW1H4 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H4: = " : xyz = fo34(mW1H4) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoW1H4: = " : xyz = fo41(rhoW1H4) : TextBox39.Text = xyz
            End If

            If mW2H4 > -1000 Then
                TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H4: = " : xyz = fo34(mW2H4) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoW2H4: = " : xyz = fo41(rhoW2H4) : TextBox23.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H5 is H2 plus the water inflow mZ, which becomes input 4 in TextBox30.
        If Lastfall = "H5" Then

            TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"


            ooo = "" : oo = ""

            TextBox24.Text = "Modul 2: Aufheizung des zirkulierenden Anlageninhalts bei verhinderter Wärmeabfuhr H5"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H5.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H5.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H5()

            TextBox1.Text = "Konstante Temperatur des Heizmediums bei latenter Wärmeentbindung in °C: tH = "
            TextBox2.Text = "Heizfläche des Wassererwärmers in m^2: A' = "
            TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "
            TextBox4.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "

            If tH = -1000 Then TextBox17.Text = "" Else xyz = fo30(tH) : TextBox17.Text = xyz
            If A1s = -1000 Then TextBox19.Text = "" Else xyz = fo33(A1s) : TextBox19.Text = xyz
            If k1s = -1000 Then TextBox29.Text = "" Else xyz = fo50(k1s) : TextBox29.Text = xyz
            If mZ = -1000 Then TextBox30.Text = "" Else xyz = fo24(mZ) : TextBox30.Text = xyz

            If mW1H5 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H5: = " : xyz = fo34(mW1H5) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoW1H5: = " : xyz = fo41(rhoW1H5) : TextBox39.Text = xyz
            End If

            If mW2H5 > -1000 Then
                TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H5: = " : xyz = fo34(mW2H5) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoW2H5: = " : xyz = fo41(rhoW2H5) : TextBox23.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H6 is H3 plus mZ. mZ becomes input 7 and is written to TextBox32, after the cH box.
        If Lastfall = "H6" Then
            TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"
            ooo = "" : oo = ""


            TextBox24.Text = "Modul 2: Aufheizung des zirkulierenden Anlageninhalts bei verhinderter Wärmeabfuhr H6"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H6.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H6.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H6()

            TextBox1.Text = "Eintrittstemperatur des Heizmediums bei fühlbarer Wärmeentbindung in °C: tH = "
            TextBox2.Text = "Heizfläche des Wassererwärmers in m^2: A' = "
            TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "
            TextBox4.Text = "Heizmedienstrom in kg/s: mH ="
            TextBox5.Text = "Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium): HMED = "
            TextBox6.Text = "Spezifische Wärmekapazität (nur bei HMED = 2) in J/(kg K): cH = "
            TextBox7.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "

            If tH = -1000 Then TextBox17.Text = "" Else xyz = fo30(tH) : TextBox17.Text = xyz
            If A1s = -1000 Then TextBox19.Text = "" Else xyz = fo33(A1s) : TextBox19.Text = xyz
            If k1s = -1000 Then TextBox29.Text = "" Else xyz = fo50(k1s) : TextBox29.Text = xyz
            If mH = -1000 Then TextBox30.Text = "" Else xyz = fo24(mH) : TextBox30.Text = xyz
            If HMED = -1000 Then TextBox20.Text = "" Else xyz = fo20(HMED) : TextBox20.Text = xyz
            If HMED <> 1 Then
                If cH = -1000 Then TextBox31.Text = "" Else xyz = fo52(cH) : TextBox31.Text = xyz
            End If
            ' mZ is written outside the HMED test, so it shows for water and other media alike.
            ' TextBox31, between them, may stay unwritten when HMED is 1.
            If mZ = -1000 Then TextBox32.Text = "" Else xyz = fo24(mZ) : TextBox32.Text = xyz

            If mW1H6 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H6: = " : xyz = fo34(mW1H6) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoW1H6: = " : xyz = fo41(rhoW1H6) : TextBox39.Text = xyz
            End If

            If mW2H6 > -1000 Then
                TextBox16.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H6: = " : xyz = fo34(mW2H6) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoW2H6: = " : xyz = fo41(rhoW2H6) : TextBox23.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H7 covers evaporation of the shut-off content: one input, QH, and one steam-water
        ' result.
        If Lastfall = "H7" Then
            TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"
            ooo = "" : oo = ""

            TextBox24.Text = "Modul 2: Verdampfen des abgesperrten Behälterinhalts H7"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H7.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H7.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H7()

            TextBox1.Text = "Temperaturunabhängig zugeführte Wärmeleistung in W: QH = "

            If QH = -1000 Then TextBox17.Text = "" Else xyz = fo60(QH) : TextBox17.Text = xyz

            ' rhoWD1H7 uses fo23, like every steam-water density in this handler.
            If mWD1H7 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H7: = " : xyz = fo34(mWD1H7) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoWD1H7: = " : xyz = fo23(rhoWD1H7) : TextBox39.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H8 is the evaporation counterpart of H2 and uses the evaporator area A2s and coefficient
        ' k2s in place of A1s and k1s.
        If Lastfall = "H8" Then
            TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"
            ooo = "" : oo = ""

            TextBox24.Text = "Modul 2: Verdampfen des abgesperrten Behälterinhalts H8"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H8.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H8.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H8()

            TextBox1.Text = "Konstante Temperatur des Heizmediums bei latenter Wärmeentbindung in °C: tH = "
            TextBox2.Text = "Heizfläche des Wasserverdampfers in m^2: A'' = "
            TextBox3.Text = "Wärmedurchgangskoeffizient des Wasserverdampfers in W/(m^2 K): k'' = "

            If tH = -1000 Then TextBox17.Text = "" Else xyz = fo30(tH) : TextBox17.Text = xyz
            ' A2s, A1s and AG all go through fo33.
            If A2s = -1000 Then TextBox19.Text = "" Else xyz = fo33(A2s) : TextBox19.Text = xyz
            If k2s = -1000 Then TextBox29.Text = "" Else xyz = fo50(k2s) : TextBox29.Text = xyz

            If mWD1H8 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H8: = " : xyz = fo34(mWD1H8) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoWD1H8: = " : xyz = fo23(rhoWD1H8) : TextBox39.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H9 is the evaporation counterpart of H3: the same six labels with evaporator area and
        ' coefficient, and one result instead of two.
        If Lastfall = "H9" Then

            TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"


            ooo = "" : oo = ""

            TextBox24.Text = "Modul 2: Verdampfen des abgesperrten Behälterinhalts H9"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H9.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H9.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H9()

            TextBox1.Text = "Eintrittstemperatur des Heizmediums bei fühlbarer Wärmeentbindung in °C: tH = "
            TextBox2.Text = "Heizfläche des Wasserverdampfers in m^2: A'' = "
            TextBox3.Text = "Wärmedurchgangskoeffizient des Wasserverdampfers in W/(m^2 K): k'' = "
            TextBox4.Text = "Heizmedienstrom in kg/s: mH ="
            TextBox5.Text = "Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium): HMED = "
            TextBox6.Text = "Spezifische Wärmekapazität (nur bei HMED = 2) in J/(kg K): cH = "

            If tH = -1000 Then TextBox17.Text = "" Else xyz = fo30(tH) : TextBox17.Text = xyz
            If A2s = -1000 Then TextBox19.Text = "" Else xyz = fo33(A2s) : TextBox19.Text = xyz
            If k2s = -1000 Then TextBox29.Text = "" Else xyz = fo50(k2s) : TextBox29.Text = xyz
            If mH = -1000 Then TextBox30.Text = "" Else xyz = fo24(mH) : TextBox30.Text = xyz
            If HMED = -1000 Then TextBox20.Text = "" Else xyz = fo20(HMED) : TextBox20.Text = xyz
            If HMED <> 1 Then
                If cH = -1000 Then TextBox31.Text = "" Else xyz = fo52(cH) : TextBox31.Text = xyz
            End If

            If mWD1H9 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H9: = " : xyz = fo34(mWD1H9) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoWD1H9: = " : xyz = fo23(rhoWD1H9) : TextBox39.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H10 combines a heat input with an inflow: QH, mZ and the inflow temperature tZ, with up
        ' to three results.
        If Lastfall = "H10" Then
            TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"
            ooo = "" : oo = ""

            TextBox24.Text = "Modul 2: Aufheizen/Verdampfen des Behälterinhalts bei konstanter Zuströmung H10"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H10.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H10.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H10()

            TextBox1.Text = "Temperaturunabhängig zugeführte Wärmeleistung in W: QH = "
            TextBox2.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "
            TextBox3.Text = "Temperatur des Wasserzuflusses mZ in °C: tZ = "

            If QH = -1000 Then TextBox17.Text = "" Else xyz = fo60(QH) : TextBox17.Text = xyz
            If mZ = -1000 Then TextBox19.Text = "" Else xyz = fo24(mZ) : TextBox19.Text = xyz
            ' tZ goes through fo20 here and in H11 and H12, while the other temperatures here use
            ' fo30 or fo31.
            If tZ = -1000 Then TextBox29.Text = "" Else xyz = fo20(tZ) : TextBox29.Text = xyz

            ' The steam-water result comes first here, in 14/38, while in the V and R cases it
            ' comes second, in 16/40.
            If mWD1H10 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H10: = " : xyz = fo34(mWD1H10) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoWD1H10: = " : xyz = fo23(rhoWD1H10) : TextBox39.Text = xyz
            End If

            ' Both SV1 results of this case have their own boxes (14/38 for the steam-water
            ' result, 16/40 for water). SV2 uses 18/21, so none of the three overwrite each other.
            If mW1H10 > -1000 Then
                TextBox16.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H10: = " : xyz = fo34(mW1H10) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoW1H10: = " : xyz = fo41(rhoW1H10) : TextBox23.Text = xyz
            End If

            If mW2H10 > -1000 Then
                TextBox18.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H10: = " : xyz = fo34(mW2H10) : TextBox21.Text = xyz
                TextBox25.Text = "Dichte in kg/m^3: rhoW2H10: = " : xyz = fo41(rhoW2H10) : TextBox26.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H11 covers a combined heater and evaporator with total area AG and both coefficients k1s
        ' and k2s: six inputs and three results.
        If Lastfall = "H11" Then

            TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"


            ooo = "" : oo = ""

            TextBox24.Text = "Modul 2: Aufheizen/Verdampfen des Behälterinhalts bei konstanter Zuströmung H11"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H11.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H11.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H11()

            TextBox1.Text = "Eintrittstemperatur des Heizmediums bei latenter Wärmeentbindung in °C: tH = "
            TextBox2.Text = "Gesamtheizfläche des kombinierten Wassererwärmers- und -verdampfers in m^2: AG = "
            TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "
            TextBox4.Text = "Wärmedurchgangskoeffizient des Wasserverdampfers in W/(m^2 K): k'' = "
            TextBox5.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "
            TextBox6.Text = "Temperatur des Wasserzuflusses mZ in °C: tZ = "

            If tH = -1000 Then TextBox17.Text = "" Else xyz = fo30(tH) : TextBox17.Text = xyz
            If AG = -1000 Then TextBox19.Text = "" Else xyz = fo33(AG) : TextBox19.Text = xyz
            If k1s = -1000 Then TextBox29.Text = "" Else xyz = fo50(k1s) : TextBox29.Text = xyz
            ' k2s sits next to k1s in TextBox30, so the two coefficients show against labels 3 and
            ' 4.
            If k2s = -1000 Then TextBox30.Text = "" Else xyz = fo50(k2s) : TextBox30.Text = xyz
            If mZ = -1000 Then TextBox20.Text = "" Else xyz = fo24(mZ) : TextBox20.Text = xyz
            If tZ = -1000 Then TextBox31.Text = "" Else xyz = fo20(tZ) : TextBox31.Text = xyz

            ' The three result blocks use the same boxes as in H10: 14/38, 16/40 and 18/21, each
            ' with its density pair.
            If mWD1H11 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H11: = " : xyz = fo34(mWD1H11) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoWD1H11: = " : xyz = fo23(rhoWD1H11) : TextBox39.Text = xyz
            End If

            If mW1H11 > -1000 Then
                TextBox16.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H11: = " : xyz = fo34(mW1H11) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoW1H11: = " : xyz = fo41(rhoW1H11) : TextBox23.Text = xyz
            End If

            If mW2H11 > -1000 Then
                TextBox18.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H11: = " : xyz = fo34(mW2H11) : TextBox21.Text = xyz
                TextBox25.Text = "Dichte in kg/m^3: rhoW2H11: = " : xyz = fo41(rhoW2H11) : TextBox26.Text = xyz
            End If

            GoTo ENDE1
        End If


        ' H12 is H11 plus mH, HMED and cH. Its nine inputs are the most of any heating case, and
        ' the last one, cH, lands in TextBox34.
        If Lastfall = "H12" Then

            TextBox130.Text = "Nach evtl. Änderungen 'Speichern' drücken!"


            ooo = "" : oo = ""

            TextBox24.Text = "Modul 2: Aufheizen/Verdampfen des Behälterinhalts bei konstanter Zuströmung H12"
            PictureBox1.Image = System.Drawing.Image.FromFile(Programmdatei + "H12.jpg") : PictureBox1.Visible = True

            If Not File.Exists(Objektbezeichnung + "Behaelter.dat") Then ooo = "Behälterdatei nicht vorhanden! Variante Druckabsicherung erstellen!" : Beep() : GoTo ENDE1
            LADEN_Behaelter() : NULLEINTRAG()

            If Not File.Exists(Objektbezeichnung + "H12.dat") Then ooo = "Datei nicht vorhanden! Neueingabe!" : Beep() : GoTo ENDE1
            LADEN_H12()

            TextBox1.Text = "Eintrittstemperatur des Heizmediums bei fühlbarer Wärmeentbindung in °C: tH = "
            TextBox2.Text = "Gesamtheizfläche des kombinierten Wassererwärmers- und -verdampfers in m^2: AG = "
            TextBox3.Text = "Wärmedurchgangskoeffizient des Wassererwärmers in W/(m^2 K): k' = "
            TextBox4.Text = "Wärmedurchgangskoeffizient des Wasserverdampfers in W/(m^2 K): k'' = "
            TextBox5.Text = "Wasserzufluss in den Wärmebereitsteller in kg/s: mZ = "
            TextBox6.Text = "Temperatur des Wasserzuflusses mZ in °C: tZ = "
            TextBox7.Text = "Heizmedienstrom in kg/s: mH ="
            TextBox8.Text = "Art des Heizmediums (1 Wasser,  2 beliebiges Heizmedium): HMED = "
            TextBox9.Text = "Spezifische Wärmekapazität (nur bei HMED = 2) in J/(kg K): cH = "


            ' The first six inputs use the same boxes and formatters as in H11, so TextBox17 to
            ' TextBox31 read the same in both cases.
            If tH = -1000 Then TextBox17.Text = "" Else xyz = fo30(tH) : TextBox17.Text = xyz
            If AG = -1000 Then TextBox19.Text = "" Else xyz = fo33(AG) : TextBox19.Text = xyz
            If k1s = -1000 Then TextBox29.Text = "" Else xyz = fo50(k1s) : TextBox29.Text = xyz
            If k2s = -1000 Then TextBox30.Text = "" Else xyz = fo50(k2s) : TextBox30.Text = xyz
            If mZ = -1000 Then TextBox20.Text = "" Else xyz = fo24(mZ) : TextBox20.Text = xyz
            If tZ = -1000 Then TextBox31.Text = "" Else xyz = fo20(tZ) : TextBox31.Text = xyz
            If mH = -1000 Then TextBox32.Text = "" Else xyz = fo24(mH) : TextBox32.Text = xyz
            ' HMED moves to TextBox33 here, so the cH box below is TextBox34 rather than TextBox31
            ' as in H3, H6 and H9.
            If HMED = -1000 Then TextBox33.Text = "" Else xyz = fo20(HMED) : TextBox33.Text = xyz
            If HMED <> 1 Then
                If cH = -1000 Then TextBox34.Text = "" Else xyz = fo52(cH) : TextBox34.Text = xyz
            End If

            If mWD1H12 > -1000 Then
                TextBox14.Text = "Abblasestrom des SV1: Massestrom in kg/s: mWD1H12: = " : xyz = fo34(mWD1H12) : TextBox38.Text = xyz
                TextBox15.Text = "Dichte in kg/m^3: rhoWD1H12: = " : xyz = fo23(rhoWD1H12) : TextBox39.Text = xyz
            End If

            ' The SV1 water result uses 16/40 and 12/23, the boxes H1 to H6 give to SV2.
            If mW1H12 > -1000 Then
                TextBox16.Text = "Abblasestrom des SV1: Massestrom in kg/s: mW1H12: = " : xyz = fo34(mW1H12) : TextBox40.Text = xyz
                TextBox12.Text = "Dichte in kg/m^3: rhoW1H12: = " : xyz = fo41(rhoW1H12) : TextBox23.Text = xyz
            End If

            If mW2H12 > -1000 Then
                TextBox18.Text = "Abblasestrom des SV2: Massestrom in kg/s: mW2H12: = " : xyz = fo34(mW2H12) : TextBox21.Text = xyz
                TextBox25.Text = "Dichte in kg/m^3: rhoW2H12: = " : xyz = fo41(rhoW2H12) : TextBox26.Text = xyz
            End If


            GoTo ENDE1
        End If
ENDE1:

        ' Only messages put into ooo are shown here, and they replace whatever TextBox130 holds at
        ' that point.
        If ooo <> "" Then TextBox130.Text = ooo : Beep()
    End Sub
End Class

End Namespace
