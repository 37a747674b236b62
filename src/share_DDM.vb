''' <summary>
''' A share-valuation form that applies a five-year dividend discount model with a terminal value.
''' On load it reads a comma-separated record from the file named by file_name into outer variables
''' and fills nine input boxes from them. Button2 checks the inputs, then czz computes the valuation
''' and writes the whole report into the shared string zzz, and only after that is Report_Form
''' opened modally. Button1 runs a shorter check and closes the form without computing anything.
''' Besides zzz, the form shares lf, file_name, the header fields and a11 to a18 with code outside
''' this class.
''' </summary>
Public Class share_DDM

    ''' <summary>
    ''' The checks stop at the first failure, show a message and put focus on that box. Val reads
    ''' blank or non-numeric text as 0, so an empty box fails. This handler does not check cb3, cb7,
    ''' cb8, cb10 or how the two returns compare.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Val(cbz.Text) <= 0 Then
            MsgBox("Value of Risk Free Return cannot be < = 0.0", , "Data Error")
            cbz.Focus()
        ElseIf Val(cb2.Text) <= 0 Then
            MsgBox("Value of Market Return cannot be < = 0.0", , "Data Error")
            cb2.Focus()
        ElseIf Val(cb4.Text) <= 0 Then
            MsgBox("Value of ROE cannot be < = 0.0", , "Data Error")
            cb4.Focus()
        ElseIf Val(cb5.Text) <= 0 Then
            MsgBox("Value of Dividend Payout Ratio cannot be < = 0.0", , "Data Error")
            cb5.Focus()
        ElseIf Val(cb6.Text) <= 0 Then
            MsgBox("Value of EPS cannot be < = 0.0", , "Data Error")
            cb6.Focus()
        Else
            Refresh()
            Close()
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Button2 adds two checks to Button1's list: market return must not be below risk-free return
    ''' (equal values pass), and the share count in cb10 must be positive.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Val(cbz.Text) <= 0 Then
            MsgBox("Value of Risk Free Return cannot be < = 0.0", , "Data Error")
            cbz.Focus()
        ElseIf Val(cb2.Text) <= 0 Then
            MsgBox("Value of Market Return cannot be < = 0.0", , "Data Error")
            cb2.Focus()
        ElseIf Val(cb2.Text) < Val(cbz.Text) Then
            MsgBox("Value of Market Return cannot be < Risk Free Return", , "Data Error")
            cbz.Focus()
        ElseIf Val(cb4.Text) <= 0 Then
            MsgBox("Value of ROE cannot be < = 0.0", , "Data Error")
            cb4.Focus()
        ElseIf Val(cb5.Text) <= 0 Then
            MsgBox("Value of Dividend Payout Ratio cannot be < = 0.0", , "Data Error")
            cb5.Focus()
        ElseIf Val(cb6.Text) <= 0 Then
            MsgBox("Value of EPS cannot be < = 0.0", , "Data Error")
            cb6.Focus()
        ElseIf Val(cb10.Text) <= 0 Then
            MsgBox("Value of # of Shares cannot be < = 0.0", , "Data Error")
            cb10.Focus()
        Else
            ' czz must run first so that zzz holds the report for the current inputs when the
            ' modal dialog opens.
            czz()
            Report_Form.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Each step is rounded to two decimals before the next step uses it, so the printed figures
    ''' are the values that were actually chained. Example inputs: risk-free 6, market 12, cb3 1.2,
    ''' ROE 20, cb5 40, EPS 10.
    ''' </summary>
    Sub czz()
        Dim ka As String = "", kb As String = "", kc As String = "", kd As String = "", ke As String = "", kf As String = "", kg As String = ""
        Dim kh As String = "", ki As String = "", a9 As String = ""
        ' lf is not declared here, so this assignment sets the outer variable that the report
        ' lines below rely on.
        lf = vbCrLf
        Dim az, br, bs, bt, bu, bv, bw, bx, by As String
        az = cbz.Text
        bt = cb2.Text
        bu = cb3.Text
        bv = cb4.Text
        bw = cb5.Text
        bx = cb7.Text
        by = cb8.Text
        br = cb6.Text
        bs = cb10.Text

        Dim ans11, ans44, ans4x, ans11x, ans55 As Single
        ' Cost of equity is risk-free plus cb3 times the market premium: 6 + 1.2 × (12 − 6) =
        ' 13.2.
        ans11 = Val(az) + (Val(bu) * (Val(bt) - Val(az)))
        ans11 = Math.Round(ans11, 2)
        ans4x = Val(bt) - Val(az)
        ans4x = Math.Round(ans4x, 2)
        ' cb5 is turned into a fraction (40 → 0.4). Growth is that fraction times ROE: 0.4 × 20 =
        ' 8.
        ans11x = Val(bw) / 100
        ans55 = ans11x * Val(bv)
        ans55 = Math.Round(ans55, 2)

        ' The yearly growth factor is 1 + 8/100 = 1.08.
        Dim ans66 As Single = (ans55 / 100) + 1

        Dim ans6, ans7, ans8, ans9, ans10 As Double
        ' Each year's EPS compounds the previous rounded value: 10.8, 11.66, 12.59, 13.6, 14.69.
        ans6 = Val(br) * ans66
        ans6 = Math.Round(ans6, 2)

        ans7 = ans6 * ans66
        ans7 = Math.Round(ans7, 2)

        ans8 = ans7 * ans66
        ans8 = Math.Round(ans8, 2)

        ans9 = ans8 * ans66
        ans9 = Math.Round(ans9, 2)

        ans10 = ans9 * ans66
        ans10 = Math.Round(ans10, 2)

        Dim anz1x, anz2x, anz3x, anz4x, anz5x As Double
        ' Re-investment is EPS times the cb5 fraction, and dividend is EPS minus that amount. Year
        ' 1 gives 10.8 × 0.4 = 4.32 and a dividend of 6.48.
        anz1x = ans6 * ans11x
        anz1x = Math.Round(anz1x, 2)

        anz2x = ans7 * ans11x
        anz2x = Math.Round(anz2x, 2)

        anz3x = ans8 * ans11x
        anz3x = Math.Round(anz3x, 2)

        anz4x = ans9 * ans11x
        anz4x = Math.Round(anz4x, 2)

        anz5x = ans10 * ans11x
        anz5x = Math.Round(anz5x, 2)

        Dim ant6, ant7, ant8, ant9, ant10 As Double
        ant6 = ans6 - anz1x
        ant6 = Math.Round(ant6, 2)
        ant7 = ans7 - anz2x
        ant7 = Math.Round(ant7, 2)
        ant8 = ans8 - anz3x
        ant8 = Math.Round(ant8, 2)
        ant9 = ans9 - anz4x
        ant9 = Math.Round(ant9, 2)
        ant10 = ans10 - anz5x
        ant10 = Math.Round(ant10, 2)

        Dim anx10, ansx As Single
        ansx = 3  ' < = Stable Growth Rate in Long Term
        ' With a multiplier of 1 the long-term cost of equity equals the market return, here 12.
        anx10 = Val(az) + (1 * (Val(bt) - Val(az)))
        anx10 = Math.Round(anx10, 2)

        Dim atpx As Single
        ' Long-term payout is 1 − g/r as a percentage: (1 − 3/12) × 100 = 75.
        atpx = (1 - (ansx / anx10)) * 100
        atpx = Math.Round(atpx, 2)

        Dim atvdx As Double
        ' Terminal value takes year-5 EPS grown one more year at the stable rate, applies the
        ' long-term payout, and divides by r − g. Example: 14.69 × 1.03 × 0.75 / (0.12 − 0.03) ≈
        ' 126.09. A market return of exactly 3 makes the denominator zero.
        atvdx = (ans10 * ((ansx / 100) + 1) * atpx / 100) / ((anx10 / 100) - (ansx / 100))
        atvdx = Math.Round(atvdx, 2)

        Dim ans112, ans122 As Double
        ' The discount factor is 1 + cost of equity/100 = 1.132. The five dividends are discounted
        ' by its powers, and the terminal value is added to year 5. The example gives about 93.94.
        ans44 = (ans11 / 100) + 1
        ans112 = (ant6 / ans44) + (ant7 / (ans44 ^ 2)) + (ant8 / (ans44 ^ 3))
        ans112 = ans112 + (ant9 / (ans44 ^ 4)) + ((ant10 + atvdx) / (ans44 ^ 5))
        ans112 = Math.Round(ans112, 2)

        ans122 = ans112
        ans122 = Math.Round(ans122, 2)

        ' Only the displayed per-share value is clamped at zero. ev below still uses the unclamped
        ' ans112, so a negative sum gives a negative market cap.
        If ans122 < 0 Then
            ans122 = 0
        End If

        Dim ev, ans1212 As Double
        ' Per-share value times the share count from cb10.
        ev = ans112 * Val(bs)
        ev = Math.Round(ev, 2)

        ' Adds cb8 to the market cap and subtracts cb7. The report prints this result as the
        ' enterprise value.
        ans1212 = ev + Val(by) - Val(bx)
        ans1212 = Math.Round(ans1212, 2)

        Dim lsp, lna, lnfn, lnms, lna1, lna2, lna3, lna4, lna5 As String
        lsp = "------------------------------------------------------------------" + lf + lf
        lna = "        INTRINSIC SHARE PRICE OF A COMPANY USING DIVIDEND DISCOUNT MODEL" + lf + lf
        lnfn = "File Name : " + file_name + lf + lf
        ' The report date is today's date in day, full month name, year form.
        lnms = "Date : " & Format(Date.Today, "dd MMMM yyyy") + lf + lf
        lna1 = "Company:      " & ucbw + lf + lf
        lna2 = "Stick No.:      " & ucbx + lf + lf
        lna3 = "Stock Exchange:      " & ucby + lf + lf
        lna4 = "Reference:      " & ucb61 + lf + lf
        lna5 = "CMP:      " & ucb1 + lf + lf
        ' zzz is assigned here rather than appended to, so each call starts a fresh report and
        ' drops any earlier text.
        zzz = lna + lnfn + lnms + lna1 + lna2 + lna3 + lna4 + lna5 + lsp
        Dim lc, l2, l3, l4, l5, l6, l7, l8, l10 As String
        ' Each input line pairs the caption of a label with the raw box text, not the Val-parsed
        ' number, so what was typed is shown as typed.
        lc = lb1.Text + ":      " + az + lf + lf
        l2 = lb2.Text + ":      " + bt + lf + lf
        l3 = lb3.Text + ":      " + bu + lf + lf
        l4 = lb4.Text + ":      " + bv + lf + lf
        l5 = lb5.Text + ":      " + bw + lf + lf
        l6 = lb7.Text + ":      " + bx + lf + lf
        l7 = lb8.Text + ":      " + by + lf + lf
        l8 = lb9.Text + ":      " + br + lf + lf
        l10 = lb10.Text + ":      " + bs + lf + lf
        zzz = zzz + lc + l2 + l3 + l4 + l5 + l6 + l7 + l8 + l10
        zzz = zzz + lsp
        ka = "Equity Risk Premium in %:      " & ans4x & lf & lf
        kb = "Cost of Equity in %:      " & ans11 & lf & lf
        kc = "Expected Growth in Income per Year in %:      " & ans55 & lf & lf
        kd = "EPS in Year No. 1:      " & ans6 & lf & lf
        ke = "Re-Investment in Year No. 1:      " & anz1x & lf & lf
        kf = "Dividend in Year No. 1:      " & ant6 & lf & lf
        kg = "EPS in Year No. 2:      " & ans7 & lf & lf
        kh = "Re-Investment in Year No. 2:      " & anz2x & lf & lf
        ki = "Dividend in Year No. 2:      " & ant7 & lf & lf
        a9 = "EPS in Year No. 3:      " & ans8 & lf & lf
        ' a11 to a18 are not declared in this method, so these lines set outer variables.
        a11 = "Re-Investment in Year No. 3:      " & anz3x & lf & lf
        a12 = "Dividend in Year No. 3:      " & ant8 & lf & lf
        a13 = "EPS in Year No. 4:      " & ans9 & lf & lf
        a14 = "Re-Investment in Year No. 4:      " & anz4x & lf & lf
        a15 = "Dividend in Year No. 4:      " & ant9 & lf & lf
        a16 = "EPS in Year No. 5:      " & ans10 & lf & lf
        a17 = "Re-Investment in Year No. 5:      " & anz5x & lf & lf
        a18 = "Dividend in Year No. 5:      " & ant10 & lf & lf
        Dim akz1, akz2, akz3, akz4, akz5, akz6 As String
        akz1 = "Stable Growth Rate in Long Term in %:      " & ansx & lf & lf
        akz2 = "Cost of Equity in Long Term in %:      " & anx10 & lf & lf
        akz3 = "Stable Payout Ratio in Long Term in %:      " & atpx & lf & lf
        akz4 = "Terminal Value:      " & atvdx & lf & lf
        ' akz5 prints ans1212 under the enterprise-value caption, and akz6 prints ev under the
        ' market-cap caption.
        akz5 = "Present Value of Enterprise (EV):      " & ans1212 & lf & lf
        akz6 = "Intrinsic Value of Market Cap:      " & ev & lf & lf & lsp
        Dim akz7 As String
        akz7 = "Intrinsic Value of Share:      " & ans122 & lf
        zzz = zzz + ka + kb + kc + kd + ke + kf + kg + kh + ki + a9 + a11 + a12
        zzz = zzz + a13 + a14 + a15 + a16 + a17 + a18 + akz1 + akz2 + akz3 + akz4 + akz5
        zzz = zzz + akz6 + akz7
        Dim akz9, akz10, akz11, akz12, akz13, akz14, akz15, akz16 As String
        akz9 = "Note :" + lf + lf
        akz10 = "If Buy, then Hold the Stock Till Primary Value Comes Out." + lf + lf
        akz11 = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." + lf + lf
        akz12 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        akz13 = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        akz14 = "Sell if 50 dma < 200 dma." + lf + lf
        akz15 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        akz16 = "This Criteria is suitably modified to suit available parameters." + lf
        ' A blank line, a separator and the fixed notes close the report.
        zzz = zzz + lf + lsp + akz9 + akz10 + akz11 + akz12 + akz13 + akz14 + akz15 + akz16
    End Sub

    ''' <summary>
    ''' Int floors, so this truncates toward negative infinity at two decimals: 2.679 becomes 2.67
    ''' and −2.671 becomes −2.68.
    ''' </summary>
    Public Function intg(ByVal ddd As Double) As Double
        intg = Int(ddd * 100) / 100
    End Function

    ''' <summary>
    ''' Every row of the file overwrites the same variables, so only the last row's values remain
    ''' after the loop. A row with fewer than 138 fields throws an index exception, and the Finally
    ''' block still closes the reader.
    ''' </summary>
    Private Sub share_DDM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim my_reader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        Dim mydelimiter As String() = {","}
        my_reader.Delimiters = mydelimiter
        Dim currentRow As String()
        While Not my_reader.EndOfData
            currentRow = my_reader.ReadFields()

            ' Fields 0 to 3 and 8 supply the company, stick number, exchange, reference and CMP
            ' lines of the report header.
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

            ' Only nine of the parsed fields are placed in input boxes. The remaining fields stay
            ' in the outer variables.
            cbz.Text = ucbz
            cb2.Text = ucb2
            cb3.Text = ucb3
            cb4.Text = ucb4
            cb5.Text = ucb5
            cb7.Text = ucb7
            cb8.Text = ucb8
            cb6.Text = ucb6
            cb10.Text = ucb10
        End While
        Finally
        ' The reader is closed and disposed whether the loop finishes or throws.
        my_reader.Close()
        my_reader.Dispose()
        End Try


    End Sub
End Class
