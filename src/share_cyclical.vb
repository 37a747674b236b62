''' <summary>
''' Estimates an intrinsic share price from nine editable inputs and builds a text report from them.
''' On load, each comma-separated row of file_name is copied into shared variables, and nine of
''' those values are placed in the input boxes. Button2 validates the boxes and repeats the
''' cost-of-equity and growth calculation to reject unusable combinations. It then calls czz, which
''' writes the report into the shared string zzz, and shows Report_Form modally. Button1 closes and
''' disposes the form.
''' </summary>
Public Class share_cyclical
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Statement(s)
        Refresh()
        ' Nothing typed into the boxes is saved or passed on when the form closes.
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Statement(s)

        If Val(cbz.Text) <= 0.0 Then
            MsgBox("Value of Risk Free Return cannot be < = 0.0", 0, "Data Error")
            cbz.Focus()
            Exit Sub
        End If
        If Val(cb2.Text) <= 0.0 Then
            MsgBox("Value of Market Return cannot be < = 0.0", 0, "Data Error")
            cb2.Focus()
            Exit Sub
        End If
        ' Keeps the spread cb2 - cbz non-negative. Focus goes back to cbz, not to cb2.
        If Val(cb2.Text) < Val(cbz.Text) Then
            MsgBox("Value of Market Return cannot be < Risk Free Return", 0, "Data Error")
            cbz.Focus()
            Exit Sub
        End If
        If Val(cb9.Text) <= 0.0 Then
            MsgBox("Value of Net Cash Flow cannot be < = 0.0", 0, "Data Error")
            cb9.Focus()
            Exit Sub
        End If
        If Val(cb10.Text) <= 0.0 Then
            MsgBox("Value of # of Shares cannot be < = 0.0", 0, "Data Error")
            cb10.Focus()
            Exit Sub
        End If
        ' Repeats czz's formula and 2-decimal rounding, so this check tests exactly the values the
        ' report will divide by. For example, cbz 7, cb3 1.2 and cb2 12 give 7 + 1.2 × 5 = 13.
        Dim epc As Single = Math.Round(CSng(Val(cbz.Text) + (Val(cb3.Text) * (Val(cb2.Text) - Val(cbz.Text)))), 2)
        Dim rgc As Single = Math.Round(CSng(Val(cb12.Text) - Val(cb11.Text)), 2)
        ' As in czz, a negative difference is raised to 0. For example, cb12 6 and cb11 2 give 4.
        If rgc < 0 Then rgc = 0
        ' Since rgc is at least 0, passing this check means epc > rgc ≥ 0. That keeps czz's
        ' divisor positive and keeps rg / ep in [0, 1). A negative cb3 that drags epc to 0 or
        ' below is also rejected here.
        If rgc >= epc Then
            MsgBox("Real Expected Growth cannot be > = Cost of Equity", 0, "Data Error")
            cb12.Focus()
            Exit Sub
        End If

        ' czz must run first, because it rebuilds zzz from the current boxes. The handler then
        ' waits until the modal dialog closes.
        Call czz()
        Refresh()

        Report_Form.ShowDialog()
        Refresh()

    End Sub
    ''' <summary>
    ''' Writes the report into zzz and sets a1 to a3 along the way. lf, zzz, a1, a2, a3, file_name
    ''' and the header values are not declared here, so they are shared with other code.
    ''' </summary>
    Sub czz()
        ' Every report line ends with this carriage return plus line feed pair.
        lf = Chr(13) & Chr(10)

        'Statement(s)
        'Variable(s) Declaration
        Dim cz_, c2_, c3_, c12_, c11_, c7_, c8_, c9_, c10_ As String

        cz_ = cbz.Text
        c2_ = cb2.Text
        c3_ = cb3.Text
        c12_ = cb12.Text
        c11_ = cb11.Text
        c7_ = cb7.Text
        c8_ = cb8.Text
        c9_ = cb9.Text
        c10_ = cb10.Text

        Dim ep, rev, rg, iv As Single
        Dim cv As Double
        Dim a_ As String = lb1.Text
        Dim b_ As String = lb2.Text
        Dim c_ As String = lb3.Text
        Dim d_ As String = lb4.Text
        Dim e_ As String = lb5.Text
        Dim g_ As String = lb7.Text
        Dim h_ As String = lb8.Text
        Dim i_ As String = lb9.Text
        Dim j_ As String = ""
        Dim l_ As String = lb10.Text
        ep = CSng(Val(cz_) + (Val(c3_) * (Val(c2_) - Val(cz_))))
        ep = Math.Round(ep, 2)
        ' rev appears only in the report, as the spread cb2 - cbz; no later calculation uses it.
        rev = Val(c2_) - Val(cz_)
        rev = Math.Round(rev, 2)
        rg = Val(c12_) - Val(c11_)
        rg = Math.Round(rg, 2)
        If rg < 0 Then rg = 0
        ' Turns percentage growth into a factor; rg 4 gives 1.04.
        Dim inf As Single = (rg / 100) + 1
        ' Scales cb9 by one year of growth and by (1 - rg / ep). With cb9 100, rg 4 and ep 13 this
        ' gives 100 × 1.04 × 9 / 13 = 72.
        cv = (Val(c9_) * inf * (1 - (rg / ep)))
        ' Capitalises that flow as a growing perpetuity at ep - rg, so 72 / (0.13 - 0.04) = 800.
        ' The click refuses rg at or above ep, so the divisor stays positive.
        cv = cv / ((ep / 100) - (rg / 100))
        cv = Math.Round(cv, 2)
        ' Adds cb7 to the rounded EV and subtracts cb8; for example, 800 + 50 - 150 = 700.
        Dim iv1 As Double = cv + Val(c7_) - Val(c8_)
        iv1 = Math.Round(iv1, 2)
        ' Divides by cb10, which Button2 requires to be above 0; 700 / 10 = 70. Only the per-share
        ' value is floored at 0, so the market-cap line can still print a negative number.
        iv = CSng(iv1 / Val(c10_))
        iv = Math.Round(iv, 2)
        If iv < 0 Then iv = 0

        '        ###############################################

        Dim empty_line, formula_ As String

        ' The separator ends with two line breaks and sits between report sections.
        empty_line = "------------------------------------------------------------------" & lf & lf

        formula_ = "        INTRINSIC SHARE PRICE OF A CYCLICAL COMPANY USING DISCOUNTED CASH FLOW MODEL" + lf + lf
        ' The header combines file_name, today's date (day, full month name, year) and five values
        ' read at load.
        Dim fname1 As String = "File Name : " + file_name + lf + lf

        Dim fname2 As String = "Date : " + Format(Date.Today, "dd MMMM yyyy") + lf + lf

        Dim ch0 As String = "Company:      " + ucbw + lf + lf
        Dim ch1 As String = "Stick No.:      " + ucbx + lf + lf
        Dim ch2 As String = "Stock Exchange:      " + ucby + lf + lf
        Dim ch3 As String = "Reference:      " + ucb61 + lf + lf
        Dim ch4 As String = "CMP:      " + ucb1 + lf + lf


        ' Assigning rather than appending means each call replaces any earlier report.
        zzz = formula_ + fname1 + fname2 + ch0 + ch1 + ch2 + ch3 + ch4 + empty_line

        ' Each line pairs a label's caption with the box text exactly as typed, not the parsed or
        ' rounded number.
        Dim data_1 As String = a_ + ":      " + cz_ + lf + lf
        Dim data_2 As String = b_ + ":      " + c2_ + lf + lf
        Dim data_3 As String = c_ + ":      " + c3_ + lf + lf
        Dim data_4 As String = d_ + ":      " + c12_ + lf + lf
        Dim data_5 As String = e_ + ":      " + c11_ + lf + lf
        Dim data_7 As String = g_ + ":      " + c7_ + lf + lf
        Dim data_8 As String = h_ + ":      " + c8_ + lf + lf
        ' Because j_ is empty, the lb9 caption is followed by a lone space before the colon.
        Dim data_9 As String = i_ + " " + j_ + ":      " + c9_ + lf + lf
        Dim data_10 As String = l_ + ":      " + c10_ + lf + lf

        zzz = zzz + data_1 + data_2 + data_3 + data_4 + data_5 + data_7 + data_8 + data_9 + data_10

        zzz += empty_line

        ' & converts the numbers with the current culture's formatting, so a rounded value such as
        ' 13 prints as "13", not "13.00".
        a1 = "Equity Risk Premium in %:      " & rev & lf & lf
        a2 = "Cost of Equity in %:      " & ep & lf & lf
        a3 = "Real Expected Growth in Income per Year in %:      " & rg & lf & lf
        Dim ev_line As String = "Present Value of Enterprise (EV):      " & cv & lf & lf
        ' The market-cap line carries its own separator, so the per-share line appears below a
        ' rule.
        Dim mcap_line As String = "Intrinsic Value of Market Cap:      " & iv1 & lf & lf & empty_line
        Dim share_line As String = "Intrinsic Value of Share:      " & iv & lf

        zzz = zzz + a1 + a2 + a3 + ev_line + mcap_line + share_line

        Dim lf1 As String = "Note :" & lf & lf
        Dim lf2 As String = "If Buy, then Hold the Stock Till Primary Value Comes Out." & lf & lf
        Dim lf3 As String = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        Dim lf4 As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        Dim lf5 As String = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        Dim lf6 As String = "Sell if 50 dma < 200 dma." & lf & lf
        Dim lf7 As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        Dim lf8 As String = "This Criteria is suitably modified to suit available parameters." & lf

        ' A blank line and a separator set the fixed notes apart from the figures.
        zzz = zzz + lf + empty_line + lf1 + lf2 + lf3 + lf4 + lf5 + lf6 + lf7 + lf8

    End Sub
    Private Sub share_cyclical_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The parser opens before the Try, so an open failure never reaches the Finally. Once the
        ' Try is entered, the Finally closes the reader even if a read throws.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        MyReader.Delimiters = New String() {","}
        Dim currentRow As String()
        Try
        'Loop through all fields in the file.
        While Not MyReader.EndOfData
            ' A row needs at least 138 fields (indices 0 to 137), or an IndexOutOfRangeException
            ' propagates out of Load. Every row overwrites the same shared variables, so the last
            ' row wins. An empty file leaves those variables and the boxes unchanged.
            currentRow = MyReader.ReadFields()

            '------------------------------------------------------------------------------------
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

            'Reg_data_py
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

            ' Only nine values go into the boxes, from columns 4, 5, 6, 53, 7, 112, 113, 115 and
            ' 52 in that order. These boxes are what Button2 and czz read.
            cbz.Text = ucbz
            cb2.Text = ucb2
            cb3.Text = ucb3
            cb12.Text = ucb12
            cb11.Text = ucb11
            cb7.Text = ucb7
            cb8.Text = ucb8
            cb9.Text = ucb9
            cb10.Text = ucb10

        End While
        Finally
        ' Releases the file handle whether or not reading finished.
        MyReader.Close()
        MyReader.Dispose()
        End Try
    End Sub
End Class
