' Clears one stored data set when Button5 is clicked: the checked radio button picks one of four
' files under the Objektbezeichnung path, and an existing file is rewritten with -1000 values. The
' two Zuleitung files get nine values, while the two Abblasesystem files get an empty string
' followed by nineteen values. NULLEINTRAG runs before the work and again after a selection was
' handled, and any text left in oo is shown in TextBox322 at the end.
Namespace Programm
Partial Public Class Form5
    Inherits System.Windows.Forms.Form


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        oo = ""
        TextBox322.Text = ""
        Call NULLEINTRAG()

        ' The previous image is held so it can be disposed only after the new one is in place;
        ' Image.FromFile keeps its file open, so without disposal each click would leave another
        ' image and file handle alive.
        Dim altesBild As Image = PictureBox1.Image
        PictureBox1.Image = Image.FromFile(Programmdatei & "Abblasesysteme.jpg")
        If altesBild IsNot Nothing Then altesBild.Dispose()
        PictureBox1.Visible = True
        N = 0
        oo = ""


        ' The checks run in order and each overwrites N, so if several buttons were checked the
        ' last one wins, e.g. 2 and 4 checked gives N = 4.
        If RadioButton1.Checked = True Then
            N = 1
        End If
        If RadioButton2.Checked = True Then
            N = 2
        End If
        If RadioButton3.Checked = True Then
            N = 3
        End If
        If RadioButton4.Checked = True Then
            N = 4
        End If


        ' With nothing checked, no file is touched and only the prompt is set.
        If N = 0 Then
            oo = "Welches System soll geleert werden? RadioButten aktivieren!"
            Beep()
        Else


            If N = 1 Then
                ' A missing file is skipped silently with no message, and nothing is created.
                If System.IO.File.Exists(Objektbezeichnung & "Zuleitung1.dat") = False Then
                Else
                    Datei = Objektbezeichnung & "Zuleitung1.dat"

                    ' OpenMode.Output truncates the existing file, and Write puts commas between
                    ' the values; file number 1 must not already be open, or FileOpen raises an
                    ' error.
                    FileOpen(1, Datei, OpenMode.Output)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    FileClose(1)
                End If
            End If

            If N = 2 Then
                If System.IO.File.Exists(Objektbezeichnung & "Zuleitung2.dat") = False Then
                Else
                    Datei = Objektbezeichnung & "Zuleitung2.dat"

                    FileOpen(1, Datei, OpenMode.Output)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    FileClose(1)
                End If
            End If

            If N = 3 Then
                If System.IO.File.Exists(Objektbezeichnung & "Abblasesystem1.dat") = False Then
                Else
                    Datei = Objektbezeichnung & "Abblasesystem1.dat"

                    FileOpen(1, Datei, OpenMode.Output)
                    ' This layout starts with an empty string field ahead of the nineteen -1000
                    ' values, twenty fields in all.
                    Write(1, "")
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    FileClose(1)
                End If
            End If

            If N = 4 Then
                If System.IO.File.Exists(Objektbezeichnung & "Abblasesystem2.dat") = False Then
                Else
                    Datei = Objektbezeichnung & "Abblasesystem2.dat"

                    FileOpen(1, Datei, OpenMode.Output)
                    Write(1, "")
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    Write(1, -1000)
                    FileClose(1)
                End If
            End If

            ' Runs only when a system was selected, whether or not its file existed.
            Call NULLEINTRAG()
        End If

        ' In a single-line If, the colon makes Beep part of the Then clause, so it sounds only
        ' when a message is pending.
        If oo <> "" Then TextBox322.Text = oo : Beep()
    End Sub

End Class
End Namespace
