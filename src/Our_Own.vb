' Reads stock data from the comma-separated file named by file_name into shared string variables
' when the form loads, and on Button2 scores that data against 32 pass/fail criteria. Load must
' run first, because the scoring handler only reads the variables that Load filled. The scoring
' handler builds one text line per criterion, counts the passes in i, maps the count to a rating
' in a1 and gathers everything into zzz. It then opens Report_Form modally, while Button1 closes
' this form.
Imports Microsoft.VisualBasic.FileIO

Public Class Our_Own
    ''' <summary>
    ''' Closes the form and then disposes it, so it cannot be shown again after this click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Runs when the form loads, so the variables are set before either button can be clicked.
    ''' </summary>
    Private Sub Our_Own_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        ' The parser is opened outside the Try block, so a missing or unreadable file raises here
        ' with nothing yet to close.
        Dim MyReader As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)

        Try
        ' Splits on commas only, so a comma inside a numeric field such as "1,200" splits it into
        ' two columns unless the field is quoted.
        MyReader.Delimiters = New String() {","}
        Dim currentRow As String()
        ' Every row is read, but each one overwrites the same variables, so only the last row's
        ' values remain; an empty file leaves the variables as they were before.
        Do While Not MyReader.EndOfData
            currentRow = MyReader.ReadFields
            ' The column position fixes which variable gets which value, so all 138 indexes (0 to
            ' 137) must match the file layout; a row with fewer fields throws
            ' IndexOutOfRangeException partway through, leaving earlier variables updated.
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
        Loop
        Finally
        ' Runs even when a short row throws, so the file is released before the exception leaves
        ' the handler.
        MyReader.Close()
        MyReader.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the scored report text in zzz and shows it, using the values loaded from the last row
    ''' of the file.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()
        ' vbNewLine is a carriage return plus line feed, so each "& lf & lf" leaves a blank line
        ' between report entries.
        lf = vbNewLine
        ' Clearing zzz keeps a second click from appending a second report to the first.
        zzz = ""
        Dim s, puc5, puc3, puc2, puc6, puc4, puc7, puc8, puc9, puc13, puc14, puc15, puc16, puc10, puc176, puc17, puc18, puc163 As String
        Dim puc20, puc21, puc22, puc23, puc24, puc26, puc27, puc28, puc29, puc30, puc31, puc32, puc33, puc34, puc36, puc37, puc19, puc25 As String
        Dim puc165, puc166 As String
        Dim un0, un1, un4, un9, un13, un14, un15, un16, un17, unx, uny As String
        Dim i As Integer
        ' Dashed separator used above the criteria, above the note and before the score line.
        s = "------------------------------------------------------------------" & lf & lf
        puc5 = "                VALUE + MOMENTUM (2)" & lf & lf
        puc3 = "File Name : " & file_name & lf & lf
        ' The month is written out in full by the "MMMM" pattern, in the current culture's
        ' language.
        puc2 = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        puc6 = "Company:      " & ucbw & lf & lf
        puc4 = "Stick No.:      " & ucbx & lf & lf

        puc7 = "Stock Exchange:      " & ucby & lf & lf
        puc8 = "Reference:      " & ucb61 & lf & lf
        puc9 = "CMP:      " & ucb1 & lf & lf
        ' Header block: title, file name, date, company details and price (ucb1), in that order.
        zzz = puc5 & puc3 & puc2 & puc6 & puc4 & puc7 & puc8 & puc9
        un0 = ""
        un4 = ""
        un9 = ""
        un13 = ""
        un14 = ""
        un15 = ""
        puc165 = ""
        puc166 = ""
        unx = ""
        uny = ""
        un1 = ""
        puc37 = ""
        puc19 = ""
        un16 = ""
        un17 = ""
        puc163 = ""
        puc165 = ""
        puc166 = ""
        puc20 = ""
        puc21 = ""
        puc23 = ""
        puc16 = ""
        puc176 = ""
        puc17 = ""
        puc18 = ""
        puc25 = ""
        puc36 = ""
        puc22 = ""
        puc24 = ""
        puc26 = ""
        puc27 = ""
        puc28 = ""
        puc29 = ""
        puc30 = ""
        ' i counts passed criteria; each of the 32 If blocks below adds at most one, so i ends
        ' between 0 and 32.
        i = 0

        ' Val turns blank or non-numeric text into 0 and reads only the leading number, so "12.5%"
        ' gives 12.5. With ucb1 = 300 and ucb6 = 25 the ratio is 12, which passes if ucb23 is at
        ' least 12. A zero ucb6 makes the ratio Infinity or NaN, and both fail the test.
        If Val(ucb1) / Val(ucb6) >= 5 And Val(ucb1) / Val(ucb6) <= 15 And Val(ucb1) / Val(ucb6) <= Val(ucb23) Then
            i = i + 1
            un0 = " P/E > = 5 and P/E < = 15 and P/E < = P/E_Sector:      True" & lf & lf
        Else
            un0 = " P/E > = 5 and P/E < = 15 and P/E < = P/E_Sector:      False" & lf & lf
        End If
        ' The threshold is twice ucbz, so with ucbz = 7 the value in ucb22 must be at least 14.
        If Val(ucb22) >= (2 * Val(ucbz)) Then
            i = i + 1
            un4 = " ROCE > = 2 * GOI_Bond:      True" & lf & lf
        Else
            un4 = " ROCE > = 2 * GOI_Bond:      False" & lf & lf
        End If
        If Val(ucb4) >= (2 * Val(ucbz)) Then
            i = i + 1
            un9 = " ROE > = 2 * GOI_Bond:      True" & lf & lf
        Else
            un9 = " ROE > = 2 * GOI_Bond:      False" & lf & lf
        End If
        If Val(ucb46) > 0 Then
            i = i + 1
            un13 = " Ave. DIV of Last 5 Year > 0:      True" & lf & lf
        Else
            un13 = " Ave. DIV of Last 5 Year > 0:      False" & lf & lf
        End If
        ' A blank ucb33x reads as 0 and so passes this upper-limit test; the same holds for the
        ' P/FCF test on ucb29.
        If Val(ucb33x) <= 0.6 Then
            i = i + 1
            un14 = " D/E < = 0.6:      True" & lf & lf
        Else
            un14 = " D/E < = 0.6:      False" & lf & lf
        End If
        If Val(ucb44) >= 5 Then
            i = i + 1
            un15 = " IC > = 5:      True" & lf & lf
        Else
            un15 = " IC > = 5:      False" & lf & lf
        End If
        ' The growth tests use a strict "greater than", so a value of exactly 10 (or 15 below)
        ' scores False.
        If Val(ucb15x) > 10 Then
            i = i + 1
            unx = " Sales_G_Q/Q > 10:      True" & lf & lf
        Else
            unx = " Sales_G_Q/Q > 10:      False" & lf & lf
        End If
        If Val(ucb13x) > 10 Then
            i = i + 1
            uny = " Sales_G_Y/Y > 10:      True" & lf & lf
        Else
            uny = " Sales_G_Y/Y > 10:      False" & lf & lf
        End If
        If Val(ucb15y) > 10 Then
            i = i + 1
            un1 = " CAGR_Sales_5_Year > 10:      True" & lf & lf
        Else
            un1 = " CAGR_Sales_5_Year > 10:      False" & lf & lf
        End If
        If Val(ucb54) > 10 Then
            i = i + 1
            puc37 = " Sector_Sales_G_Y/Y > 10:      True" & lf & lf
        Else
            puc37 = " Sector_Sales_G_Y/Y > 10:      False" & lf & lf
        End If
        If Val(ucb55) > 10 Then
            i = i + 1
            puc19 = " Sector_CAGR_Sales_5_Year > 10:      True" & lf & lf
        Else
            puc19 = " Sector_CAGR_Sales_5_Year > 10:      False" & lf & lf
        End If
        If Val(ucb6y) > 15 Then
            i = i + 1
            un16 = " EPS_G_Q/Q > 15:      True" & lf & lf
        Else
            un16 = " EPS_G_Q/Q > 15:      False" & lf & lf
        End If
        If Val(ucb6x) > 15 Then
            i = i + 1
            un17 = " EPS_G_Y/Y > 15:      True" & lf & lf
        Else
            un17 = " EPS_G_Y/Y > 15:      False" & lf & lf
        End If
        If Val(ucb12) > 15 Then
            i = i + 1
            puc163 = " CAGR_EPS_5_Year > 15:      True" & lf & lf
        Else
            puc163 = " CAGR_EPS_5_Year > 15:      False" & lf & lf
        End If
        If Val(ucb24) > 15 Then
            i = i + 1
            puc165 = " Sector_EPS_G_Y/Y > 15:      True" & lf & lf
        Else
            puc165 = " Sector_EPS_G_Y/Y > 15:      False" & lf & lf
        End If
        If Val(ucb56) > 15 Then
            i = i + 1
            puc166 = " Sector_CAGR_EPS_5_Year > 15:      True" & lf & lf
        Else
            puc166 = " Sector_CAGR_EPS_5_Year > 15:      False" & lf & lf
        End If
        ' Val stops at a comma, so "1,200" reads as 1 and fails this 500 threshold.
        If Val(ucb13) >= 500 Then
            i = i + 1
            puc20 = " Sales > = 500 Crores:      True" & lf & lf
        Else
            puc20 = " Sales > = 500 Crores:      False" & lf & lf
        End If
        ' Market value is price times ucb10; with ucb1 = 300 and ucb10 = 2 the product is 600,
        ' which passes.
        If Val(ucb1) * Val(ucb10) >= 500 Then
            i = i + 1
            puc21 = " Mktcap > = 500 Crores:      True" & lf & lf
        Else
            puc21 = " Mktcap > = 500 Crores:      False" & lf & lf
        End If

        ' Both bounds are inclusive, so 2 and 3.5 each pass while 3.6 fails.
        If Val(ucb43) >= 2 And Val(ucb43) <= 3.5 Then
            i = i + 1
            puc23 = " CR > = 2 and CR < = 3.5:      True" & lf & lf
        Else
            puc23 = " CR > = 2 and CR < = 3.5:      False" & lf & lf
        End If
        ' VB's And evaluates both sides, but the division is Double, so a zero ubva gives Infinity
        ' or NaN rather than an error; the first test already makes the result False.
        If Val(ubva) > 0 And Val(ucb1) / Val(ubva) <= 1.5 Then
            i = i + 1
            puc16 = " P/B < = 1.5:      True" & lf & lf
        Else
            puc16 = " P/B < = 1.5:      False" & lf & lf
        End If
        ' The test computes P/E divided by ucb6x: with ucb1 = 300, ucb6 = 25 and ucb6x = 15, it
        ' gives 12 / 15 = 0.8, which passes. Both divisors must be positive for the test to pass.
        If Val(ucb6) > 0 And Val(ucb6x) > 0 And (Val(ucb1) / Val(ucb6)) / Val(ucb6x) <= 1 Then
            i = i + 1
            puc176 = " PEG < = 1.0:      True" & lf & lf
        Else
            puc176 = " PEG < = 1.0:      False" & lf & lf
        End If
        If Val(ucb29) <= 15 Then
            i = i + 1
            puc17 = " P/FCF < = 15:      True" & lf & lf
        Else
            puc17 = " P/FCF < = 15:      False" & lf & lf
        End If
        ' There is no guard on ubva here; a zero ubva makes the inner ratio Infinity (or NaN when
        ' ucb1 is also 0), and the test then fails. With ucb4 = 20, ucb1 = 300 and ubva = 150, it
        ' computes 20 / 2 = 10, which passes.
        If (Val(ucb4) / (Val(ucb1) / Val(ubva))) >= 8 Then
            i = i + 1
            puc18 = " ROE/(P/BV) > = 8:      True" & lf & lf
        Else
            puc18 = " ROE/(P/BV) > = 8:      False" & lf & lf
        End If
        ' Only a negative value passes, so a blank field (read as 0) scores False.
        If Val(ucb42) < 0 Then
            i = i + 1
            puc25 = " WC days Growth_Y/Y < 0:      True" & lf & lf
        Else
            puc25 = " WC days Growth_Y/Y < 0:      False" & lf & lf
        End If
        If Val(ucb30x) >= 30 Then
            i = i + 1
            puc36 = " Prom_Stake > = 30 %:      True" & lf & lf
        Else
            puc36 = " Prom_Stake > = 30 %:      False" & lf & lf
        End If
        ' This is an exact text match under the default binary comparison, so "no" or "NO" scores
        ' False.
        If ucb30 = "No" Then
            i = i + 1
            puc22 = " Promoters Shares Not Pledged:      True" & lf & lf
        Else
            puc22 = " Promoters Shares Not Pledged:      False" & lf & lf
        End If
        If Val(ucb8y) < 0 Then
            i = i + 1
            puc24 = " Decrease in Contingent Liability in Last 5 Year:      True" & lf & lf
        Else
            puc24 = " Decrease in Contingent Liability in Last 5 Year:      False" & lf & lf
        End If
        ' All five values must be strictly positive; a zero in any year counts the same as a loss.
        If Val(ucb6) > 0 And Val(ucb36) > 0 And Val(ucb37) > 0 And Val(ucb38) > 0 And Val(ucb39) > 0 Then
            i = i + 1
            puc26 = " No Loss in Last 5 Year:      True" & lf & lf
        Else
            puc26 = " No Loss in Last 5 Year:      False" & lf & lf
        End If
        If Val(ucb9) > 0 Then
            i = i + 1
            puc27 = " + Ve Cash Flow from Operations:      True" & lf & lf
        Else
            puc27 = " + Ve Cash Flow from Operations:      False" & lf & lf
        End If
        If Val(ucb49) > 0 Then
            i = i + 1
            puc28 = " Growth in Tax paid in Last 5 Year:      True" & lf & lf
        Else
            puc28 = " Growth in Tax paid in Last 5 Year:      False" & lf & lf
        End If
        ' Compares the ucb36x figure with the current ucb6 value; equal values score False.
        If Val(ucb36x) > Val(ucb6) Then
            i = i + 1
            puc29 = " Ave. Consensus EPS for Next 3 Years > EPS:      True" & lf & lf
        Else
            puc29 = " Ave. Consensus EPS for Next 3 Years > EPS:      False" & lf & lf
        End If
        ' This is an exact text match, like the pledge test: only "Buy" scores, and "BUY" or
        ' "Strong Buy" do not.
        If ucb68 = "Buy" Then
            i = i + 1
            puc30 = " BUY Rating from 3 Analysists:      True" & lf & lf
        Else
            puc30 = " BUY Rating from 3 Analysists:      False" & lf & lf
        End If

        ' The five ranges cover every integer from 0 to 32 without overlap, so exactly one line
        ' sets a1: 0–22 Poor, 23–24 Average, 25–28 Good, 29–30 Very Good, 31–32 Excellent. For
        ' example, i = 26 gives Good - Buy.
        If i <= 22 Then a1 = "Total Points out of 32 = " & i.ToString & "  Rating : Poor - Avoid." & lf
        If i > 22 And i <= 24 Then a1 = "Total Points out of 32 = " & i.ToString & "  Rating : Average - Hold." & lf
        If i > 24 And i <= 28 Then a1 = "Total Points out of 32 = " & i.ToString & "  Rating : Good - Buy." & lf
        If i > 28 And i <= 30 Then a1 = "Total Points out of 32 = " & i.ToString & "  Rating : Very Good - Buy." & lf
        If i > 30 Then a1 = "Total Points out of 32 = " & i.ToString & "  Rating : Excellent - Buy." & lf

        ' The criterion lines are joined in the same order they were evaluated, between two
        ' separators, followed by the score line in a1.
        zzz = zzz & s & un0 & un4 & un9 & un13 & un14 & un15 & unx & uny & un1 & puc37 & puc19
        zzz = zzz & un16 & un17 & puc163 & puc165 & puc166 & puc20 & puc21 & puc23 & puc16 & puc176
        zzz = zzz & puc17 & puc18 & puc25 & puc36 & puc22 & puc24 & puc26 & puc27 & puc28 & puc29 & puc30 & s & a1
        puc31 = "Note :" & lf & lf
        puc13 = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        puc14 = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        puc10 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        puc15 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        puc32 = "Sell if 50 dma < 200 dma." & lf & lf
        puc33 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        puc34 = "This Criteria is suitably modified to suit available parameters." & lf
        ' The fixed advisory note goes after the score, separated by a blank line and another
        ' dashed line.
        zzz = zzz & lf & s & puc31 & puc13 & puc14 & puc10 & puc15 & puc32 & puc33 & puc34
        ' ShowDialog blocks this handler until Report_Form is closed.
        Report_Form.ShowDialog()
    End Sub
End Class
