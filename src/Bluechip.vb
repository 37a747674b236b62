''' <summary>
''' Scores one company against fifteen pass/fail tests and builds a text report saying whether it
''' counts as a blue chip. On load the form reads the comma-separated file named by file_name. It
''' copies 138 fields of the file's last row into variables this class does not declare. The report
''' button later reads those variables through Val, so scoring depends on Load having filled them.
''' The report text builds up in zzz and the verdict line in a1, and then Report_Form is opened
''' modally, while the other button closes and disposes the form.
''' </summary>
Public Class Bluechip

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        ' Close comes first so the form's closing events run, and Dispose then frees the window
        ' and its controls.
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub
    Private Sub Bluechip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        ' The parser is created before the Try, so if the file cannot be opened the exception
        ' leaves Load and the Finally never runs.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        ' Only commas separate fields; TextFieldParser by default also honours double-quoted
        ' fields, so a quoted value may contain a comma.
        MyReader.Delimiters = New String() {","}
        Dim currentRow As String()
        Try
        ' Every row overwrites the same variables, so after a three-row file only the third row's
        ' values remain.
        While Not MyReader.EndOfData
            currentRow = MyReader.ReadFields()

            ' Field positions are fixed from 0 to 137, so a row needs at least 138 fields. A
            ' shorter row throws IndexOutOfRangeException, the Finally still closes the reader,
            ' and any extra trailing fields are ignored.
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

            ' These four high/low pairs, with ucb36 to ucb39 (fields 68 to 71), feed the
            ' historical P/E average in the last scoring test.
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
            ' The reader is released whether the loop ends normally or a short row throws.
            MyReader.Close()
            MyReader.Dispose()
        End Try

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Refresh()

        ' zzz is cleared so a second click builds a fresh report instead of appending to the
        ' previous one.
        lf = vbNewLine
        zzz = ""

        Dim a2, a3, a5, a51, a6, a7, a8, a9, a10, a11, a12, a13, a14, a15, a16 As String

        a2 = "------------------------------------------------------------------" & lf & lf
        a3 = "                BLUE CHIP STOCK ?" & lf & lf
        a5 = "File Name : " & file_name & lf & lf
        ' The format gives a two-digit day, the full month name and a four-digit year.
        a51 = "Date : " & Format(DateTime.Today, "dd MMMM yyyy") & lf & lf
        a6 = "Company:      " + ucbw & lf & lf
        a7 = "Stick No.:      " + ucbx & lf & lf
        a8 = "Stock Exchange:      " + ucby & lf & lf
        a9 = "Reference:      " + ucb61 & lf & lf
        a10 = "CMP:      " + ucb1 & lf & lf


        zzz = a3 & a5 & a51 & a6 & a7 & a8 & a9 & a10

        Dim aa6, aa7, aaa11, aaa12, aaa13 As String
        Dim aa1, aa2, aa3, aa4, aa5, aa51 As String
        a11 = ""
        a12 = ""
        a13 = ""
        a14 = ""
        a15 = ""
        a16 = ""
        aa6 = ""
        aa7 = ""
        aaa11 = ""
        aaa12 = ""
        aaa13 = ""
        aa1 = ""
        aa2 = ""
        aa3 = ""
        aa4 = ""
        aa5 = ""
        aa6 = ""
        aa7 = ""
        aa51 = ""

        Dim total_point As Integer = 0

        ' Val turns blank or non-numeric text into 0, so an empty debt/equity field passes this
        ' "at most" test, while an empty field fails the "greater than" tests below.
        If Val(ucb33x) <= 1.5 Then
            total_point = total_point + 1
            a11 = " D/E < = 1.5:" & "      " & "True" & lf & lf
        Else
            a11 = " D/E < = 1.5:" & "      " & "False" & lf & lf
        End If

        If Val(ucb44) >= 5 Then
            total_point = total_point + 1
            a12 = " IC > = 5:" & "      " & "True" & lf & lf
        Else
            a12 = " IC > = 5:" & "      " & "False" & lf & lf
        End If

        ' The threshold scales with the bond yield in ucbz: a yield of 7 needs ucb22 of at least
        ' 14.
        If Val(ucb22) >= 2 * Val(ucbz) Then
            total_point = total_point + 1
            a13 = " ROCE > = 2 * GOI_Bond:" & "      " & "True" & lf & lf
        Else
            a13 = " ROCE > = 2 * GOI_Bond:" & "      " & "False" & lf & lf
        End If

        If Val(ucb9) > 0 Then
            total_point = total_point + 1
            a14 = " + Ve Cash Flow from Operations:" & "      " & "True" & lf & lf
        Else
            a14 = " + Ve Cash Flow from Operations:" & "      " & "False" & lf & lf
        End If

        If Val(ucb47) > 0 Then
            total_point = total_point + 1
            a15 = " DIV > 0:" & "      " & "True" & lf & lf
        Else
            a15 = " DIV > 0:" & "      " & "False" & lf & lf
        End If

        ' Growth figures are compared as stored, so 25 means the field holds 25, not 0.25.
        If Val(ucb15y) > 25 Then
            total_point = total_point + 1
            a16 = " CAGR_Sales_5_Year > 25 %:" & "      " & "True" & lf & lf
        Else
            a16 = " CAGR_Sales_5_Year > 25 %:" & "      " & "False" & lf & lf
        End If


        If Val(ucb12) > 25 Then
            total_point = total_point + 1
            aa6 = " CAGR_EPS_5_Year > 25 %:" & "      " & "True" & lf & lf
        Else
            aa6 = " CAGR_EPS_5_Year > 25 %:" & "      " & "False" & lf & lf
        End If

        If Val(ucb6x) > 15 Then
            total_point = total_point + 1
            aa7 = " EPS_G_Y/Y > 15:" & "      " & "True" & lf & lf
        Else
            aa7 = " EPS_G_Y/Y > 15:" & "      " & "False" & lf & lf
        End If


        If Val(ucb13x) > 15 Then
            total_point = total_point + 1
            aaa11 = " Sales_G_Y/Y > 15:" & "      " & "True" & lf & lf
        Else
            aaa11 = " Sales_G_Y/Y > 15:" & "      " & "False" & lf & lf
        End If


        ' Market cap is price times ucb10, with no unit conversion: a price of 250 and ucb10 of 3
        ' give 750, which passes.
        If Val(ucb1) * Val(ucb10) > 500 Then
            total_point = total_point + 1
            aaa12 = " MktCap > 500 Crores:" & "      " & "True" & lf & lf
        Else
            aaa12 = " MktCap > 500 Crores:" & "      " & "False" & lf & lf
        End If

        ' This is a plain string comparison, so the field must hold exactly "Buy" and any other
        ' text scores nothing.
        If ucb68 = "Buy" Then
            total_point = total_point + 1
            aaa13 = " Buy Rating From 3 Analysists:" & "      " & "True" & lf & lf
        Else
            aaa13 = " Buy Rating From 3 Analysists:" & "      " & "False" & lf & lf
        End If

        If Val(ucb6y) > 0 Then
            total_point = total_point + 1
            aa1 = " EPS_Q_G > 0:" & "      " & "True" & lf & lf
        Else
            aa1 = " EPS_Q_G > 0:" & "      " & "False" & lf & lf
        End If

        ' AndAlso skips the division when ucb6 is zero or negative, and that case scores False.
        ' Example: price 100 and ucb6 of 5 give a P/E of 20, which passes against a sector value
        ' of 22.
        If Val(ucb6) > 0 AndAlso (Val(ucb1) / Val(ucb6)) <= Val(ucb23) Then
            total_point = total_point + 1
            aa2 = " P/E < = P/E_Sector:" & "      " & "True" & lf & lf
        Else
            aa2 = " P/E < = P/E_Sector:" & "      " & "False" & lf & lf
        End If

        ' Both divisors are checked first. Price 100, ucb6 of 5 and growth 16 give 20 / 16 = 1.25,
        ' which passes.
        If Val(ucb6) > 0 AndAlso Val(ucb6x) > 0 AndAlso ((Val(ucb1) / Val(ucb6)) / Val(ucb6x)) <= 1.5 Then
            total_point = total_point + 1
            aa3 = " PEG < = 1.5:" & "      " & "True" & lf & lf
        Else
            aa3 = " PEG < = 1.5:" & "      " & "False" & lf & lf
        End If


        Dim pe1, pe2, pe3, pe4, pe5, pe6 As Double

        ' Unlike the earlier tests this division is unguarded. Val returns Double, so a zero
        ' divisor gives infinity or NaN instead of an exception, and any comparison with NaN is
        ' False.
        pe1 = Val(ucb1) / Val(ucb6)
        ' Each past P/E is the midpoint of a high/low price pair divided by that period's ucb36 to
        ' ucb39 value.
        pe2 = (Val(uhp1) + Val(ulp1)) / 2
        pe2 = pe2 / Val(ucb36)
        pe3 = (Val(uhp2) + Val(ulp2)) / 2
        pe3 = pe3 / Val(ucb37)
        pe4 = (Val(uhp3) + Val(ulp3)) / 2
        pe4 = pe4 / Val(ucb38)
        pe5 = (Val(uhp4) + Val(ulp4)) / 2
        pe5 = pe5 / Val(ucb39)

        ' Because pe1 is part of the average, pe1 <= pe6 holds exactly when pe1 is at most the
        ' mean of the other four. With pe1 = 20 and the others 25, 30, 15 and 20, pe6 is 22 and
        ' the test passes.
        pe6 = (pe1 + pe2 + pe3 + pe4 + pe5) / 5

        If pe1 <= pe6 Then
            total_point = total_point + 1
            aa4 = " P/E < = Last_5_Year_Ave. P/E:" & "      " & "True" & lf & lf
        Else
            aa4 = " P/E < = Last_5_Year_Ave. P/E:" & "      " & "False" & lf & lf
        End If


        ' Twelve of the fifteen tests must pass; eleven gives the negative verdict.
        If total_point >= 12 Then
            a1 = "Total Points out of 15 = " & total_point.ToString & "  It is a Blue Chip Stock : BUY" & lf
        Else
            a1 = "Total Points out of 15 = " & total_point.ToString & "  It is Not a Blue Chip Stock." & lf
        End If

        ' Separator lines surround the fifteen result lines, and the verdict comes last, so the
        ' report order does not follow the order in which the tests ran.
        zzz = zzz & a2 & a11 & a12 & a13 & a14 & a15 & a16 & aa6 & aa7 & aaa11 & aaa12 & aaa13 & aa1 & aa2 & aa3 & aa4 & a2 & a1


        '' Read this Valuation Report in Conjunction with Other Funda + Technicals
        '' If Buy, then Hold the Stock Till Value Comes Out.
        '' Sell if Sensex/Nifty or Sector or Market Leader is Down.
        '' Sell if Script Corrects by 7 - 10 %.
        '' Sell if 50 dma < 200 dma.
        '' Sell or do not buy stock if CMP > 1.7 * 200 dma.

        Dim lc11, lc12, lc13, lc14, lc15, lc16, lc17, lc18 As String

        lc11 = "Note :" & lf & lf
        lc12 = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        lc13 = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        lc14 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        lc15 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        lc16 = "Sell if 50 dma < 200 dma." & lf & lf
        lc17 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        lc18 = "This Criteria is suitably modified to suit available parameters." & lf

        ' The fixed advisory note goes after the verdict, set off by a blank line and another
        ' separator.
        zzz = zzz & lf & a2 & lc11 & lc12 & lc13 & lc14 & lc15 & lc16 & lc17 & lc18
        ' zzz and a1 are complete before this point, and ShowDialog blocks the button handler
        ' until the report form closes.
        Report_Form.ShowDialog()

    End Sub
End Class
