''' <summary>
''' Loads one CSV record into shared variables when the form opens, then turns those values into a
''' plain-text dividend screening report on demand. dividend_Load parses file_name with a
''' comma-delimited TextFieldParser and assigns each column by position to a variable declared
''' outside this class. Button2_Click reads those variables, runs twelve pass/fail checks, counts
''' the passes and assembles the report text in the shared zzz before opening Report_Form as a modal
''' dialog. The load step must have run for the checks to see the file's data. Button1 closes and
''' disposes the form.
''' </summary>
Public Class dividend
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub
    Private Sub dividend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        ' The path comes from the shared file_name, and the parser splits fields on commas only.
        Dim MyReader2 As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Dim currentRow2 As String()
        MyReader2.Delimiters = New String() {","}
        ' Try/Finally closes the parser even when a row is too short and indexing throws; the
        ' exception itself still propagates out of Load.
        Try
        ' Each row overwrites the same variables, so after the loop they hold the last row's
        ' values. An empty file leaves them unchanged.
        While Not MyReader2.EndOfData

            ' Each row needs at least 138 fields (indexes 0 to 137). A shorter row raises
            ' IndexOutOfRangeException partway through the assignments.
            currentRow2 = MyReader2.ReadFields()

            ' Columns map to variables purely by position, so inserting or removing a column in
            ' the file shifts every later assignment.
            ucbw = currentRow2(0)
            ucbx = currentRow2(1)
            ucby = currentRow2(2)
            ucb61 = currentRow2(3)

            ucbz = currentRow2(4)
            ucb2 = currentRow2(5)
            ucb3 = currentRow2(6)
            ucb11 = currentRow2(7)
            ucb1 = currentRow2(8)
            ucb29 = currentRow2(9)
            ucb65 = currentRow2(10)
            ucb66 = currentRow2(11)

            ubs = currentRow2(12)
            upl = currentRow2(13)
            ucf = currentRow2(14)
            ura = currentRow2(15)
            uqr = currentRow2(16)

            up1bs = currentRow2(17)
            up1pl = currentRow2(18)
            up1cf = currentRow2(19)
            up1ra = currentRow2(20)
            up1qr = currentRow2(21)

            up2bs = currentRow2(22)
            up2pl = currentRow2(23)
            up2cf = currentRow2(24)
            up2ra = currentRow2(25)
            up2qr = currentRow2(26)

            ucb36x = currentRow2(27)
            ucb68 = currentRow2(28)
            ucb1x = currentRow2(29)
            ucb1y = currentRow2(30)
            uhp1 = currentRow2(31)
            ulp1 = currentRow2(32)
            uhp2 = currentRow2(33)
            ulp2 = currentRow2(34)
            uhp3 = currentRow2(35)
            ulp3 = currentRow2(36)
            uhp4 = currentRow2(37)
            ulp4 = currentRow2(38)
            ut1 = currentRow2(39)
            ut2 = currentRow2(40)
            ut3 = currentRow2(41)
            ut4 = currentRow2(42)
            ut5 = currentRow2(43)
            ut6 = currentRow2(44)
            ut7 = currentRow2(45)
            ut8 = currentRow2(46)
            ut9 = currentRow2(47)
            ucb60 = currentRow2(48)
            ucb52 = currentRow2(49)
            uxp1 = currentRow2(50)
            uxp2 = currentRow2(51)
            ucb10 = currentRow2(52)
            ucb12 = currentRow2(53)
            ucb13 = currentRow2(54)
            ucb14 = currentRow2(55)
            ucb15 = currentRow2(56)
            ucb17 = currentRow2(57)
            ucb18 = currentRow2(58)
            ucb19 = currentRow2(59)
            ucb20 = currentRow2(60)
            ucb20x = currentRow2(61)
            ucb20y = currentRow2(62)
            ucb21 = currentRow2(63)
            ucb21x = currentRow2(64)
            ucb22 = currentRow2(65)
            ucb6x = currentRow2(66)
            ucb6y = currentRow2(67)
            ucb36 = currentRow2(68)
            ucb37 = currentRow2(69)
            ucb38 = currentRow2(70)
            ucb39 = currentRow2(71)
            ucb30 = currentRow2(72)
            ucb31 = currentRow2(73)
            ucb32 = currentRow2(74)
            ucb15x = currentRow2(75)
            ucb13x = currentRow2(76)
            ucb15y = currentRow2(77)
            ucb33 = currentRow2(78)
            ucb33x = currentRow2(79)
            ucb34 = currentRow2(80)
            ucb35 = currentRow2(81)
            ucb40 = currentRow2(82)
            ucb41 = currentRow2(83)
            ucb42 = currentRow2(84)
            ucb43 = currentRow2(85)
            ucb43x = currentRow2(86)
            ucb58 = currentRow2(87)
            ucb44 = currentRow2(88)
            ucb46 = currentRow2(89)
            ucb47 = currentRow2(90)
            ucb57 = currentRow2(91)
            ucb48 = currentRow2(92)
            ucb50 = currentRow2(93)
            ucb49 = currentRow2(94)
            ucb51 = currentRow2(95)
            ucb67 = currentRow2(96)
            ucb30x = currentRow2(97)
            ucb15z = currentRow2(98)
            ucb20z = currentRow2(99)
            ucb69 = currentRow2(100)
            ucb70 = currentRow2(101)
            ucb8y = currentRow2(102)
            ucb53 = currentRow2(103)
            ucb21y = currentRow2(104)
            ucb59 = currentRow2(105)
            ucb73 = currentRow2(106)
            ucb62 = currentRow2(107)
            ucb63 = currentRow2(108)
            ucb4 = currentRow2(109)
            ucb5 = currentRow2(110)
            ucb6 = currentRow2(111)
            ucb7 = currentRow2(112)
            ucb8 = currentRow2(113)
            ucb8x = currentRow2(114)
            ucb9 = currentRow2(115)
            ucb64 = currentRow2(116)
            ubva = currentRow2(117)
            uitr = currentRow2(118)
            ucb24 = currentRow2(119)
            ucb56 = currentRow2(120)
            ucb26 = currentRow2(121)
            ucb27 = currentRow2(122)
            ucb28 = currentRow2(123)
            ucb45 = currentRow2(124)
            ucb71 = currentRow2(125)
            ucb54 = currentRow2(126)
            ucb55 = currentRow2(127)
            ucb25 = currentRow2(128)
            ucb40x = currentRow2(129)
            ucb72 = currentRow2(130)
            ucb16 = currentRow2(131)
            ucb23 = currentRow2(132)
            ucb74 = currentRow2(133)
            ucb75 = currentRow2(134)
            ucb76 = currentRow2(135)
            uxp3 = currentRow2(136)
            uxp4 = currentRow2(137)

        End While
        Finally
        ' Close releases the underlying reader, and Dispose then frees the parser object.
        MyReader2.Close()
        MyReader2.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' zzz is reset so that a second click builds a fresh report instead of appending to the
        ' previous one.
        lf = vbNewLine
        zzz = ""
        Dim hr1 As String = "------------------------------------------------------------------" & lf & lf

        Dim bln1 As String
        bln1 = "                GERALDINE WEISS LITE - DIVIDEND CRITERIA" & lf & lf

        Dim fn As String = "File Name : " & file_name & lf & lf

        Dim dt As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf

        Dim ucbw1 As String = "Company:      " & ucbw & lf & lf
        Dim ucbx1 As String = "Stick No.:      " & ucbx & lf & lf
        Dim ucby1 As String = "Stock Exchange:      " & ucby & lf & lf
        Dim ucb61x As String = "Reference:      " & ucb61 & lf & lf
        Dim ucb11x As String = "CMP:      " & ucb1 & lf & lf

        ' The header block takes the file name, today's date and the identifying fields. Its label
        ' "CMP" shows ucb1, not ucb11.
        zzz = bln1 + fn + dt + ucbw1 + ucbx1 + ucby1 + ucb61x + ucb11x

        Dim x1, y1, z1, w1, x2, y2, z2, w2, Y24, Y25, Y26, Y28 As String
        x1 = ""
        x2 = ""
        y1 = ""
        y2 = ""
        z1 = ""
        z2 = ""
        Y24 = ""
        Y25 = ""
        Y26 = ""
        w1 = ""
        w2 = ""
        Y28 = ""
        ' pt counts passed checks. Each of the twelve tests below adds at most one, so it ends
        ' between 0 and 12.
        Dim pt As Integer

        pt = 0

        ' Val reads the leading numeric part of a string and returns 0 for empty or non-numeric
        ' text, so a blank field fails every "> 0" test.
        If Val(ucb46) > 0 Then
            pt = pt + 1
            x1 = " Ave. Dividend of Last 5 Year > 0:      True" & lf & lf
        Else
            x1 = " Ave. Dividend of Last 5 Year > 0:      False" & lf & lf
        End If

        If Val(ucb47) > 0 Then
            pt = pt + 1
            y1 = " Current Dividend > 0:      True" & lf & lf
        Else
            y1 = " Current Dividend > 0:      False" & lf & lf
        End If

        If Val(ucb57) > 0 Then
            pt = pt + 1
            z1 = " Div_G_Y/Y > 0:      True" & lf & lf
        Else
            z1 = " Div_G_Y/Y > 0:      False" & lf & lf
        End If

        If Val(ucb12) > 10 Then
            pt = pt + 1
            x2 = " CAGR_EPS_G_5_Year > 10:      True" & lf & lf
        Else
            x2 = " CAGR_EPS_G_5_Year > 10:      False" & lf & lf
        End If

        ' This compares two earlier inputs directly, so both being 0 (or blank) still counts as a
        ' pass.
        If Val(ucb47) >= Val(ucb46) Then
            pt = pt + 1
            y2 = " Current Dividend > = Ave. Dividend of Last 5 Year:      True" & lf & lf
        Else
            y2 = " Current Dividend > = Ave. Dividend of Last 5 Year:      False" & lf & lf
        End If

        If Val(ucb10) >= 0.5 Then
            pt = pt + 1
            z2 = "  # of Shares Outstanding > = 0.5 Crores:      True" & lf & lf
        Else
            z2 = "  # of Shares Outstanding > = 0.5 Crores:      False" & lf & lf
        End If

        ' The test uses 100 minus ucb5 rather than ucb5 itself. For example, ucb5 = 60 gives 40,
        ' which passes, while ucb5 = 40 gives 60, which fails.
        If (100 - Val(ucb5)) <= 50 Then
            pt = pt + 1
            Y24 = " Payout Ratio < = 50 %:      True" & lf & lf
        Else
            Y24 = " Payout Ratio < = 50 %:      False" & lf & lf
        End If

        ' A blank ucb33x reads as 0 and therefore passes this "<= 0.5" check.
        If Val(ucb33x) <= 0.5 Then
            pt = pt + 1
            Y25 = " D/E < = 0.5:      True" & lf & lf
        Else
            Y25 = " D/E < = 0.5:      False" & lf & lf
        End If

        If Val(ucb43) >= 2 Then
            pt = pt + 1
            Y26 = " CR > = 2:      True" & lf & lf
        Else
            Y26 = " CR > = 2:      False" & lf & lf
        End If

        ' Market cap is derived as ucb1 times ucb10. For example, 500 × 10 = 5000 clears 3000, and
        ' ucb13 must also exceed 3000. VB's And evaluates both sides.
        If (Val(ucb1) * Val(ucb10) > 3000) And (Val(ucb13) > 3000) Then
            pt = pt + 1
            w1 = " Mktcap > 3000 and Sales > 3000 Crores:      True" & lf & lf
        Else
            w1 = " Mktcap > 3000 and Sales > 3000 Crores:      False" & lf & lf
        End If

        ' Yield is a percentage: ucb47 = 5 and ucb1 = 100 give 5, and ucbz = 7.5 gives a threshold
        ' of 2.5, so it passes. With ucb1 = 0, Double division gives Infinity, which passes when
        ' ucb47 is positive, or NaN when both are 0, which fails.
        If (Val(ucb47) / Val(ucb1) * 100) >= (Val(ucbz) / 3) Then
            pt = pt + 1
            w2 = " Div. Yield > = GOI_Bond / 3:      True" & lf & lf
        Else
            w2 = " Div. Yield > = GOI_Bond / 3:      False" & lf & lf
        End If

        If Val(ucb44) >= 2 Then
            pt = pt + 1
            Y28 = " IC > = 2:      True" & lf & lf
        Else
            Y28 = " IC > = 2:      False" & lf & lf
        End If

        ' Only a full 12 produces the first message. Any lower score, for example 11, prints the
        ' count with the second message.
        If pt = 12 Then
            a1 = "Excellent Stock. Buy when Yield is High & Sell when Yield is Low." & lf
        Else
            a1 = "Total Points out of 12 = " & pt.ToString & "  Not A Dividend Stock." & lf
        End If

        ' The report lists the criteria in this concatenation order, which groups them three per
        ' line of code rather than following the order the checks ran.
        zzz = zzz + hr1 +
        x1 + y1 + z1 +
        x2 + y2 + z2 +
        Y24 + Y25 + Y26 +
        w1 + w2 + Y28 +
        hr1 + a1

        Dim y11, y22, y3, y4, y5, y5a As String
        y11 = "Note :" & lf & lf
        y3 = "Read this Valuation Report in Conjunction with Technicals." & lf & lf
        y4 = "Buy only if Trend is Up." & lf & lf
        y5 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        y22 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        ' y1 and y2 are reused for note text. This works only because their criterion text was
        ' already appended to zzz above; moving these assignments before that concatenation would
        ' replace two criterion lines in the report.
        y1 = "Sell if 50 dma < 200 dma." & lf & lf
        y2 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        y5a = "This Criteria is suitably modified to suit available parameters." & lf

        zzz = zzz + lf + hr1 + y11 + y3 + y4 + y5 + y22 + y1 + y2 + y5a

        ' zzz is complete at this point. ShowDialog blocks this handler until Report_Form is
        ' closed.
        Report_Form.ShowDialog()
    End Sub
End Class
