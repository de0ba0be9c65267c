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
    Public LF(20) As String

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

    Public D(20) As Single

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
