Namespace Programm
Partial Public Class Form8
    Inherits Form

    'ENDE: schließt das Fenster
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Close raises FormClosing first, so a handler there can still cancel closing.
        Me.Close()
    End Sub
End Class
End Namespace
