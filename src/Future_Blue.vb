''' <summary>
''' Reads one comma-separated record of company figures into shared fields when the form loads, then
''' on Button2 scores those figures against eleven pass/fail checks and builds a text report. The
''' Load handler has to run first, because Button2_Click reads the values it stores. The report text
''' is built up in zzz, with the verdict in a1, before Report_Form is shown modally. Each check
''' parses its figures with Val and adds one point when it holds, and nine or more points select the
''' buy verdict.
''' </summary>
Public Class Future_Blue

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub Future_Blue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        Dim MyReader As _
        Microsoft.VisualBasic.FileIO.TextFieldParser = _
        My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Dim currentRow As String()
        ' Only commas split fields. TextFieldParser treats double-quoted fields as single fields
        ' by default, so a comma inside quotes stays within one field.
        MyReader.Delimiters = New String() {","}
        Try
        ' Each row overwrites every field, so with several rows only the last row's values remain,
        ' and an empty file leaves the fields unchanged. A row with fewer than 138 fields throws
        ' IndexOutOfRangeException partway through, after the earlier fields of that row are
        ' already assigned; the exception then leaves Load once Finally has run.
        While Not MyReader.EndOfData
            currentRow = MyReader.ReadFields()
            ucbw = currentRow(0)
            ucbx = currentRow(1)
            ucby = currentRow(2)
            ucb61 = currentRow(3)
            ucbz = currentRow(4)
            ucb2 = currentRow(5)
            ucb3 = currentRow(6)
            ucb11 = currentRow(7)
            ucb1 = currentRow(8)
            ucb29 = currentRow(9)
            ucb65 = currentRow(10)
            ucb66 = currentRow(11)
            ubs = currentRow(12)
            upl = currentRow(13)
            ucf = currentRow(14)
            ura = currentRow(15)
            uqr = currentRow(16)
            up1bs = currentRow(17)
            up1pl = currentRow(18)
            up1cf = currentRow(19)
            up1ra = currentRow(20)
            up1qr = currentRow(21)
            up2bs = currentRow(22)
            up2pl = currentRow(23)
            up2cf = currentRow(24)
            up2ra = currentRow(25)
            up2qr = currentRow(26)
            ucb36x = currentRow(27)
            ucb68 = currentRow(28)
            ucb1x = currentRow(29)
            ucb1y = currentRow(30)
            uhp1 = currentRow(31)
            ulp1 = currentRow(32)
            uhp2 = currentRow(33)
            ulp2 = currentRow(34)
            uhp3 = currentRow(35)
            ulp3 = currentRow(36)
            uhp4 = currentRow(37)
            ulp4 = currentRow(38)
            ut1 = currentRow(39)
            ut2 = currentRow(40)
            ut3 = currentRow(41)
            ut4 = currentRow(42)
            ut5 = currentRow(43)
            ut6 = currentRow(44)
            ut7 = currentRow(45)
            ut8 = currentRow(46)
            ut9 = currentRow(47)
            ucb60 = currentRow(48)
            ucb52 = currentRow(49)
            uxp1 = currentRow(50)
            uxp2 = currentRow(51)
            ucb10 = currentRow(52)
            ucb12 = currentRow(53)
            ucb13 = currentRow(54)
            ucb14 = currentRow(55)
            ucb15 = currentRow(56)
            ucb17 = currentRow(57)
            ucb18 = currentRow(58)
            ucb19 = currentRow(59)
            ucb20 = currentRow(60)
            ucb20x = currentRow(61)
            ucb20y = currentRow(62)
            ucb21 = currentRow(63)
            ucb21x = currentRow(64)
            ucb22 = currentRow(65)
            ucb6x = currentRow(66)
            ucb6y = currentRow(67)
            ucb36 = currentRow(68)
            ucb37 = currentRow(69)
            ucb38 = currentRow(70)
            ucb39 = currentRow(71)
            ucb30 = currentRow(72)
            ucb31 = currentRow(73)
            ucb32 = currentRow(74)
            ucb15x = currentRow(75)
            ucb13x = currentRow(76)
            ucb15y = currentRow(77)
            ucb33 = currentRow(78)
            ucb33x = currentRow(79)
            ucb34 = currentRow(80)
            ucb35 = currentRow(81)
            ucb40 = currentRow(82)
            ucb41 = currentRow(83)
            ucb42 = currentRow(84)
            ucb43 = currentRow(85)
            ucb43x = currentRow(86)
            ucb58 = currentRow(87)
            ucb44 = currentRow(88)
            ucb46 = currentRow(89)
            ucb47 = currentRow(90)
            ucb57 = currentRow(91)
            ucb48 = currentRow(92)
            ucb50 = currentRow(93)
            ucb49 = currentRow(94)
            ucb51 = currentRow(95)
            ucb67 = currentRow(96)
            ucb30x = currentRow(97)
            ucb15z = currentRow(98)
            ucb20z = currentRow(99)
            ucb69 = currentRow(100)
            ucb70 = currentRow(101)
            ucb8y = currentRow(102)
            ucb53 = currentRow(103)
            ucb21y = currentRow(104)
            ucb59 = currentRow(105)
            ucb73 = currentRow(106)
            ucb62 = currentRow(107)
            ucb63 = currentRow(108)
            ucb4 = currentRow(109)
            ucb5 = currentRow(110)
            ucb6 = currentRow(111)
            ucb7 = currentRow(112)
            ucb8 = currentRow(113)
            ucb8x = currentRow(114)
            ucb9 = currentRow(115)
            ucb64 = currentRow(116)
            ubva = currentRow(117)
            uitr = currentRow(118)
            ucb24 = currentRow(119)
            ucb56 = currentRow(120)
            ucb26 = currentRow(121)
            ucb27 = currentRow(122)
            ucb28 = currentRow(123)
            ucb45 = currentRow(124)
            ucb71 = currentRow(125)
            ucb54 = currentRow(126)
            ucb55 = currentRow(127)
            ucb25 = currentRow(128)
            ucb40x = currentRow(129)
            ucb72 = currentRow(130)
            ucb16 = currentRow(131)
            ucb23 = currentRow(132)
            ucb74 = currentRow(133)
            ucb75 = currentRow(134)
            ucb76 = currentRow(135)
            uxp3 = currentRow(136)
            uxp4 = currentRow(137)
        End While
        Finally
        ' This runs whether reading finished or threw, so the parser and its file are released in
        ' both cases.
        MyReader.Close()
        MyReader.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()
        Dim lines As String
        Dim zline As String
        Dim z2 As String : Dim z3 As String : Dim z4 As String : Dim z5 As String : Dim z6 As String : Dim x As String

        ' lf is the line break used for every report line, and each line ends with two of them to
        ' leave a blank line.
        lf = vbCrLf
        ' zzz is cleared so that clicking Button2 again rebuilds the report instead of appending
        ' to the previous one.
        zzz = ""

        Dim z7, z8, z9, z11, z13, z17, z22 As String
        z7 = "" : z8 = "" : z11 = "" : z9 = "" : z13 = "" : z17 = "" : z22 = ""
        Dim z23, z24, z25 As String
        z23 = "" : z24 = "" : z25 = ""
        Dim z26 As String
        z26 = ""


        Dim pe, pe5, pe1, pe2, pe3, pe4, cpe As Double
        Dim y0 As String
        Dim growth_point As Integer
        Dim z10, z12 As String
        Dim z14, z15, z16 As String
        Dim z18, z19 As String
        Dim za As String

        y0 = "------------------------------------------------------------------" & lf & lf
        x = "                T-ROWE : FUTURE BLUE CHIP ?" & lf & lf
        z2 = "File Name : " & file_name & lf & lf
        ' The date is written as a two-digit day, the full month name and a four-digit year.
        z3 = "Date : " & Format(DateTime.Today, "dd MMMM yyyy") & lf & lf
        ' These header lines insert the loaded field strings unchanged, without any numeric
        ' parsing.
        z4 = "Company:      " & ucbw & lf & lf
        z5 = "Stick No.:      " & ucbx & lf & lf
        z6 = "Stock Exchange:      " & ucby & lf & lf
        lines = "Reference:      " & ucb61 & lf & lf
        zline = "CMP:      " & ucb1 & lf & lf
        zzz = x & z2 & z3 & z4 & z5 & z6 & lines & zline


        ' The score restarts at zero on each click, so repeated clicks do not add to an earlier
        ' total.
        growth_point = 0


        ' Val returns 0 for empty or non-numeric text and stops at the first character it cannot
        ' read, so "1,250" becomes 1. Double division by zero gives Infinity or NaN rather than an
        ' exception.
        cpe = Val(ucb1) / Val(ucb6)
        ' Each of these five ratios is the midpoint of two values divided by a third. For example,
        ' 120 and 80 over 10 gives 0.5 * 200 / 10 = 10.
        pe1 = 0.5 * (Val(ucb1x) + Val(ucb1y)) / Val(ucb6)
        pe2 = 0.5 * (Val(uhp1) + Val(ulp1)) / Val(ucb36)
        pe3 = 0.5 * (Val(uhp2) + Val(ulp2)) / Val(ucb37)
        pe4 = 0.5 * (Val(uhp3) + Val(ulp3)) / Val(ucb38)
        pe5 = 0.5 * (Val(uhp4) + Val(ulp4)) / Val(ucb39)
        ' This takes a plain mean of the five ratios. Only this average is rounded, so the first
        ' check compares the unrounded cpe with the rounded pe.
        pe = (pe1 + pe2 + pe3 + pe4 + pe5) / 5
        pe = Math.Round(pe, 2)

        ' Each of the eleven checks from here to the EPS check adds one point and sets a matching
        ' True or False line. A comparison involving NaN is always false, so a zero divisor counts
        ' as False.
        If (cpe < pe) Then : growth_point = growth_point + 1 : z7 = " P/E < P/E_Last_5_Year_Average:      True" & lf & lf : Else : z7 = " P/E < P/E_Last_5_Year_Average:      False" & lf & lf : End If
        ' The average is compared with a fixed limit of 30, not with any loaded value.
        If (pe < 30) Then : growth_point = growth_point + 1 : z8 = " P/E_Last_5_Year_Average < 30:      True" & lf & lf : Else : z8 = " P/E_Last_5_Year_Average < 30:      False" & lf & lf : End If


        If (Val(ucb6x) > Val(ucb24)) Then : growth_point = growth_point + 1 : z11 = " EPS_G_Y/Y > EPS_G_Sector:      True" & lf & lf : Else : z11 = " EPS_G_Y/Y > EPS_G_Sector:      False" & lf & lf : End If
        If (Val(ucb12) > Val(ucb56)) Then : growth_point = growth_point + 1 : z9 = " CAGR_EPS_5_Year > CAGR_EPS_5_Year_Sector:      True" & lf & lf : Else : z9 = " CAGR_EPS_5_Year > CAGR_EPS_5_Year_Sector:      False" & lf & lf : End If
        ' This check only tests the sign: any positive parsed value earns the point, and empty
        ' text parses to 0 and fails.
        If (Val(ucb29) > 0) Then : growth_point = growth_point + 1 : z13 = " P/FCF > 0:      True" & lf & lf : Else : z13 = " P/FCF > 0:      False" & lf & lf : End If
        If (Val(ucb22) > 15) Then : growth_point = growth_point + 1 : z17 = " ROCE > 15:      True" & lf & lf : Else : z17 = " ROCE > 15:      False" & lf & lf : End If
        If (Val(ucb21) > Val(ucb21x)) Then : growth_point = growth_point + 1 : z22 = " OPM > OPM_Last_Year:      True" & lf & lf : Else : z22 = " OPM > OPM_Last_Year:      False" & lf & lf : End If
        If (Val(ucb21) > Val(ucb74)) Then : growth_point = growth_point + 1 : z23 = " OPM > OPM_Sector:      True" & lf & lf : Else : z23 = " OPM > OPM_Sector:      False" & lf & lf : End If
        If (Val(ucb20) > Val(ucb20x)) Then : growth_point = growth_point + 1 : z24 = " NPM > NPM_Last_Year:      True" & lf & lf : Else : z24 = " NPM > NPM_Last_Year:      False" & lf & lf : End If
        If (Val(ucb20) > Val(ucb28)) Then : growth_point = growth_point + 1 : z25 = " NPM > NPM_Sector:      True" & lf & lf : Else : z25 = " NPM > NPM_Sector:      False" & lf & lf : End If
        If (Val(ucb6) > Val(ucb36)) Then : growth_point = growth_point + 1 : z26 = " EPS > EPS_Last_Year:      True" & lf & lf : Else : z26 = " EPS > EPS_Last_Year:      False" & lf & lf : End If

        ' The maximum is 11 points. A score of 9, 10 or 11 gives the BUY line, while 8 or less
        ' gives the other message, and both messages include the score.
        If (growth_point >= 9) Then : a1 = "Total Points out of 11 = " & growth_point.ToString & "  Probable Future Blue Chip Stock : BUY" & lf : Else : a1 = "Total Points out of 11 = " & growth_point.ToString & "  May Not Be A Future Blue Chip Stock." & lf : End If
        ' The check lines are appended in display order, which is not the order of their variable
        ' names (z11 comes before z9), and they sit between two separator lines.
        zzz = zzz & y0 & z7 & z8 & z11 & z9 & z13 & z17 & z22 & z23 & z24 & z25 & z26 & y0 & a1

        za = "Note :" & lf & lf
        z10 = "Read this Valuation Report in Conjunction with Technicals." & lf & lf
        z12 = "Buy only if Trend is Up." & lf & lf
        z14 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        z15 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        z16 = "Sell if 50 dma < 200 dma." & lf & lf
        z18 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        z19 = "This Criteria is suitably modified to suit available parameters." & lf
        ' The extra lf leaves a blank line between the verdict and the separator that opens the
        ' fixed notes.
        zzz = zzz & lf & y0 & za & z10 & z12 & z14 & z15 & z16 & z18 & z19

        ' ShowDialog blocks until Report_Form is closed, so zzz and a1 are fully built before that
        ' form appears.
        Report_Form.ShowDialog()
    End Sub
End Class
