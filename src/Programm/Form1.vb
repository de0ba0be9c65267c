' Holds the whole state of a Windows Forms window as class-level fields: public strings, 32-bit
' integers, single-precision numbers and unsized arrays, then Friend WithEvents references to
' picture box, text boxes, buttons, radio buttons, labels, panels and group boxes. No field has an
' initializer, so every number starts at zero, every string and array at Nothing, and every
' control reference at Nothing until something assigns it. Because the values are fields of the
' form instance rather than locals or parameters, any code holding the form can read or overwrite
' them, and a value written by one event handler is still there when another runs.
Namespace Programm
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are plain fields, not properties, so assigning one raises no change notification and
    ''' updates no control; a text box showing one of these values changes only when its Text is set
    ''' again.
    ''' </summary>
    Public Datei As String
    ''' <summary>
    ''' An unassigned String field is Nothing; the &amp; operator treats Nothing as an empty string,
    ''' but calling a member such as Length or Trim on it throws a NullReferenceException.
    ''' </summary>
    Public oo As String
    Public ooo As String
    Public Objektbezeichnung As String
    Public Programmdatei As String
    Public xyz As String
    ''' <summary>
    ''' Declared without bounds, this array is Nothing until a ReDim or an assignment gives it
    ''' storage; indexing it before then throws a NullReferenceException, and a ReDim without
    ''' Preserve discards whatever it held before.
    ''' </summary>
    Public LF() As String
    Public LFi As String
    Public Lastfall As String

    ''' <summary>
    ''' Integer is a signed 32-bit value from -2147483648 to 2147483647, and Visual Basic checks
    ''' integer arithmetic by default, so a result outside that range throws an OverflowException
    ''' unless the project turns the checks off.
    ''' </summary>
    Public StartOK As Integer
    Public V As Integer
    Public SG As Integer
    Public Steuerung As Integer
    Public DP As Integer
    ''' <summary>
    ''' As form fields these keep their last value after any loop that uses them has finished, and
    ''' every method of the form shares the same variable rather than getting its own copy.
    ''' </summary>
    Public i As Integer
    Public imax As Integer
    Public Di As Integer
    Public CHARM As Integer
    Public HMED As Integer
    Public Hilf As Integer
    Public n As Integer

    ''' <summary>
    ''' Single keeps about 7 significant decimal digits: near 100000 the spacing between
    ''' representable values is 0.0078125, so 100000.0F + 0.001F stays 100000.0; mixing these fields
    ''' with Double literals widens the expression to Double, and storing it back narrows it again.
    ''' </summary>
    Public pA1 As Single
    Public pA1null As Single
    Public pA2 As Single
    Public pA2null As Single
    Public pAnl As Single
    Public H1 As Single
    Public H2 As Single
    Public W As Single
    Public Omega As Single
    Public Omegastern As Single
    Public tmin As Single
    Public tWN As Single
    Public tDN As Single
    Public pA1theor As Single
    Public pA2theor As Single
    Public rhoW As Single
    ''' <summary>
    ''' An unassigned Single is 0.0, and Single division by zero throws nothing: 1 / 0.0F gives
    ''' Infinity and 0 / 0.0F gives NaN, which then spreads silently through later arithmetic.
    ''' </summary>
    Public g As Single
    ''' <summary>
    ''' A Single field, not a constant: it holds 0 until assigned, and storing Math.PI, a Double,
    ''' here keeps only about 7 significant digits.
    ''' </summary>
    Public pi As Single

    Public mW1i As Single
    Public rhoW1i As Single
    Public mWD1i As Single
    Public rhoWD1i As Single
    Public mD1i As Single
    Public rhoD1i As Single
    Public mW2i As Single
    Public rhoW2i As Single
    Public mD2i As Single
    Public rhoD2i As Single
    Public tWi As Single
    Public tWDi As Single
    Public tDi As Single
    ''' <summary>
    ''' Each of these arrays is sized separately; dimensioning one leaves the others Nothing, so
    ''' code that indexes several with the same subscript needs each one dimensioned to at least
    ''' that upper bound.
    ''' </summary>
    Public mW1() As Single
    Public rhoW1() As Single
    Public mWD1() As Single
    Public rhoWD1() As Single
    Public mD1() As Single
    Public rhoD1() As Single
    Public mW2() As Single
    Public rhoW2() As Single
    Public mD2() As Single
    Public rhoD2() As Single
    Public tW() As Single
    Public tWD() As Single
    Public tD() As Single
    ''' <summary>
    ''' For a one-dimensional array, ReDim Preserve can grow or shrink it while keeping the
    ''' surviving elements; shrinking drops the trailing ones.
    ''' </summary>
    Public D() As Single

    Public pRP As Single
    Public HRP As Single
    Public tP As Single
    Public HP As Single
    Public apK As Single
    Public bpK As Single
    Public cpK As Single
    Public dpK As Single
    Public VMAX As Single
    Public pP As Single
    Public mD1P As Single
    Public mW1P As Single
    Public mW2P As Single
    Public rhoD1P As Single
    Public rhoW1P As Single
    Public rhoW2P As Single

    Public Hq As Single
    Public HFstern As Single
    Public HF As Single
    Public Vp As Single
    Public V0 As Single
    Public V00 As Single
    Public t As Single
    Public mW As Single
    Public p As Single
    Public tS As Single
    Public TG As Single
    Public vH As Single
    Public pstern As Single
    Public lnp As Single
    Public pV As Single
    Public HV As Single
    Public tV As Single
    Public kvstern As Single

    Public mD1V As Single
    Public mW1V As Single
    Public mW2V As Single
    Public mWD1V As Single
    Public rhoD1V As Single
    Public rhoW1V As Single
    Public rhoW2V As Single
    Public rhoWD1V As Single
    Public hW As Single
    Public DhV As Single
    Public xWDV As Single
    Public hWS As Single
    Public m As Single
    Public rhoS As Single
    Public tVS As Single
    Public pND As Single
    Public tVSS As Single

    Public pM As Single
    Public HM As Single
    Public tM As Single
    Public kvsternM As Single
    Public dD As Single
    Public dinnen As Single
    Public A As Single
    Public xT As Single
    Public mD1M As Single
    Public mD2M As Single
    Public mW2M As Single
    Public rhoD1M As Single
    Public rhoD2M As Single
    Public rhoW2M As Single
    Public mm As Single
    Public alpha As Single
    Public pNDstern As Single
    Public kappa As Single
    Public hS As Single
    Public hhM As Single
    Public hH As Single
    Public x As Single
    Public xmax As Single
    Public tMS As Single
    Public rhoG As Single
    Public rhoM As Single
    Public rhoH As Single
    Public rhoD As Single
    Public t0 As Single
    Public t00 As Single

    Public pR As Single
    Public HR As Single
    Public tR As Single
    Public dR As Single
    Public mD1R As Single
    Public mW1R As Single
    Public mW2R As Single
    Public mWD1R As Single
    Public rhoD1R As Single
    Public rhoW1R As Single
    Public rhoW2R As Single
    Public rhoWD1R As Single
    Public xWDR As Single
    Public tRS As Single
    Public pBD As Single
    Public tRSS As Single
    Public pRD As Single
    Public tRD As Single
    Public dRD As Single
    Public mWD1RD As Single
    Public rhoWD1RD As Single
    Public hRD As Single
    Public rhoRD As Single

    Public QH As Single
    Public tmax As Single

    Public mW1H1 As Single
    Public rhoW1H1 As Single
    Public mW2H1 As Single
    Public rhoW2H1 As Single
    Public tH As Single
    Public A1s As Single
    Public k1s As Single
    Public mW1H2 As Single
    Public rhoW1H2 As Single
    Public mW2H2 As Single
    Public rhoW2H2 As Single
    Public mH As Single
    Public cH As Single
    Public mW1H3 As Single
    Public rhoW1H3 As Single
    Public mW2H3 As Single
    Public rhoW2H3 As Single
    Public mW1H4 As Single
    Public rhoW1H4 As Single
    Public mW2H4 As Single
    Public rhoW2H4 As Single
    Public mZ As Single
    Public mW1H5 As Single
    Public rhoW1H5 As Single
    Public mW2H5 As Single
    Public rhoW2H5 As Single
    Public mW1H6 As Single
    Public rhoW1H6 As Single
    Public mW2H6 As Single
    Public rhoW2H6 As Single
    Public mWD1H7 As Single
    Public rhoWD1H7 As Single
    Public mWD1H8 As Single
    Public rhoWD1H8 As Single
    Public mWD1H9 As Single
    Public rhoWD1H9 As Single
    Public A2s As Single
    Public k2s As Single
    Public mW1H10 As Single
    Public rhoW1H10 As Single
    Public mWD1H10 As Single
    Public rhoWD1H10 As Single
    Public mW1H11 As Single
    Public rhoW1H11 As Single
    Public mWD1H11 As Single
    Public rhoWD1H11 As Single
    Public mW1H12 As Single
    Public rhoW1H12 As Single
    Public mWD1H12 As Single
    Public rhoWD1H12 As Single
    Public mW2H10 As Single
    Public rhoW2H10 As Single
    Public mW2H11 As Single
    Public rhoW2H11 As Single
    Public mW2H12 As Single
    Public rhoW2H12 As Single

    Public tZ As Single
    Public AG As Single
    Public cW As Single
    Public DVDT As Single
    Public CCH As Single
    Public CCZ As Single
    Public PHI As Single
    Public tHS As Single
    Public tHSS As Single
    Public tHstern As Single

    Public tSo As Single

    Public mWD As Single


    ''' <summary>
    ''' WithEvents lets handlers be bound with Handles clauses, and assigning a different control
    ''' instance to such a field moves those handlers onto the new instance; Friend makes the
    ''' reference visible to all code in the same assembly.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When AutoCheck is on, checking one RadioButton unchecks the others in the same parent
    ''' container, so which panel or group box holds each of these decides how they exclude each
    ''' other.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A Panel is a container of its own, so radio buttons placed in different panels do not clear
    ''' one another when checked.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The order of these field declarations has no effect on layout or tab order; those come from
    ''' each control's Location, Parent and TabIndex.
    ''' </summary>
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is always a String, and turning it into a number with CSng or Single.Parse
    ''' follows the current culture's decimal separator, so "1,5" and "1.5" can give different
    ''' results or throw depending on the machine's settings.
    ''' </summary>
    Friend WithEvents TextBox130 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox131 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' As with the other control fields, this reference is Nothing until something assigns it, so
    ''' touching it before then throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox

End Class
End Namespace
