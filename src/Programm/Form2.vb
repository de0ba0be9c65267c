Namespace Programm
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' VB bounds are upper indices, so every array here holds 21 rows (0 to 20), and the grid has
    ''' 19 columns (0 to 18).
    ''' </summary>
    Public ooo(20, 18) As String
    ''' <summary>
    ''' LF has the same 0-to-20 bound as the rows of ooo, so each row index there has one matching
    ''' entry here.
    ''' </summary>
    Public LF(20) As String

    ''' <summary>
    ''' These thirteen Single arrays share the 0-to-20 bound with LF and ooo, so one row index
    ''' addresses the same position in each of them; every element starts at 0.0 until code assigns
    ''' it.
    ''' </summary>
    Public mW1(20) As Single
    Public rhoW1(20) As Single
    Public mWD1(20) As Single
    Public rhoWD1(20) As Single
    Public mD1(20) As Single
    Public rhoD1(20) As Single
    Public mW2(20) As Single
    Public rhoW2(20) As Single
    Public mD2(20) As Single
    Public rhoD2(20) As Single
    Public tW(20) As Single
    Public tWD(20) As Single
    Public tD(20) As Single

    ''' <summary>
    ''' D has the same 21-entry bound as the arrays above.
    ''' </summary>
    Public D(20) As Single

    ''' <summary>
    ''' String fields start as Nothing, so code that reads them before assignment must allow for
    ''' that.
    ''' </summary>
    Public Datei As String
    Public Objektbezeichnung As String
    Public xyz As String
    ''' <summary>
    ''' Integer fields start at 0. Because they are Public fields rather than locals, their values
    ''' persist between method calls, and any code holding this form instance can read or change
    ''' them.
    ''' </summary>
    Public V, SG, DP, i, imax As Integer
    ''' <summary>
    ''' Single fields start at 0.0; Single arithmetic follows IEEE rules, so dividing by one of them
    ''' before it is set yields Infinity or NaN instead of throwing.
    ''' </summary>
    Public pA1, pA2, pAnl, H1, H2, W, Omega, Omegastern, tmin, tWN, tDN As Single

    ''' <summary>
    ''' Declaring the 160 text boxes WithEvents lets methods with Handles clauses receive their
    ''' events; assigning a new object to one of these fields moves those handlers to it.
    ''' </summary>
    Friend WithEvents TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17, TextBox18, TextBox19, TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32, TextBox33, TextBox34, TextBox35, TextBox36, TextBox37, TextBox38, TextBox39, TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41, TextBox42, TextBox43, TextBox44, TextBox45, TextBox46, TextBox47, TextBox48, TextBox49, TextBox50, TextBox51, TextBox52, TextBox53, TextBox54, TextBox55, TextBox56, TextBox57, TextBox58, TextBox59, TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61, TextBox62, TextBox63, TextBox64, TextBox65, TextBox66, TextBox67, TextBox68, TextBox69, TextBox70, TextBox71, TextBox72, TextBox73, TextBox74, TextBox75, TextBox76, TextBox77, TextBox78, TextBox79, TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox81, TextBox82, TextBox83, TextBox84, TextBox85, TextBox86, TextBox87, TextBox88, TextBox89, TextBox90, TextBox91, TextBox92, TextBox93, TextBox94, TextBox95, TextBox96, TextBox97, TextBox98, TextBox99, TextBox100 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox101, TextBox102, TextBox103, TextBox104, TextBox105, TextBox106, TextBox107, TextBox108, TextBox109, TextBox110, TextBox111, TextBox112, TextBox113, TextBox114, TextBox115, TextBox116, TextBox117, TextBox118, TextBox119, TextBox120 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox121, TextBox122, TextBox123, TextBox124, TextBox125, TextBox126, TextBox127, TextBox128, TextBox129, TextBox130, TextBox131, TextBox132, TextBox133, TextBox134, TextBox135, TextBox136, TextBox137, TextBox138, TextBox139, TextBox140 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox141, TextBox142, TextBox143, TextBox144, TextBox145, TextBox146, TextBox147, TextBox148, TextBox149, TextBox150, TextBox151, TextBox152, TextBox153, TextBox154, TextBox155, TextBox156, TextBox157, TextBox158, TextBox159, TextBox160 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1, Panel2, Panel3, Panel4, Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button

    ''' <summary>
    ''' The constructor calls InitializeComponent so the form's controls are set up before the new
    ''' instance is returned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing components throws.
        Try
            ' When disposing is False the call comes from the finalizer, where managed objects
            ' must not be touched; components can also be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
