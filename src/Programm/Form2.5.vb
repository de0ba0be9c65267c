' Moves a table of 19 records between a grid of text boxes on the form and a set of parallel
' per-row arrays, and lets the user save the grid or clear one record. MASKENLESEN reads the grid
' into the two-dimensional ooo buffer, then spreads its columns over LF, mW1, rhoW1 and the other
' arrays. Both button handlers that change data begin with LADEN_Behaelter and end with
' SPEICHERUNG_Behaelter followed by MASKENEINTRAG. Each change is therefore applied to freshly
' loaded arrays, written back, and then shown on the form again. The loop counter j and the row
' number i are not declared here and are shared with the rest of the class.
Namespace Programm
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the whole grid in one pass with no checks. Each of the 304 boxes from TextBox17 to
    ''' TextBox320 lands in exactly one cell of ooo, in rows 1 to 19 and columns 1 to 16.
    ''' </summary>
    Public Sub MASKENLESEN()

        ' Within a row the boxes run from column 16 down to column 1, so row j, column c comes
        ' from TextBox(16*j + 17 - c). For row 1, TextBox17 fills column 16 and TextBox32 fills
        ' column 1.
        ooo(1, 16) = TextBox17.Text
        ooo(1, 15) = TextBox18.Text
        ooo(1, 14) = TextBox19.Text
        ooo(1, 13) = TextBox20.Text
        ooo(1, 12) = TextBox21.Text
        ooo(1, 11) = TextBox22.Text
        ooo(1, 10) = TextBox23.Text
        ooo(1, 9) = TextBox24.Text
        ooo(1, 8) = TextBox25.Text
        ooo(1, 7) = TextBox26.Text
        ooo(1, 6) = TextBox27.Text
        ooo(1, 5) = TextBox28.Text
        ooo(1, 4) = TextBox29.Text
        ooo(1, 3) = TextBox30.Text
        ooo(1, 2) = TextBox31.Text
        ooo(1, 1) = TextBox32.Text
        ' Each new row starts 16 boxes further on, so row 2 begins with TextBox33, which is 17 +
        ' 16.
        ooo(2, 16) = TextBox33.Text
        ooo(2, 15) = TextBox34.Text
        ooo(2, 14) = TextBox35.Text
        ooo(2, 13) = TextBox36.Text
        ooo(2, 12) = TextBox37.Text
        ooo(2, 11) = TextBox38.Text
        ooo(2, 10) = TextBox39.Text
        ooo(2, 9) = TextBox40.Text
        ooo(2, 8) = TextBox41.Text
        ooo(2, 7) = TextBox42.Text
        ooo(2, 6) = TextBox43.Text
        ooo(2, 5) = TextBox44.Text
        ooo(2, 4) = TextBox45.Text
        ooo(2, 3) = TextBox46.Text
        ooo(2, 2) = TextBox47.Text
        ooo(2, 1) = TextBox48.Text
        ooo(3, 16) = TextBox49.Text
        ooo(3, 15) = TextBox50.Text
        ooo(3, 14) = TextBox51.Text
        ooo(3, 13) = TextBox52.Text
        ooo(3, 12) = TextBox53.Text
        ooo(3, 11) = TextBox54.Text
        ooo(3, 10) = TextBox55.Text
        ooo(3, 9) = TextBox56.Text
        ooo(3, 8) = TextBox57.Text
        ooo(3, 7) = TextBox58.Text
        ooo(3, 6) = TextBox59.Text
        ooo(3, 5) = TextBox60.Text
        ooo(3, 4) = TextBox61.Text
        ooo(3, 3) = TextBox62.Text
        ooo(3, 2) = TextBox63.Text
        ooo(3, 1) = TextBox64.Text
        ooo(4, 16) = TextBox65.Text
        ooo(4, 15) = TextBox66.Text
        ooo(4, 14) = TextBox67.Text
        ooo(4, 13) = TextBox68.Text
        ooo(4, 12) = TextBox69.Text
        ooo(4, 11) = TextBox70.Text
        ooo(4, 10) = TextBox71.Text
        ooo(4, 9) = TextBox72.Text
        ooo(4, 8) = TextBox73.Text
        ooo(4, 7) = TextBox74.Text
        ooo(4, 6) = TextBox75.Text
        ooo(4, 5) = TextBox76.Text
        ooo(4, 4) = TextBox77.Text
        ooo(4, 3) = TextBox78.Text
        ooo(4, 2) = TextBox79.Text
        ooo(4, 1) = TextBox80.Text
        ooo(5, 16) = TextBox81.Text
        ooo(5, 15) = TextBox82.Text
        ooo(5, 14) = TextBox83.Text
        ooo(5, 13) = TextBox84.Text
        ooo(5, 12) = TextBox85.Text
        ooo(5, 11) = TextBox86.Text
        ooo(5, 10) = TextBox87.Text
        ooo(5, 9) = TextBox88.Text
        ooo(5, 8) = TextBox89.Text
        ooo(5, 7) = TextBox90.Text
        ooo(5, 6) = TextBox91.Text
        ooo(5, 5) = TextBox92.Text
        ooo(5, 4) = TextBox93.Text
        ooo(5, 3) = TextBox94.Text
        ooo(5, 2) = TextBox95.Text
        ooo(5, 1) = TextBox96.Text
        ooo(6, 16) = TextBox97.Text
        ooo(6, 15) = TextBox98.Text
        ooo(6, 14) = TextBox99.Text
        ooo(6, 13) = TextBox100.Text
        ooo(6, 12) = TextBox101.Text
        ooo(6, 11) = TextBox102.Text
        ooo(6, 10) = TextBox103.Text
        ooo(6, 9) = TextBox104.Text
        ooo(6, 8) = TextBox105.Text
        ooo(6, 7) = TextBox106.Text
        ooo(6, 6) = TextBox107.Text
        ooo(6, 5) = TextBox108.Text
        ooo(6, 4) = TextBox109.Text
        ooo(6, 3) = TextBox110.Text
        ooo(6, 2) = TextBox111.Text
        ooo(6, 1) = TextBox112.Text
        ooo(7, 16) = TextBox113.Text
        ooo(7, 15) = TextBox114.Text
        ooo(7, 14) = TextBox115.Text
        ooo(7, 13) = TextBox116.Text
        ooo(7, 12) = TextBox117.Text
        ooo(7, 11) = TextBox118.Text
        ooo(7, 10) = TextBox119.Text
        ooo(7, 9) = TextBox120.Text
        ooo(7, 8) = TextBox121.Text
        ooo(7, 7) = TextBox122.Text
        ooo(7, 6) = TextBox123.Text
        ooo(7, 5) = TextBox124.Text
        ooo(7, 4) = TextBox125.Text
        ooo(7, 3) = TextBox126.Text
        ooo(7, 2) = TextBox127.Text
        ooo(7, 1) = TextBox128.Text
        ooo(8, 16) = TextBox129.Text
        ooo(8, 15) = TextBox130.Text
        ooo(8, 14) = TextBox131.Text
        ooo(8, 13) = TextBox132.Text
        ooo(8, 12) = TextBox133.Text
        ooo(8, 11) = TextBox134.Text
        ooo(8, 10) = TextBox135.Text
        ooo(8, 9) = TextBox136.Text
        ooo(8, 8) = TextBox137.Text
        ooo(8, 7) = TextBox138.Text
        ooo(8, 6) = TextBox139.Text
        ooo(8, 5) = TextBox140.Text
        ooo(8, 4) = TextBox141.Text
        ooo(8, 3) = TextBox142.Text
        ooo(8, 2) = TextBox143.Text
        ooo(8, 1) = TextBox144.Text
        ooo(9, 16) = TextBox145.Text
        ooo(9, 15) = TextBox146.Text
        ooo(9, 14) = TextBox147.Text
        ooo(9, 13) = TextBox148.Text
        ooo(9, 12) = TextBox149.Text
        ooo(9, 11) = TextBox150.Text
        ooo(9, 10) = TextBox151.Text
        ooo(9, 9) = TextBox152.Text
        ooo(9, 8) = TextBox153.Text
        ooo(9, 7) = TextBox154.Text
        ooo(9, 6) = TextBox155.Text
        ooo(9, 5) = TextBox156.Text
        ooo(9, 4) = TextBox157.Text
        ooo(9, 3) = TextBox158.Text
        ooo(9, 2) = TextBox159.Text
        ooo(9, 1) = TextBox160.Text
        ooo(10, 16) = TextBox161.Text
        ooo(10, 15) = TextBox162.Text
        ooo(10, 14) = TextBox163.Text
        ooo(10, 13) = TextBox164.Text
        ooo(10, 12) = TextBox165.Text
        ooo(10, 11) = TextBox166.Text
        ooo(10, 10) = TextBox167.Text
        ooo(10, 9) = TextBox168.Text
        ooo(10, 8) = TextBox169.Text
        ooo(10, 7) = TextBox170.Text
        ooo(10, 6) = TextBox171.Text
        ooo(10, 5) = TextBox172.Text
        ooo(10, 4) = TextBox173.Text
        ooo(10, 3) = TextBox174.Text
        ooo(10, 2) = TextBox175.Text
        ooo(10, 1) = TextBox176.Text
        ooo(11, 16) = TextBox177.Text
        ooo(11, 15) = TextBox178.Text
        ooo(11, 14) = TextBox179.Text
        ooo(11, 13) = TextBox180.Text
        ooo(11, 12) = TextBox181.Text
        ooo(11, 11) = TextBox182.Text
        ooo(11, 10) = TextBox183.Text
        ooo(11, 9) = TextBox184.Text
        ooo(11, 8) = TextBox185.Text
        ooo(11, 7) = TextBox186.Text
        ooo(11, 6) = TextBox187.Text
        ooo(11, 5) = TextBox188.Text
        ooo(11, 4) = TextBox189.Text
        ooo(11, 3) = TextBox190.Text
        ooo(11, 2) = TextBox191.Text
        ooo(11, 1) = TextBox192.Text
        ooo(12, 16) = TextBox193.Text
        ooo(12, 15) = TextBox194.Text
        ooo(12, 14) = TextBox195.Text
        ooo(12, 13) = TextBox196.Text
        ooo(12, 12) = TextBox197.Text
        ooo(12, 11) = TextBox198.Text
        ooo(12, 10) = TextBox199.Text
        ooo(12, 9) = TextBox200.Text
        ooo(12, 8) = TextBox201.Text
        ooo(12, 7) = TextBox202.Text
        ooo(12, 6) = TextBox203.Text
        ooo(12, 5) = TextBox204.Text
        ooo(12, 4) = TextBox205.Text
        ooo(12, 3) = TextBox206.Text
        ooo(12, 2) = TextBox207.Text
        ooo(12, 1) = TextBox208.Text
        ooo(13, 16) = TextBox209.Text
        ooo(13, 15) = TextBox210.Text
        ooo(13, 14) = TextBox211.Text
        ooo(13, 13) = TextBox212.Text
        ooo(13, 12) = TextBox213.Text
        ooo(13, 11) = TextBox214.Text
        ooo(13, 10) = TextBox215.Text
        ooo(13, 9) = TextBox216.Text
        ooo(13, 8) = TextBox217.Text
        ooo(13, 7) = TextBox218.Text
        ooo(13, 6) = TextBox219.Text
        ooo(13, 5) = TextBox220.Text
        ooo(13, 4) = TextBox221.Text
        ooo(13, 3) = TextBox222.Text
        ooo(13, 2) = TextBox223.Text
        ooo(13, 1) = TextBox224.Text
        ooo(14, 16) = TextBox225.Text
        ooo(14, 15) = TextBox226.Text
        ooo(14, 14) = TextBox227.Text
        ooo(14, 13) = TextBox228.Text
        ooo(14, 12) = TextBox229.Text
        ooo(14, 11) = TextBox230.Text
        ooo(14, 10) = TextBox231.Text
        ooo(14, 9) = TextBox232.Text
        ooo(14, 8) = TextBox233.Text
        ooo(14, 7) = TextBox234.Text
        ooo(14, 6) = TextBox235.Text
        ooo(14, 5) = TextBox236.Text
        ooo(14, 4) = TextBox237.Text
        ooo(14, 3) = TextBox238.Text
        ooo(14, 2) = TextBox239.Text
        ooo(14, 1) = TextBox240.Text
        ooo(15, 16) = TextBox241.Text
        ooo(15, 15) = TextBox242.Text
        ooo(15, 14) = TextBox243.Text
        ooo(15, 13) = TextBox244.Text
        ooo(15, 12) = TextBox245.Text
        ooo(15, 11) = TextBox246.Text
        ooo(15, 10) = TextBox247.Text
        ooo(15, 9) = TextBox248.Text
        ooo(15, 8) = TextBox249.Text
        ooo(15, 7) = TextBox250.Text
        ooo(15, 6) = TextBox251.Text
        ooo(15, 5) = TextBox252.Text
        ooo(15, 4) = TextBox253.Text
        ooo(15, 3) = TextBox254.Text
        ooo(15, 2) = TextBox255.Text
        ooo(15, 1) = TextBox256.Text
        ooo(16, 16) = TextBox257.Text
        ooo(16, 15) = TextBox258.Text
        ooo(16, 14) = TextBox259.Text
        ooo(16, 13) = TextBox260.Text
        ooo(16, 12) = TextBox261.Text
        ooo(16, 11) = TextBox262.Text
        ooo(16, 10) = TextBox263.Text
        ooo(16, 9) = TextBox264.Text
        ooo(16, 8) = TextBox265.Text
        ooo(16, 7) = TextBox266.Text
        ooo(16, 6) = TextBox267.Text
        ooo(16, 5) = TextBox268.Text
        ooo(16, 4) = TextBox269.Text
        ooo(16, 3) = TextBox270.Text
        ooo(16, 2) = TextBox271.Text
        ooo(16, 1) = TextBox272.Text
        ooo(17, 16) = TextBox273.Text
        ooo(17, 15) = TextBox274.Text
        ooo(17, 14) = TextBox275.Text
        ooo(17, 13) = TextBox276.Text
        ooo(17, 12) = TextBox277.Text
        ooo(17, 11) = TextBox278.Text
        ooo(17, 10) = TextBox279.Text
        ooo(17, 9) = TextBox280.Text
        ooo(17, 8) = TextBox281.Text
        ooo(17, 7) = TextBox282.Text
        ooo(17, 6) = TextBox283.Text
        ooo(17, 5) = TextBox284.Text
        ooo(17, 4) = TextBox285.Text
        ooo(17, 3) = TextBox286.Text
        ooo(17, 2) = TextBox287.Text
        ooo(17, 1) = TextBox288.Text
        ooo(18, 16) = TextBox289.Text
        ooo(18, 15) = TextBox290.Text
        ooo(18, 14) = TextBox291.Text
        ooo(18, 13) = TextBox292.Text
        ooo(18, 12) = TextBox293.Text
        ooo(18, 11) = TextBox294.Text
        ooo(18, 10) = TextBox295.Text
        ooo(18, 9) = TextBox296.Text
        ooo(18, 8) = TextBox297.Text
        ooo(18, 7) = TextBox298.Text
        ooo(18, 6) = TextBox299.Text
        ooo(18, 5) = TextBox300.Text
        ooo(18, 4) = TextBox301.Text
        ooo(18, 3) = TextBox302.Text
        ooo(18, 2) = TextBox303.Text
        ooo(18, 1) = TextBox304.Text
        ooo(19, 16) = TextBox305.Text
        ooo(19, 15) = TextBox306.Text
        ooo(19, 14) = TextBox307.Text
        ooo(19, 13) = TextBox308.Text
        ooo(19, 12) = TextBox309.Text
        ooo(19, 11) = TextBox310.Text
        ooo(19, 10) = TextBox311.Text
        ooo(19, 9) = TextBox312.Text
        ooo(19, 8) = TextBox313.Text
        ooo(19, 7) = TextBox314.Text
        ooo(19, 6) = TextBox315.Text
        ooo(19, 5) = TextBox316.Text
        ooo(19, 4) = TextBox317.Text
        ooo(19, 3) = TextBox318.Text
        ooo(19, 2) = TextBox319.Text
        ' The last box, TextBox320, is row 19, column 1, which matches 16*19 + 17 - 1.
        ooo(19, 1) = TextBox320.Text

        ' The second stage copies the buffer into the named arrays using the same row index, so
        ' row j of ooo becomes entry j of every array.
        For j = 1 To 19

            ' Column 1 is written to the shared i rather than to an array. Each row replaces the
            ' previous value, so after the loop i holds column 1 of row 19.
            i = ooo(j, 1)
            ' Column 2 goes to LF, which is the field Button4_Click tests for an empty string to
            ' decide which rows count as filled.
            LF(j) = ooo(j, 2)
            mW1(j) = ooo(j, 3)
            rhoW1(j) = ooo(j, 4)
            mWD1(j) = ooo(j, 5)
            rhoWD1(j) = ooo(j, 6)
            mD1(j) = ooo(j, 7)
            rhoD1(j) = ooo(j, 8)
            mW2(j) = ooo(j, 9)
            rhoW2(j) = ooo(j, 10)
            mD2(j) = ooo(j, 11)
            rhoD2(j) = ooo(j, 12)
            ' Columns 13 to 16 fill tW, tWD, tD and D, which are also among the arrays
            ' Button3_Click resets for a cleared row.
            tW(j) = ooo(j, 13)
            tWD(j) = ooo(j, 14)
            tD(j) = ooo(j, 15)
            D(j) = ooo(j, 16)

        Next
    End Sub

    ''' <summary>
    ''' Clears one stored record, chosen by the number typed into TextBox323, then saves and
    ''' redisplays the table. The grid is not read first, so unsaved edits on the form are replaced
    ''' by the reloaded data when MASKENEINTRAG refills it.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Loading first makes the clearing act on the stored table rather than on whatever the
        ' arrays held before.
        LADEN_Behaelter()
        xyz = TextBox323.Text

        ' An empty or non-numeric entry maps to -1000, which fails the i > 0 test below. Nothing is
        ' cleared, but the table is still saved and the form refilled.
        If Not IsNumeric(xyz) Then

            ' The value -1000 lies outside 1 to 19, so a non-numeric entry skips the clearing
            ' block.
            i = -1000

        Else

            ' For example, typing 5 sets i to 5 and empties record 5. Typing 0 or 20 also takes
            ' this branch, but those values fail the range test below.
            i = xyz

        End If

        ' Only a row number from 1 to 19, the stored rows, clears a record. Other entries leave
        ' every record unchanged.
        If i > 0 And i <= 19 Then

            ' LF becomes an empty string, which Button4_Click treats as an unused row. Every other
            ' field of the record is set to zero.
            LF(i) = ""
            mW1(i) = 0
            rhoW1(i) = 0
            mWD1(i) = 0
            rhoWD1(i) = 0
            mD1(i) = 0
            rhoD1(i) = 0
            mW2(i) = 0
            rhoW2(i) = 0
            mD2(i) = 0
            rhoD2(i) = 0
            tW(i) = 0
            tWD(i) = 0
            tD(i) = 0
            D(i) = 0

        End If

        ' Saving happens whether or not a record was cleared, so an out-of-range entry still
        ' writes back the table that was just loaded.
        SPEICHERUNG_Behaelter()
        ' Refilling the grid afterwards shows the blanked record, so the form matches what was
        ' saved.
        MASKENEINTRAG()


    End Sub

    ''' <summary>
    ''' Saves the grid as typed. The stored table is loaded, overwritten with the form's values, and
    ''' written back.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        LADEN_Behaelter()
        ' Because the form is read after loading, its values replace the loaded ones in every
        ' array that MASKENLESEN fills.
        MASKENLESEN()
        ' Scans all 19 rows in order, so a later filled row always overrides an earlier one.
        For j = 1 To 19
            ' imax takes the number of the last filled row, not the count of filled rows. With LF
            ' set only in rows 1, 2 and 5, imax ends at 5. If every LF is empty, imax is not
            ' assigned here and keeps its previous value.
            If LF(j) <> "" Then imax = j
        Next
        ' imax is updated before saving and redisplay, so both routines see the value just
        ' computed.
        SPEICHERUNG_Behaelter()
        ' Redisplaying from the arrays shows the grid exactly as it was saved.
        MASKENEINTRAG()
    End Sub

    ''' <summary>
    ''' Closes the form without reading or saving the grid, so edits not yet saved with Button4 are
    ''' dropped.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
End Namespace
