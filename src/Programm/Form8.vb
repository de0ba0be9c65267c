' Holds the state of a Windows Forms window: text fields, integer counters, large Single arrays
' and the controls the window shows. Creating the form allocates every bounded array field and
' then builds the controls. OnLoad then clears the client area and resets four integer counters to
' zero. Dispose frees the component container before the base form releases its own resources. All
' data fields are Public, so other code can read or fill them between these steps.
Imports System.Drawing.Drawing2D


Namespace Programm
Partial Public Class Form8
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Like the other String fields here, it starts as Nothing, not an empty string, until
    ''' something assigns it.
    ''' </summary>
    Public Datei As String
    Public cc1 As String
    Public cc2 As String
    Public cc3 As String
    Public cc4 As String
    Public cc5 As String
    Public cc6 As String
    Public cc7 As String
    Public cc8 As String
    Public ooo As String
    Public Speicherfeld As String
    Public Feld As String

    '       Strukturvariablen
    Public Korrekturzahl_BT As Integer, Korrekturzahl_BQ As Integer, Sperre As Integer, Kontrolle As Integer, imax As Integer, kmax As Integer, k As Integer, i As Integer, iKollektor As Integer, Zahl As Integer, BS As Integer, BSmax As Integer, Zeit As Integer, Zeitmax As Integer, GanzeStunde As Integer, Stunde As Integer, Stunde1 As Integer, Uhrbeginn As Integer, Jahre As Integer, Jahremax As Integer, Monat As Integer, Betriebmax As Integer, Teilung As Integer, Stundemin As Integer, Stundemax As Integer, Stundea As Integer, Stundeb As Integer, Stundec As Integer, Netz As Integer
    ''' <summary>
    ''' In a VB declaration list, entries without their own As clause take the type of the next As
    ''' clause, so VSim through toben are Single arrays like QKollektor. Each bound of 90000 gives
    ''' indices 0 to 90000, which is 90001 elements. The 23 arrays are allocated at construction for
    ''' every instance: 23 × 90001 × 4 bytes is 8,280,092 bytes, about 8.3 MB per form.
    ''' </summary>
    Public Hoehe As Single, Laenge As Single, Breite As Single, Vh As Single, dK As Single, Dz As Single, mist As Single, VSim(90000), Arbeit(90000), QSonne(90000), QErde(90000), t11(90000), t12(90000), t13(90000), t14(90000), t21(90000), t22(90000), t23(90000), t24(90000), t31(90000), t32(90000), t33(90000), t34(90000), t41(90000), t42(90000), t43(90000), t44(90000), tKV(90000), tKR(90000), toben(90000), QKollektor As Single, Dtau As Single, TSim As Single, TKollektor As Single, Tiefe1 As Single, Tiefe2 As Single, Tiefe3 As Single, Tiefe4 As Single, Breite1 As Single, Breite2 As Single, Breite3 As Single, Breite4 As Single
    ''' <summary>
    ''' x0 and y0 are Double while the rest are Single. Any expression that mixes them widens to
    ''' Double and must be narrowed again to store into a Single field.
    ''' </summary>
    Public x As Single, y As Single, x1 As Single, x2 As Single, tmin As Single, tmax As Single, t1 As Single, t2 As Single, dHH As Single, tMittel As Single, Stundeteil As Single, x0 As Double, y0 As Double, LL As Single, HH As Single, xLL As Single, yH As Single

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Runs when the form is first shown. It replaces the base implementation rather than extending
    ''' it.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Dim g As Graphics
        ' CreateGraphics returns a fresh Graphics bound to the window handle. It is used only for
        ' this one Clear call.
        g = Me.CreateGraphics
        g.Clear(Me.BackColor)
        ' Disposing at once releases the device context. Keeping the object for later drawing
        ' would hold that handle open.
        g.Dispose()
        '               Setzen von Initialisierungszahlen
        Korrekturzahl_BT = 0
        Korrekturzahl_BQ = 0
        ' The reset happens at load time, not at construction. Any values other code assigns to
        ' these counters after New but before the form is shown are overwritten here.
        Sperre = 0
        Kontrolle = 0
    End Sub

    ''' <summary>
    ''' The array fields with declared bounds are allocated as field initializers before this body
    ''' runs. The controls therefore exist only after InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is touched only on an explicit dispose. During finalization other managed
        ' objects may already be collected, so they are left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This call runs whether or not disposing is True, so the base form always gets to release
        ' its window resources.
        MyBase.Dispose(disposing)
    End Sub


    ''' <summary>
    ''' Because these controls are declared WithEvents, handlers bound with Handles clauses follow
    ''' the field. Assigning a different control to one of these fields moves those handlers to the
    ''' new instance. Friend access lets other code in the same assembly reach the controls
    ''' directly.
    ''' </summary>
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
End Class
End Namespace
