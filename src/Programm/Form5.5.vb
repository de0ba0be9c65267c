Imports System.Math
Namespace Programm
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    'Behälterdaten (Lastfälle 1 bis 19), gelesen aus Behaelter.dat
    Public mW1(), rhoW1(), mWD1(), rhoWD1(), mD1(), rhoD1(), mW2(), rhoW2(), mD2(), rhoD2(), tW(), tWD(), tD(), D() As Single
    Public i, WF, DA, Ab As Integer
    'Übergabegrößen der Rechenroutinen: Drücke in MPa, Längen in m, Massenströme in kg/s,
    'Dichten in kg/m³, Viskositäten in Pa s, Enthalpien in J/kg
    Public pi, p, l, Zeta, dd, rho, t, eta, etaW, etaH, etaG, w, Dp, Dpf, wwf As Single
    Public rhos, rhoss, etas, etass, mW, mD, xWD, hS, hW, hh1, hH, rhoH01, etaH01, rhoG, pS, xD, m0 As Single

    'Löscht alle Beschriftungs- und Wertfelder (TextBox321 und TextBox322 bleiben)
    Sub NULLEINTRAG()
        For Each c As Control In Controls
            If TypeOf c Is TextBox AndAlso c IsNot TextBox321 AndAlso c IsNot TextBox322 Then c.Text = ""
        Next
    End Sub

    'Behaelter.dat in dem Format, das Form1/Form2 schreiben und lesen (Form2.LADEN_Behaelter)
    Sub LADEN_Behaelter()
        Dim B As New Form2
        B.Objektbezeichnung = Objektbezeichnung
        B.LADEN_Behaelter()
        pA1 = B.pA1 : pA2 = B.pA2
        mW1 = B.mW1 : rhoW1 = B.rhoW1 : mWD1 = B.mWD1 : rhoWD1 = B.rhoWD1 : mD1 = B.mD1 : rhoD1 = B.rhoD1
        mW2 = B.mW2 : rhoW2 = B.rhoW2 : mD2 = B.mD2 : rhoD2 = B.rhoD2 : tW = B.tW : tWD = B.tWD : tD = B.tD : D = B.D
        B.Dispose()
    End Sub

    'Zuleitung: 9 Zahlen
    Sub LADEN_Zuleitung1()
        LADEN_Zuleitung(Objektbezeichnung & "Zuleitung1.dat")
    End Sub
    Sub LADEN_Zuleitung2()
        LADEN_Zuleitung(Objektbezeichnung & "Zuleitung2.dat")
    End Sub
    Sub SPEICHERN_Zuleitung1()
        SPEICHERN_Zuleitung(Objektbezeichnung & "Zuleitung1.dat")
    End Sub
    Sub SPEICHERN_Zuleitung2()
        SPEICHERN_Zuleitung(Objektbezeichnung & "Zuleitung2.dat")
    End Sub
    Private Sub LADEN_Zuleitung(ByVal Name As String)
        FileOpen(1, Name, OpenMode.Input)
        Try
        Input(1, lZ) : Input(1, ZetaZ) : Input(1, dZ) : Input(1, DpZ0q) : Input(1, DpZq)
        Input(1, wW) : Input(1, wD) : Input(1, wND) : Input(1, p)
        Finally
            FileClose(1)
        End Try
    End Sub
    Private Sub SPEICHERN_Zuleitung(ByVal Name As String)
        FileOpen(1, Name, OpenMode.Output)
        Write(1, lZ) : Write(1, ZetaZ) : Write(1, dZ) : Write(1, DpZ0q) : Write(1, DpZq)
        Write(1, wW) : Write(1, wD) : Write(1, wND) : Write(1, p)
        FileClose(1)
    End Sub

    'Abblasesystem: 1 Text und 19 Zahlen
    Sub LADEN_Abblasesystem1()
        LADEN_Abblasesystem(Objektbezeichnung & "Abblasesystem1.dat")
    End Sub
    Sub LADEN_Abblasesystem2()
        LADEN_Abblasesystem(Objektbezeichnung & "Abblasesystem2.dat")
    End Sub
    Sub SPEICHERN_Abblasesystem1()
        SPEICHERN_Abblasesystem(Objektbezeichnung & "Abblasesystem1.dat")
    End Sub
    Sub SPEICHERN_Abblasesystem2()
        SPEICHERN_Abblasesystem(Objektbezeichnung & "Abblasesystem2.dat")
    End Sub
    Private Sub LADEN_Abblasesystem(ByVal Name As String)
        FileOpen(1, Name, OpenMode.Input)
        Try
        Input(1, Ausschrift)
        Input(1, pFG) : Input(1, SYS) : Input(1, epsA) : Input(1, lAb) : Input(1, ZetaAb) : Input(1, dAb) : Input(1, dWF)
        Input(1, lDA) : Input(1, ZetaDA) : Input(1, dDA) : Input(1, pGf) : Input(1, pGg) : Input(1, pGfg)
        Input(1, hWV) : Input(1, hWV0) : Input(1, wW) : Input(1, wAW) : Input(1, wD) : Input(1, wA)
        Finally
            FileClose(1)
        End Try
    End Sub
    Private Sub SPEICHERN_Abblasesystem(ByVal Name As String)
        FileOpen(1, Name, OpenMode.Output)
        Write(1, Ausschrift)
        Write(1, pFG) : Write(1, SYS) : Write(1, epsA) : Write(1, lAb) : Write(1, ZetaAb) : Write(1, dAb) : Write(1, dWF)
        Write(1, lDA) : Write(1, ZetaDA) : Write(1, dDA) : Write(1, pGf) : Write(1, pGg) : Write(1, pGfg)
        Write(1, hWV) : Write(1, hWV0) : Write(1, wW) : Write(1, wAW) : Write(1, wD) : Write(1, wA)
        FileClose(1)
    End Sub

    'Druckverlust Dp in MPa und Geschwindigkeit w in m/s für m, rho, eta in der Leitung l, Zeta, dd
    '(Darcy-Weisbach; Rohrreibungszahl laminar 64/Re, turbulent nach Swamee-Jain mit Rauigkeit k in m)
    Sub DVN(Optional ByVal k As Single = 0)
        Dim Re, lambda As Double
        w = m / (rho * pi * dd ^ 2 / 4)
        Re = rho * w * dd / eta
        If Re < 2320 Then lambda = 64 / Re Else lambda = 0.25 / Log10(k / (3.7 * dd) + 5.74 / Re ^ 0.9) ^ 2
        Dp = (lambda * l / dd + Zeta) * rho * w ^ 2 / 2 / 1000000
    End Sub

    'Zweiphasengemisch nach Lockhart-Martinelli/Chisholm (C = 20) aus den Verlusten von Wasser (Dpf) und Dampf (Dp) allein
    Sub DVNZ()
        Dp = Dpf + 20 * Sqrt(Dpf * Dp) + Dp
    End Sub

    'Größter Druckverlust der Zuleitung; Hinweis, wenn er den zulässigen übersteigt
    Sub TESTZ()
        If DpZ0q < Dp Then DpZ0q = Dp
        If DpZ0q > DpZq Then TextBox322.Text = "Druckverlust in der Zuleitung zu groß! (DP_vorh. > DP_zul.)"
    End Sub

    'Wasser (tW <= 115 °C): Wasserfallrohr (SYS 1, 5) und Abblaseleitung (SYS > 1) bis zum Fremdgegendruck pFG
    Sub DVAW()
        eta = ETAWF(t)
        If SYS = 1 Or SYS = 5 Then
            w = m / (rho * pi * dWF ^ 2 / 4)
            If wW < w Then wW = w
        End If
        Dp = 0
        If SYS > 1 Then
            l = lAb : Zeta = ZetaAb : dd = dAb : DVN(epsA)
            If wAW < w Then wAW = w
        End If
        If pGf < pFG + Dp Then pGf = pFG + Dp
    End Sub

    'Gas/Dampf (rho und eta bei 0,1 MPa): bei SYS 5 Dampfabblaserohr und Wasservorlage, dann Abblaseleitung
    '(isotherm: pG² = pS² + 2 pS Dp, Dp inkompressibel mit der Dichte beim Austrittsdruck pS)
    Sub DVAG()
        Dim rho0 As Single = rho
        pS = pFG
        If SYS = 5 Then
            rho = rho0 * pFG / 0.1
            l = lDA : Zeta = ZetaDA : dd = dDA : DVN(epsA)
            If wD < w Then wD = w
            hWV = Dp * 1000000 / (rhos * 9.81)
            If hWV0 < hWV Then hWV0 = hWV
            pS = pFG + Dp
        End If
        rho = rho0 * pS / 0.1
        l = lAb : Zeta = ZetaAb : dd = dAb : DVN(epsA)
        If wA < w Then wA = w
        If pGg < Sqrt(pS ^ 2 + 2 * pS * Dp) Then pGg = Sqrt(pS ^ 2 + 2 * pS * Dp)
        rho = rho0
    End Sub

    'Heißwasser/Nassdampf mit Mischungsenthalpie hh1: Entspannung auf 0,1 MPa (Dampfanteil xD, homogenes Gemisch);
    'bei SYS 5 Dampf über das Dampfabblaserohr, Wasser über das Wasserfallrohr
    Sub DVAND()
        xD = Max(0, Min(1, (hh1 - hWF(99.6, 0.1)) / (hSF(99.6) - hWF(99.6, 0.1))))
        pS = pFG
        m0 = m
        If SYS = 5 And xD > 0 Then
            m = xD * m0 : rho = rhoss * pFG / 0.1 : eta = etass
            l = lDA : Zeta = ZetaDA : dd = dDA : DVN(epsA)
            If wD < w Then wD = w
            hWV = Dp * 1000000 / (rhos * 9.81)
            If hWV0 < hWV Then hWV0 = hWV
            pS = pFG + Dp
            w = (1 - xD) * m0 / (rhos * pi * dWF ^ 2 / 4)
            If wW < w Then wW = w
            m = m0
        End If
        rho = 1 / (xD / (rhoss * pS / 0.1) + (1 - xD) / rhos)
        eta = 1 / (xD / etass + (1 - xD) / etas)
        l = lAb : Zeta = ZetaAb : dd = dAb : DVN(epsA)
        If wA < w Then wA = w
        If pGfg < pS + Dp Then pGfg = pS + Dp
    End Sub

    'Dynamische Viskosität in Pa s: Wasser (Vogel), Dampf und Luft bei niedrigem Druck (Druckeinfluss vernachlässigt)
    Function ETAWF(ByVal t)
        ETAWF = 0.00002414 * 10 ^ (247.8 / (t + 273.15 - 140))
    End Function
    Function ETAHF(ByVal t, ByVal p)
        ETAHF = (8.02 + 0.0407 * t) * 0.000001
    End Function
    Function ETAGF(ByVal t)
        ETAGF = 0.000001458 * (t + 273.15) ^ 1.5 / (t + 273.15 + 110.4)
    End Function
    'Dampf bei 0,1 MPa zur Enthalpie h: Temperatur aus h (cp = 2000 J/kgK ab Sättigung), Dichte als ideales Gas
    Function RHOH01F(ByVal h)
        RHOH01F = 100000 / (461.5 * (Max(99.6, 99.6 + (h - hSF(99.6)) / 2000) + 273.15))
    End Function
    Function ETAH01F(ByVal h)
        ETAH01F = ETAHF(Max(99.6, 99.6 + (h - hSF(99.6)) / 2000), 0.1)
    End Function

    'Stoffwerte aus Form1 (eine Fassung für alle)
    Function hHF(ByVal t, ByVal p)
        Return My.Forms.Form1.hHF(t, p)
    End Function
    Function hWF(ByVal t, ByVal p)
        Return My.Forms.Form1.hWF(t, p)
    End Function
    Function hSF(ByVal t)
        Return My.Forms.Form1.hSF(t)
    End Function
    Function rhoGF(ByVal t, ByVal p)
        Return My.Forms.Form1.rhoGF(t, p)
    End Function
End Class
End Namespace
