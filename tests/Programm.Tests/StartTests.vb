Namespace Programm.Tests
    Public Class StartTests
        <Fact>
        Public Sub Form1IsTheStartForm()
            Dim f As New Global.Programm.Form1()
            Assert.Equal(0, f.StartOK)
            f.Dispose()
        End Sub
    End Class
End Namespace
