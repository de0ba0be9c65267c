' Saves and loads a data set of 14 scalar values, 19 rows of 15 values each and a final count
' imax, in a sequential text file named from Objektbezeichnung, and shows the rows in a grid of 19
' by 16 text boxes. Button1_Click writes the column captions and then calls MASKENEINTRAG, which
' reads the file through LADEN_Behaelter, stages every row in ooo and copies ooo into the boxes.
' SPEICHERUNG_Behaelter and LADEN_Behaelter must list the same values in the same order, because
' that order is the file format. All values sit in fields outside these methods, so a load
' replaces whatever the form held before.
Namespace Programm
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' Cleared by MASKENEINTRAG each time the grid is refilled. No other code here writes to it.
    ''' </summary>
    Friend WithEvents TextBox323 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The 16 header boxes get the captions of the grid columns in column order, from "i" in
        ' TextBox1 to "D(i)" in TextBox16. These are plain caption strings, not values.
        TextBox1.Text = "i" : TextBox2.Text = "LF(i)" : TextBox3.Text = "mW1(i)" : TextBox4.Text = "rhoW1(i)"
        TextBox5.Text = "mWD1(i)" : TextBox6.Text = "rhoWD1(i)" : TextBox7.Text = "mD1(i)" : TextBox8.Text = "rhoD1(i)"
        TextBox9.Text = "mW2(i)" : TextBox10.Text = "rhoW2(i)" : TextBox11.Text = "mD2(i)" : TextBox12.Text = "rhoD2(i)"
        TextBox13.Text = "tW(i)" : TextBox14.Text = "tWD(i)" : TextBox15.Text = "tD(i)" : TextBox16.Text = "D(i)"

        ' Each click reloads from disk, so anything typed into the grid boxes is overwritten by
        ' the file contents.
        MASKENEINTRAG()
    End Sub

    'ÀÀÀSpeichern und laden der Daten ÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀÀ

    Sub SPEICHERUNG_Behaelter()
        ' The name is Objektbezeichnung with "Behaelter.dat" appended, so "Tank1" gives
        ' "Tank1Behaelter.dat". A name without a folder resolves against the current directory.
        Datei = Objektbezeichnung + "Behaelter.dat"

        ' OpenMode.Output creates the file or truncates an existing one. File number 1 is fixed
        ' and is also used by LADEN_Behaelter, so nothing else may hold number 1 open while either
        ' routine runs.
        FileOpen(1, Datei, OpenMode.Output)
        ' Write emits comma-delimited fields, with strings in quotes, in a form that Input can
        ' parse back. The sequence of these calls defines the file layout.
        Write(1, V) : Write(1, SG) : Write(1, DP)
        Write(1, pA1) : Write(1, pA2) : Write(1, pAnl)
        Write(1, H1) : Write(1, H2) : Write(1, W)
        Write(1, Omega) : Write(1, Omegastern)
        Write(1, tmin) : Write(1, tWN) : Write(1, tDN)
        ' Only indices 1 to 19 are stored, and index 0 is never written. The file therefore holds
        ' 14 scalars, then 19 times 15 = 285 row values, then imax, for 300 values in all.
        For i = 1 To 19
            Write(1, LF(i)) : Write(1, mW1(i)) : Write(1, rhoW1(i)) : Write(1, mWD1(i))
            Write(1, rhoWD1(i)) : Write(1, mD1(i)) : Write(1, rhoD1(i)) : Write(1, mW2(i))
            Write(1, rhoW2(i)) : Write(1, mD2(i)) : Write(1, rhoD2(i)) : Write(1, tW(i))
            Write(1, tWD(i)) : Write(1, tD(i)) : Write(1, D(i))
        Next i
        ' imax comes after all the rows, so a reader must consume every row before it can reach
        ' this value.
        Write(1, imax)
        ' Closing flushes buffered output. Until this call completes, the file on disk may be
        ' incomplete.
        FileClose(1)
    End Sub

    Sub LADEN_Behaelter()
        Datei = Objektbezeichnung + "Behaelter.dat"

        ' The open sits outside the Try. If the file is missing, the exception goes straight to
        ' the caller and no field is changed.
        FileOpen(1, Datei, OpenMode.Input)
        ' Finally releases file number 1 even when an Input fails, for example on a file shorter
        ' than 300 values. Fields read before the failure keep their new values, so the data can
        ' end up partly loaded.
        Try
        ' Input converts each field to the type of its target variable. A field that cannot be
        ' converted throws, and the Finally below still closes the file.
        Input(1, V) : Input(1, SG) : Input(1, DP)
        Input(1, pA1) : Input(1, pA2) : Input(1, pAnl)
        Input(1, H1) : Input(1, H2) : Input(1, W)
        Input(1, Omega) : Input(1, Omegastern)
        Input(1, tmin) : Input(1, tWN) : Input(1, tDN)

        ' This loop must mirror the write loop exactly. Adding, removing or swapping a field on
        ' only one side shifts every later value into the wrong variable.
        For i = 1 To 19
            Input(1, LF(i)) : Input(1, mW1(i)) : Input(1, rhoW1(i)) : Input(1, mWD1(i))
            Input(1, rhoWD1(i)) : Input(1, mD1(i)) : Input(1, rhoD1(i)) : Input(1, mW2(i))
            Input(1, rhoW2(i)) : Input(1, mD2(i)) : Input(1, rhoD2(i)) : Input(1, tW(i))
            Input(1, tWD(i)) : Input(1, tD(i)) : Input(1, D(i))
        Next i

        ' imax is read last, matching its position in the file. The grid filling below does not
        ' use it.
        Input(1, imax)
        Finally
            FileClose(1)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the file, builds ooo as a 19 by 16 table with one row per index and the row number in
    ''' column 1, then copies the table into TextBox17 to TextBox320. Because it loads first, a
    ''' missing or short file raises an exception here before any box is changed.
    ''' </summary>
    Sub MASKENEINTRAG()
        ' Datei mit dem aktuellen Namen laden und Inhalt eintragen
        LADEN_Behaelter()

        TextBox323.Text = ""

        ' Mit der Schleife werden die Daten in die Masken eingetragen

        For j = 1 To 19
            ' Column 1 always holds the row number, even when the row is empty.
            ooo(j, 1) = j
            ' An empty LF marks the row as unused. Its caption cell becomes "" and the other 14
            ' cells become 0, even if the arrays hold data. For example, with LF(5) = "" and
            ' mW1(5) = 2.5, ooo(5, 3) becomes 0.
            If LF(j) <> "" Then
                ' Columns 2 to 16 follow the same field order as the captions in Button1_Click.
                ooo(j, 2) = LF(j)
                ooo(j, 3) = mW1(j)
                ooo(j, 4) = rhoW1(j)
                ooo(j, 5) = mWD1(j)
                ooo(j, 6) = rhoWD1(j)
                ooo(j, 7) = mD1(j)
                ooo(j, 8) = rhoD1(j)
                ooo(j, 9) = mW2(j)
                ooo(j, 10) = rhoW2(j)
                ooo(j, 11) = mD2(j)
                ooo(j, 12) = rhoD2(j)
                ooo(j, 13) = tW(j)
                ooo(j, 14) = tWD(j)
                ooo(j, 15) = tD(j)
                ooo(j, 16) = D(j)
            Else
                ' Blank rows still get every cell set, so no value left in ooo from an earlier
                ' load survives into the grid.
                ooo(j, 2) = ""
                ooo(j, 3) = 0
                ooo(j, 4) = 0
                ooo(j, 5) = 0
                ooo(j, 6) = 0
                ooo(j, 7) = 0
                ooo(j, 8) = 0
                ooo(j, 9) = 0
                ooo(j, 10) = 0
                ooo(j, 11) = 0
                ooo(j, 12) = 0
                ooo(j, 13) = 0
                ooo(j, 14) = 0
                ooo(j, 15) = 0
                ooo(j, 16) = 0
            End If
        Next j
        ' Row r fills 16 consecutive boxes starting at 17 + 16 * (r - 1), with the box numbers
        ' running opposite to the column order. For row 1, TextBox17 gets column 16 (D) and
        ' TextBox32 gets column 1 (the row number 1).
        TextBox17.Text = ooo(1, 16)
        TextBox18.Text = ooo(1, 15)
        TextBox19.Text = ooo(1, 14)
        TextBox20.Text = ooo(1, 13)
        TextBox21.Text = ooo(1, 12)
        TextBox22.Text = ooo(1, 11)
        TextBox23.Text = ooo(1, 10)
        TextBox24.Text = ooo(1, 9)
        TextBox25.Text = ooo(1, 8)
        TextBox26.Text = ooo(1, 7)
        TextBox27.Text = ooo(1, 6)
        TextBox28.Text = ooo(1, 5)
        TextBox29.Text = ooo(1, 4)
        TextBox30.Text = ooo(1, 3)
        TextBox31.Text = ooo(1, 2)
        TextBox32.Text = ooo(1, 1)

        ' Row 2 starts at 17 + 16 = 33. TextBox33 gets D and TextBox48 gets the row number.
        TextBox33.Text = ooo(2, 16)
        TextBox34.Text = ooo(2, 15)
        TextBox35.Text = ooo(2, 14)
        TextBox36.Text = ooo(2, 13)
        TextBox37.Text = ooo(2, 12)
        TextBox38.Text = ooo(2, 11)
        TextBox39.Text = ooo(2, 10)
        TextBox40.Text = ooo(2, 9)
        TextBox41.Text = ooo(2, 8)
        TextBox42.Text = ooo(2, 7)
        TextBox43.Text = ooo(2, 6)
        TextBox44.Text = ooo(2, 5)
        TextBox45.Text = ooo(2, 4)
        TextBox46.Text = ooo(2, 3)
        TextBox47.Text = ooo(2, 2)
        TextBox48.Text = ooo(2, 1)

        ' Row 3 starts at 49, so TextBox64 shows 3.
        TextBox49.Text = ooo(3, 16)
        TextBox50.Text = ooo(3, 15)
        TextBox51.Text = ooo(3, 14)
        TextBox52.Text = ooo(3, 13)
        TextBox53.Text = ooo(3, 12)
        TextBox54.Text = ooo(3, 11)
        TextBox55.Text = ooo(3, 10)
        TextBox56.Text = ooo(3, 9)
        TextBox57.Text = ooo(3, 8)
        TextBox58.Text = ooo(3, 7)
        TextBox59.Text = ooo(3, 6)
        TextBox60.Text = ooo(3, 5)
        TextBox61.Text = ooo(3, 4)
        TextBox62.Text = ooo(3, 3)
        TextBox63.Text = ooo(3, 2)
        TextBox64.Text = ooo(3, 1)

        TextBox65.Text = ooo(4, 16)
        TextBox66.Text = ooo(4, 15)
        TextBox67.Text = ooo(4, 14)
        TextBox68.Text = ooo(4, 13)
        TextBox69.Text = ooo(4, 12)
        TextBox70.Text = ooo(4, 11)
        TextBox71.Text = ooo(4, 10)
        TextBox72.Text = ooo(4, 9)
        TextBox73.Text = ooo(4, 8)
        TextBox74.Text = ooo(4, 7)
        TextBox75.Text = ooo(4, 6)
        TextBox76.Text = ooo(4, 5)
        TextBox77.Text = ooo(4, 4)
        TextBox78.Text = ooo(4, 3)
        TextBox79.Text = ooo(4, 2)
        TextBox80.Text = ooo(4, 1)

        TextBox81.Text = ooo(5, 16)
        TextBox82.Text = ooo(5, 15)
        TextBox83.Text = ooo(5, 14)
        TextBox84.Text = ooo(5, 13)
        TextBox85.Text = ooo(5, 12)
        TextBox86.Text = ooo(5, 11)
        TextBox87.Text = ooo(5, 10)
        TextBox88.Text = ooo(5, 9)
        TextBox89.Text = ooo(5, 8)
        TextBox90.Text = ooo(5, 7)
        TextBox91.Text = ooo(5, 6)
        TextBox92.Text = ooo(5, 5)
        TextBox93.Text = ooo(5, 4)
        TextBox94.Text = ooo(5, 3)
        TextBox95.Text = ooo(5, 2)
        TextBox96.Text = ooo(5, 1)

        ' Row 6 starts at 17 + 16 * 5 = 97 and ends at 112.
        TextBox97.Text = ooo(6, 16)
        TextBox98.Text = ooo(6, 15)
        TextBox99.Text = ooo(6, 14)
        TextBox100.Text = ooo(6, 13)
        TextBox101.Text = ooo(6, 12)
        TextBox102.Text = ooo(6, 11)
        TextBox103.Text = ooo(6, 10)
        TextBox104.Text = ooo(6, 9)
        TextBox105.Text = ooo(6, 8)
        TextBox106.Text = ooo(6, 7)
        TextBox107.Text = ooo(6, 6)
        TextBox108.Text = ooo(6, 5)
        TextBox109.Text = ooo(6, 4)
        TextBox110.Text = ooo(6, 3)
        TextBox111.Text = ooo(6, 2)
        TextBox112.Text = ooo(6, 1)

        TextBox113.Text = ooo(7, 16)
        TextBox114.Text = ooo(7, 15)
        TextBox115.Text = ooo(7, 14)
        TextBox116.Text = ooo(7, 13)
        TextBox117.Text = ooo(7, 12)
        TextBox118.Text = ooo(7, 11)
        TextBox119.Text = ooo(7, 10)
        TextBox120.Text = ooo(7, 9)
        TextBox121.Text = ooo(7, 8)
        TextBox122.Text = ooo(7, 7)
        TextBox123.Text = ooo(7, 6)
        TextBox124.Text = ooo(7, 5)
        TextBox125.Text = ooo(7, 4)
        TextBox126.Text = ooo(7, 3)
        TextBox127.Text = ooo(7, 2)
        TextBox128.Text = ooo(7, 1)

        TextBox129.Text = ooo(8, 16)
        TextBox130.Text = ooo(8, 15)
        TextBox131.Text = ooo(8, 14)
        TextBox132.Text = ooo(8, 13)
        TextBox133.Text = ooo(8, 12)
        TextBox134.Text = ooo(8, 11)
        TextBox135.Text = ooo(8, 10)
        TextBox136.Text = ooo(8, 9)
        TextBox137.Text = ooo(8, 8)
        TextBox138.Text = ooo(8, 7)
        TextBox139.Text = ooo(8, 6)
        TextBox140.Text = ooo(8, 5)
        TextBox141.Text = ooo(8, 4)
        TextBox142.Text = ooo(8, 3)
        TextBox143.Text = ooo(8, 2)
        TextBox144.Text = ooo(8, 1)

        TextBox145.Text = ooo(9, 16)
        TextBox146.Text = ooo(9, 15)
        TextBox147.Text = ooo(9, 14)
        TextBox148.Text = ooo(9, 13)
        TextBox149.Text = ooo(9, 12)
        TextBox150.Text = ooo(9, 11)
        TextBox151.Text = ooo(9, 10)
        TextBox152.Text = ooo(9, 9)
        TextBox153.Text = ooo(9, 8)
        TextBox154.Text = ooo(9, 7)
        TextBox155.Text = ooo(9, 6)
        TextBox156.Text = ooo(9, 5)
        TextBox157.Text = ooo(9, 4)
        TextBox158.Text = ooo(9, 3)
        TextBox159.Text = ooo(9, 2)
        TextBox160.Text = ooo(9, 1)

        ' Row 10 starts at 17 + 16 * 9 = 161. If a box is renumbered, the whole run for its row
        ' must stay consecutive for this scheme to hold.
        TextBox161.Text = ooo(10, 16)
        TextBox162.Text = ooo(10, 15)
        TextBox163.Text = ooo(10, 14)
        TextBox164.Text = ooo(10, 13)
        TextBox165.Text = ooo(10, 12)
        TextBox166.Text = ooo(10, 11)
        TextBox167.Text = ooo(10, 10)
        TextBox168.Text = ooo(10, 9)
        TextBox169.Text = ooo(10, 8)
        TextBox170.Text = ooo(10, 7)
        TextBox171.Text = ooo(10, 6)
        TextBox172.Text = ooo(10, 5)
        TextBox173.Text = ooo(10, 4)
        TextBox174.Text = ooo(10, 3)
        TextBox175.Text = ooo(10, 2)
        TextBox176.Text = ooo(10, 1)

        TextBox177.Text = ooo(11, 16)
        TextBox178.Text = ooo(11, 15)
        TextBox179.Text = ooo(11, 14)
        TextBox180.Text = ooo(11, 13)
        TextBox181.Text = ooo(11, 12)
        TextBox182.Text = ooo(11, 11)
        TextBox183.Text = ooo(11, 10)
        TextBox184.Text = ooo(11, 9)
        TextBox185.Text = ooo(11, 8)
        TextBox186.Text = ooo(11, 7)
        TextBox187.Text = ooo(11, 6)
        TextBox188.Text = ooo(11, 5)
        TextBox189.Text = ooo(11, 4)
        TextBox190.Text = ooo(11, 3)
        TextBox191.Text = ooo(11, 2)
        TextBox192.Text = ooo(11, 1)

        TextBox193.Text = ooo(12, 16)
        TextBox194.Text = ooo(12, 15)
        TextBox195.Text = ooo(12, 14)
        TextBox196.Text = ooo(12, 13)
        TextBox197.Text = ooo(12, 12)
        TextBox198.Text = ooo(12, 11)
        TextBox199.Text = ooo(12, 10)
        TextBox200.Text = ooo(12, 9)
        TextBox201.Text = ooo(12, 8)
        TextBox202.Text = ooo(12, 7)
        TextBox203.Text = ooo(12, 6)
        TextBox204.Text = ooo(12, 5)
        TextBox205.Text = ooo(12, 4)
        TextBox206.Text = ooo(12, 3)
        TextBox207.Text = ooo(12, 2)
        TextBox208.Text = ooo(12, 1)

        TextBox209.Text = ooo(13, 16)
        TextBox210.Text = ooo(13, 15)
        TextBox211.Text = ooo(13, 14)
        TextBox212.Text = ooo(13, 13)
        TextBox213.Text = ooo(13, 12)
        TextBox214.Text = ooo(13, 11)
        TextBox215.Text = ooo(13, 10)
        TextBox216.Text = ooo(13, 9)
        TextBox217.Text = ooo(13, 8)
        TextBox218.Text = ooo(13, 7)
        TextBox219.Text = ooo(13, 6)
        TextBox220.Text = ooo(13, 5)
        TextBox221.Text = ooo(13, 4)
        TextBox222.Text = ooo(13, 3)
        TextBox223.Text = ooo(13, 2)
        TextBox224.Text = ooo(13, 1)

        ' Row 14 starts at 225. Its last box, TextBox240, shows the row number 14.
        TextBox225.Text = ooo(14, 16)
        TextBox226.Text = ooo(14, 15)
        TextBox227.Text = ooo(14, 14)
        TextBox228.Text = ooo(14, 13)
        TextBox229.Text = ooo(14, 12)
        TextBox230.Text = ooo(14, 11)
        TextBox231.Text = ooo(14, 10)
        TextBox232.Text = ooo(14, 9)
        TextBox233.Text = ooo(14, 8)
        TextBox234.Text = ooo(14, 7)
        TextBox235.Text = ooo(14, 6)
        TextBox236.Text = ooo(14, 5)
        TextBox237.Text = ooo(14, 4)
        TextBox238.Text = ooo(14, 3)
        TextBox239.Text = ooo(14, 2)
        TextBox240.Text = ooo(14, 1)

        TextBox241.Text = ooo(15, 16)
        TextBox242.Text = ooo(15, 15)
        TextBox243.Text = ooo(15, 14)
        TextBox244.Text = ooo(15, 13)
        TextBox245.Text = ooo(15, 12)
        TextBox246.Text = ooo(15, 11)
        TextBox247.Text = ooo(15, 10)
        TextBox248.Text = ooo(15, 9)
        TextBox249.Text = ooo(15, 8)
        TextBox250.Text = ooo(15, 7)
        TextBox251.Text = ooo(15, 6)
        TextBox252.Text = ooo(15, 5)
        TextBox253.Text = ooo(15, 4)
        TextBox254.Text = ooo(15, 3)
        TextBox255.Text = ooo(15, 2)
        TextBox256.Text = ooo(15, 1)

        ' Row 16 starts at 257 and ends at 272.
        TextBox257.Text = ooo(16, 16)
        TextBox258.Text = ooo(16, 15)
        TextBox259.Text = ooo(16, 14)
        TextBox260.Text = ooo(16, 13)
        TextBox261.Text = ooo(16, 12)
        TextBox262.Text = ooo(16, 11)
        TextBox263.Text = ooo(16, 10)
        TextBox264.Text = ooo(16, 9)
        TextBox265.Text = ooo(16, 8)
        TextBox266.Text = ooo(16, 7)
        TextBox267.Text = ooo(16, 6)
        TextBox268.Text = ooo(16, 5)
        TextBox269.Text = ooo(16, 4)
        TextBox270.Text = ooo(16, 3)
        TextBox271.Text = ooo(16, 2)
        TextBox272.Text = ooo(16, 1)

        TextBox273.Text = ooo(17, 16)
        TextBox274.Text = ooo(17, 15)
        TextBox275.Text = ooo(17, 14)
        TextBox276.Text = ooo(17, 13)
        TextBox277.Text = ooo(17, 12)
        TextBox278.Text = ooo(17, 11)
        TextBox279.Text = ooo(17, 10)
        TextBox280.Text = ooo(17, 9)
        TextBox281.Text = ooo(17, 8)
        TextBox282.Text = ooo(17, 7)
        TextBox283.Text = ooo(17, 6)
        TextBox284.Text = ooo(17, 5)
        TextBox285.Text = ooo(17, 4)
        TextBox286.Text = ooo(17, 3)
        TextBox287.Text = ooo(17, 2)
        TextBox288.Text = ooo(17, 1)

        TextBox289.Text = ooo(18, 16)
        TextBox290.Text = ooo(18, 15)
        TextBox291.Text = ooo(18, 14)
        TextBox292.Text = ooo(18, 13)
        TextBox293.Text = ooo(18, 12)
        TextBox294.Text = ooo(18, 11)
        TextBox295.Text = ooo(18, 10)
        TextBox296.Text = ooo(18, 9)
        TextBox297.Text = ooo(18, 8)
        TextBox298.Text = ooo(18, 7)
        TextBox299.Text = ooo(18, 6)
        TextBox300.Text = ooo(18, 5)
        TextBox301.Text = ooo(18, 4)
        TextBox302.Text = ooo(18, 3)
        TextBox303.Text = ooo(18, 2)
        TextBox304.Text = ooo(18, 1)

        ' Row 19 is the last one and ends at TextBox320. This method does not touch TextBox321 or
        ' TextBox322, and it cleared TextBox323 earlier.
        TextBox305.Text = ooo(19, 16)
        TextBox306.Text = ooo(19, 15)
        TextBox307.Text = ooo(19, 14)
        TextBox308.Text = ooo(19, 13)
        TextBox309.Text = ooo(19, 12)
        TextBox310.Text = ooo(19, 11)
        TextBox311.Text = ooo(19, 10)
        TextBox312.Text = ooo(19, 9)
        TextBox313.Text = ooo(19, 8)
        TextBox314.Text = ooo(19, 7)
        TextBox315.Text = ooo(19, 6)
        TextBox316.Text = ooo(19, 5)
        TextBox317.Text = ooo(19, 4)
        TextBox318.Text = ooo(19, 3)
        TextBox319.Text = ooo(19, 2)
        TextBox320.Text = ooo(19, 1)

    End Sub

End Class
End Namespace
