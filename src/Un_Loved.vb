''' <summary>
''' Loads a comma-separated record of stock figures into shared variables when the form opens, and
''' on Button2 scores that record against ten pass/fail tests to build a text valuation report.
''' Loading happens only in the Load handler, so the scoring works on whatever values the last
''' record read from file_name left in those variables. Button2 resets zzz and fills it with a
''' header, one True/False line per test, a verdict in a1 and fixed notes, then shows Report_Form
''' modally. Button1 closes and disposes the form.
''' </summary>
Public Class Un_Loved

    ''' <summary>
    ''' Closes the form and releases its resources; nothing is saved, because the report exists only
    ''' as text in zzz and a1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub


    Private Sub Un_Loved_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        Dim MyFieldsA As String()
        ' file_name must already hold a readable path when the form loads; if opening fails, the
        ' exception is raised before the Try, so the Finally block below never runs for a parser
        ' that was never created.
        Dim MyParserA As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        ' Fields are split on commas only; by default TextFieldParser also treats double-quoted
        ' fields as single values, so a quoted name containing a comma stays in one field.
        MyParserA.Delimiters = New String() {","}
        Try
        ' Every record overwrites the same variables, so after the loop they hold the last
        ' record's fields; a file with one data row yields exactly that row, and an empty file
        ' leaves the variables unchanged.
        While Not MyParserA.EndOfData
            MyFieldsA = MyParserA.ReadFields
            ' Fields are read by fixed position, so each record needs at least 138 fields (indexes
            ' 0 to 137); a shorter record raises IndexOutOfRangeException, which ends the loop and
            ' leaves Load after the Finally block has run.
            ucbw = MyFieldsA(0)
            ucbx = MyFieldsA(1) 'Stick no.
            ucby = MyFieldsA(2) 'Sticker
            ucb61 = MyFieldsA(3) 'Reference
            ucbz = MyFieldsA(4) 'Occurance
            ucb2 = MyFieldsA(5) 'Promoter holding in %
            ucb3 = MyFieldsA(6) 'Market Cap.Rs.Cr.
            ucb11 = MyFieldsA(7) 'Sector/Industry P/E
            ucb1 = MyFieldsA(8) 'CMP
            ucb29 = MyFieldsA(9)
            ucb65 = MyFieldsA(10)
            ucb66 = MyFieldsA(11)
            ubs = MyFieldsA(12)
            upl = MyFieldsA(13)
            ucf = MyFieldsA(14)
            ura = MyFieldsA(15)
            uqr = MyFieldsA(16)
            up1bs = MyFieldsA(17)
            up1pl = MyFieldsA(18)
            up1cf = MyFieldsA(19)
            up1ra = MyFieldsA(20)
            up1qr = MyFieldsA(21)
            up2bs = MyFieldsA(22)
            up2pl = MyFieldsA(23)
            up2cf = MyFieldsA(24)
            up2ra = MyFieldsA(25)
            up2qr = MyFieldsA(26)
            ucb36x = MyFieldsA(27)
            ucb68 = MyFieldsA(28)
            ucb1x = MyFieldsA(29)
            ucb1y = MyFieldsA(30)
            uhp1 = MyFieldsA(31)
            ulp1 = MyFieldsA(32)
            uhp2 = MyFieldsA(33)
            ulp2 = MyFieldsA(34)
            uhp3 = MyFieldsA(35)
            ulp3 = MyFieldsA(36)
            uhp4 = MyFieldsA(37)
            ulp4 = MyFieldsA(38)
            ut1 = MyFieldsA(39)
            ut2 = MyFieldsA(40)
            ut3 = MyFieldsA(41)
            ut4 = MyFieldsA(42)
            ut5 = MyFieldsA(43)
            ut6 = MyFieldsA(44)
            ut7 = MyFieldsA(45)
            ut8 = MyFieldsA(46)
            ut9 = MyFieldsA(47)
            ucb60 = MyFieldsA(48)
            ucb52 = MyFieldsA(49)
            uxp1 = MyFieldsA(50)
            uxp2 = MyFieldsA(51)
            ucb10 = MyFieldsA(52) 'No. of Shares in cr.
            ucb12 = MyFieldsA(53) ' "CAGR_EPS_5_Year"
            ucb13 = MyFieldsA(54) ' "CAGR_EPS_3_Year"
            ucb14 = MyFieldsA(55) ' "CAGR_EPS_2_Year"
            ucb15 = MyFieldsA(56) ' "Operating_Profit_G_Y/Y"
            ucb17 = MyFieldsA(57) ' "Operating_Profit_5_Year_Average"
            ucb18 = MyFieldsA(58) ' "Operating_Profit_3_Year_Average"
            ucb19 = MyFieldsA(59) ' "Operating_Profit_2_Year_Average"
            ucb20 = MyFieldsA(60) ' "ROE_5_Year_Average"
            ucb20x = MyFieldsA(61) ' "ROE_3_Year_Average"
            ucb20y = MyFieldsA(62) ' "ROE_2_Year_Average"
            ucb21 = MyFieldsA(63) ' "Net_Margin_3_Year_Average"
            ucb21x = MyFieldsA(64) ' "Net_Margin_2_Year_Average"
            ucb22 = MyFieldsA(65) ' "Net_Margin_5_Year_Average"
            ucb6x = MyFieldsA(66) ' "Free_Cash_Flow_5_Year_Ave_Rs_Cr"
            ucb6y = MyFieldsA(67) ' "Free_Cash_Flow_4_Year_Ave_Rs_Cr"
            ucb36 = MyFieldsA(68) ' "EPS_12M"
            ucb37 = MyFieldsA(69) ' "EPS_Yr_2"
            ucb38 = MyFieldsA(70) ' "EPS_Yr_3"
            ucb39 = MyFieldsA(71) ' "EPS_Yr_4"
            ucb30 = MyFieldsA(72) ' "ROE_12M"
            ucb31 = MyFieldsA(73) ' "ROE_Yr_2"
            ucb32 = MyFieldsA(74) ' "ROE_Yr_3"
            ucb15x = MyFieldsA(75) ' "Operating_Profit_Y/Y"
            ucb13x = MyFieldsA(76) ' "CAGR_EPS_4_Year"
            ucb15y = MyFieldsA(77) ' "Operating_Profit_Y/Y"
            ucb33 = MyFieldsA(78) ' "Net_Margin_Y/Y"
            ucb33x = MyFieldsA(79) ' "Net_Margin_G_Y/Y"
            ucb34 = MyFieldsA(80) ' "Net_Margin_4_Year_Average"
            ucb35 = MyFieldsA(81) ' "Net_Margin_5_Year_Average"
            ucb40 = MyFieldsA(82) ' "Tot_Liab_by_Net_Worth_3_Yr_Ave"
            ucb41 = MyFieldsA(83) ' "Tot_Liab_by_Net_Worth_2_Yr_Ave"
            ucb42 = MyFieldsA(84) ' "Tot_Liab_by_Net_Worth_5_Yr_Ave"
            ucb43 = MyFieldsA(85) ' "Current_Assets_4_Year_Average"
            ucb43x = MyFieldsA(86) ' "Current_Assets_3_Year_Average"
            ucb58 = MyFieldsA(87) ' "Current_Assets_5_Year_Average"
            ucb44 = MyFieldsA(88) ' = Total Liabi. Excl. OL / Net Worth
            ucb46 = MyFieldsA(89) ' "Cash_Flow_from_Operations_Yr_2"
            ucb47 = MyFieldsA(90) ' "Cash_Flow_from_Operations_Yr_3"'Cash_Flow_from_Operations_Yr_5"
            ucb57 = MyFieldsA(91) ' "Cash_Flow_from_Operations_Yr_4"
            ucb48 = MyFieldsA(92) ' "Retained_Earnings_Yr_1"
            ucb50 = MyFieldsA(93) ' "Retained_Earnings_Yr_3"
            ucb49 = MyFieldsA(94) ' "Retained_Earnings_Yr_2"
            ucb51 = MyFieldsA(95) ' "Retained_Earnings_Yr_4"
            ucb67 = MyFieldsA(96) ' "Retained_Earnings_Yr_5"
            ucb30x = MyFieldsA(97) ' "Cash_Flow_from_Operations_5_Yr_Tot"
            ucb15z = MyFieldsA(98) ' "Current_Assets_2_Year_Average"
            ucb20z = MyFieldsA(99) ' "Net_Margin_5_Year_Average"
            ucb69 = MyFieldsA(100) ' "Int Coverage" Operating_Profit_4_Year_Average 
            ucb70 = MyFieldsA(101) ' "Int Coverage" Free_Cash_Flow_3_Year_Ave_Rs_Cr 
            ucb8y = MyFieldsA(102) ' "Cash_Flow_from_Operations_Yoy_Gr_Pct"
            ucb53 = MyFieldsA(103) ' "ROE_G_Y/Y"
            ucb21y = MyFieldsA(104) '"Net_Margin_G_Y/Y"
            ucb59 = MyFieldsA(105) 'BV_G_5_Years
            ucb73 = MyFieldsA(106) 'BV_G_4_Years
            ucb62 = MyFieldsA(107) 'BV_G_3_Years
            ucb63 = MyFieldsA(108) 'BV_G_2_Years 
            ucb4 = MyFieldsA(109) 'ROE
            ucb5 = MyFieldsA(110) 'Net_Margin
            ucb6 = MyFieldsA(111) 'Free_Cash_Flow_Rs_Cr
            ucb7 = MyFieldsA(112) '"Tot_Liab_by_Net_Worth"
            ucb8 = MyFieldsA(113) ' "Cash_Flow_from_Operations_Yoy_Gr_Pct"
            ucb8x = MyFieldsA(114) ' "Cash_Flow_from_Operations_Yoy_Gr_Pct"
            ucb9 = MyFieldsA(115) '"ROE_Flag"
            ucb64 = MyFieldsA(116) '" CAGR_BV_5_Year"
            ubva = MyFieldsA(117) '"Debtorsby 6MXFactorby 365by 1lt On 30thSeptember"
            uitr = MyFieldsA(118)
            ucb24 = MyFieldsA(119) 'Short_Term_Debt_Rs_Cr
            ucb56 = MyFieldsA(120) ' "Total_Debt_Rs_Cr"
            ucb26 = MyFieldsA(121) 'Dividend_Payout"
            ucb27 = MyFieldsA(122) 'Dividend_Payout_3_Year_Ave_Pct
            ucb28 = MyFieldsA(123) 'Dividend_Payout_2_Year_Ave_Pct"
            ucb45 = MyFieldsA(124) 'Total_Assets_Rs_Cr
            ucb71 = MyFieldsA(125) 'Total_Assets_2Yr_avg_Rs_Cr
            ucb54 = MyFieldsA(126) 'Tot_Liab_by_Net_Worth_3_Yr_Ave
            ucb55 = MyFieldsA(127) 'Tot_Liab_by_Net_Worth_2_Yr_Ave
            ucb25 = MyFieldsA(128) 'Short_Term_Debt_Rs_Cr
            ucb40x = MyFieldsA(129)
            ucb72 = MyFieldsA(130)
            ucb16 = MyFieldsA(131)
            ucb23 = MyFieldsA(132)
            ucb74 = MyFieldsA(133)
            ucb75 = MyFieldsA(134)
            ucb76 = MyFieldsA(135)
            uxp3 = MyFieldsA(136)
            uxp4 = MyFieldsA(137)
        End While
        Finally
        ' Runs on normal completion and on a parse or index error alike, so the file handle is
        ' released either way.
        MyParserA.Close()
        MyParserA.Dispose()
        End Try
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()

        Dim t1 As String
        Dim k As Integer

        ' Carriage return plus line feed; every report line ends with one or two of these.
        lf = Chr(13) & Chr(10)
        ' Clearing zzz first means a second click rebuilds the report instead of appending to the
        ' previous one.
        zzz = ""

        ' Dashed separator used both above and below the block of test results.
        t1 = "------------------------------------------------------------------" & lf & lf
        Dim ts1 As String = "                SOUND BUT UN-LOVED VALUE STOCK" & lf & lf

        Dim ts2 As String = "File Name : " & file_name & lf & lf

        ' Today's date is written as day, full month name and four-digit year.
        Dim ts3 As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf

        Dim ts5 As String = "Company:      " & ucbw & lf & lf

        Dim ts6 As String = "Stick No.:      " & ucbx & lf & lf

        Dim t2 As String = "Stock Exchange:      " & ucby & lf & lf

        Dim ts7 As String = "Reference:      " & ucb61 & lf & lf

        Dim ts18 As String = "CMP:      " & ucb1 & lf & lf

        ' Header section of the report; the test results are appended after it.
        zzz = ts1 & ts2 & ts3 & ts5 & ts6 & t2 & ts7 & ts18

        Dim t4 As String = ""

        Dim t5 As String = ""

        Dim t6 As String = ""

        Dim t7 As String = ""

        Dim t8 As String = ""

        Dim t9 As String = ""

        Dim t10 As String = ""

        Dim t11 As String = ""

        Dim t12 As String = ""

        Dim t13 As String = ""

        Dim t14 As String = ""

        Dim t15 As String = ""

        Dim t16 As String = ""

        Dim t17 As String = ""

        Dim t18 As String = ""

        Dim t19 As String = ""

        Dim t20 As String = ""

        Dim t21 As String = ""

        Dim t22 As String = ""

        Dim t24 As String = ""

        Dim t25 As String = ""

        Dim t26 As String = ""

        Dim t27 As String = ""

        Dim t28 As String = ""

        Dim t29 As String = ""

        Dim t30 As String = ""


        ' k counts passed tests; ten If blocks follow, each adding at most 1, so k ranges from 0
        ' to 10.
        k = 0

        ' Val turns text into a Double and gives 0 for text that does not start with a number, so
        ' a blank field fails this test. Example: CMP 120 times 5 crore shares = 600, which is
        ' over 500 and passes.
        If Val(ucb1) * Val(ucb10) > 500 Then
            k = k + 1
            t4 = " MktCap > 500 Crores:      True" & lf & lf
        Else
            t4 = " MktCap > 500 Crores:      False" & lf & lf
        End If

        If Val(ucb64) > 0 Then
            k = k + 1
            t5 = " CAGR_BV_5_Year > 0:      True" & lf & lf
        Else
            t5 = " CAGR_BV_5_Year > 0:      False" & lf & lf
        End If

        ' Passes only for a strictly positive value; zero counts as a failure here and in the
        ' other "> 0" tests.
        If Val(ucb63) > 0 Then
            k = k + 1
            t6 = " BV_G_Y/Y > 0:      True" & lf & lf
        Else
            t6 = " BV_G_Y/Y > 0:      False" & lf & lf
        End If

        If Val(ucb12) > 0 Then
            k = k + 1
            t7 = " CAGR_EPS_5_Year > 0:      True" & lf & lf
        Else
            t7 = " CAGR_EPS_5_Year > 0:      False" & lf & lf
        End If

        ''notice first five criteria are fundamental for Sound stock

        If (Val(ucb6) >= (0.9 * Val(ucb36)) And (Val(ucb36) >= (0.9 * Val(ucb37))) And (Val(ucb37) >= (0.9 * Val(ucb38))) And (Val(ucb38) >= (0.9 * Val(ucb39)))) Then
            k = k + 1
            t8 = " Dip in EPS < = 10 % in Last 5 Year:      True" & lf & lf
        Else
            t8 = " Dip in EPS < = 10 % in Last 5 Year:      False" & lf & lf
        End If

        If Val(ucb31) > 0 Then
            k = k + 1
            t9 = " ROE_5_Year_Average > 0:      True" & lf & lf
        Else
            t9 = " ROE_5_Year_Average > 0:      False" & lf & lf
        End If

        ' Unlike the other tests, this one scores a point only when the value is negative.
        If Val(ucb53) < 0 Then
            k = k + 1
            t10 = " ROE_G_Y/Y < 0:      True" & lf & lf
        Else
            t10 = " ROE_G_Y/Y < 0:      False" & lf & lf
        End If

        If Val(ucb4) > 0 Then
            k = k + 1
            t11 = " ROE > 0:      True" & lf & lf
        Else
            t11 = " ROE > 0:      False" & lf & lf
        End If

        ' Current price divided by ucb6. Each later ratio uses the midpoint of a high/low pair
        ' divided by one of ucb36 to ucb39. Val returns Double, so a zero divisor gives Infinity
        ' or NaN rather than an exception.
        Dim tp_eps1 As Double = (Val(ucb1) / Val(ucb6))
        Dim tp_eps2 As Double = (Val(uhp1) + Val(ulp1)) / 2
        tp_eps2 = tp_eps2 / Val(ucb36)
        Dim tp_eps3 As Double = (Val(uhp2) + Val(ulp2)) / 2
        tp_eps3 = tp_eps3 / Val(ucb37)
        Dim tp_eps4 As Double = (Val(uhp3) + Val(ulp3)) / 2
        tp_eps4 = tp_eps4 / Val(ucb38)
        Dim tp_eps5 As Double = (Val(uhp4) + Val(ulp4)) / 2
        tp_eps5 = tp_eps5 / Val(ucb39)

        ' Plain mean of all five ratios, including tp_eps1 itself.
        Dim tpeps5y_ave As Double = (tp_eps1 + tp_eps2 + tp_eps3 + tp_eps4 + tp_eps5) / 5

        ' Because tp_eps1 is part of the mean, this holds exactly when tp_eps1 is at most the mean
        ' of the other four. Example: 20, 25, 30, 15, 10 gives a mean of 20, and 20 <= 20 passes.
        ' Any NaN makes the comparison False.
        If tp_eps1 <= tpeps5y_ave Then
            k = k + 1
            t28 = " P/E < = 5 Year Ave P/E:      True" & lf & lf
        Else
            t28 = " P/E < = 5 Year Ave P/E:      False" & lf & lf
        End If

        ' Passes when ucb66 is strictly below ucb65; equal values fail.
        If Val(ucb66) < Val(ucb65) Then
            k = k + 1
            t17 = " Past One Year Return Less then Sensex / Nifty:      True" & lf & lf
        Else
            t17 = " Past One Year Return Less then Sensex / Nifty:      False" & lf & lf
        End If

        ' Only a full score gets the BUY verdict; 9 passes out of 10 still gives the negative
        ' message.
        If k = 10 Then
            a1 = "Total Points out of 10 = " & k.ToString & "  It is a Sound but Un-Loved Stock : BUY" & lf
        Else
            a1 = "Total Points out of 10 = " & k.ToString & "  It is Not a Sound but Un-Loved Stock." & lf
        End If

        ' Results are appended in the order the tests ran, framed by separators, with the verdict
        ' line last.
        zzz = zzz & t1 & t4 & t5 & t6 & t7 & t8 & t9 & t10 & t11 & t28 & t17 & t1 & a1

        Dim n1 As String = "Note :" & lf & lf

        Dim y1 As String = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf

        Dim bs1 As String = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf

        Dim c1 As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf

        Dim v1 As String = "Sell if Script Corrects by 7 - 10 %." & lf & lf

        Dim vv1 As String = "Sell if 50 dma < 200 dma." & lf & lf

        Dim s1 As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf

        Dim ts52 As String = "This Criteria is suitably modified to suit available parameters." & lf

        ' A blank line, another separator and the fixed advisory notes close the report.
        zzz = zzz & lf & t1 & n1 & y1 & bs1 & c1 & v1 & vv1 & s1 & ts52

        ' ShowDialog blocks until Report_Form is closed, so this handler finishes only after that;
        ' zzz and a1 have been filled before it opens.
        Report_Form.ShowDialog()
    End Sub
End Class
