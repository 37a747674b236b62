''' <summary>
''' Values one company's shares by a five-year discounted cash flow model and produces the result as
''' a text report. On load, the form reads every comma-separated record of file_name into shared
''' variables such as ucbw and ucb1, and copies nine of those values into the input boxes. Button2
''' validates the boxes and then calls czz. czz computes growth, reinvestment, free cash flow,
''' terminal value, enterprise value and per-share value, and writes the whole report into zzz
''' before Report_Form is shown modally. Button1 checks a smaller set of inputs and then closes the
''' form.
''' </summary>
Public Class Share_Normal
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Val reads only the leading numeric part of the text and returns 0 for empty or
        ' non-numeric text, so a blank or mistyped box fails this check as well.
        If Val(cbz.Text) <= 0.0 Then
            MsgBox("Value of Risk Free Return cannot be < = 0.0", , "Data Error")
            cbz.Focus()
            Exit Sub
        End If
        If Val(cb2.Text) <= 0.0 Then
            MsgBox("Value of Market Return cannot be < = 0.0", , "Data Error")
            cb2.Focus()
            Exit Sub
        End If
        If Val(cb4.Text) <= 0.0 Then
            MsgBox("Value of ROE cannot be < = 0.0", , "Data Error")
            cb4.Focus()
            Exit Sub
        End If
        If Val(cb5.Text) <= 0.0 Then
            MsgBox("Value of Dividend Retention Ratio cannot be < = 0.0", , "Data Error")
            cb5.Focus()
            Exit Sub
        End If

        ' This runs only when all four checks pass. Close is followed by Dispose, so the form
        ' instance is not reused after this button.
        Me.Refresh()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' These checks repeat Button1's and add three more, because czz uses every one of these
        ' boxes in its arithmetic.
        If Val(cbz.Text) <= 0.0 Then
            MsgBox("Value of Risk Free Return cannot be < = 0.0", , "Data Error")
            cbz.Focus()
            Exit Sub
        End If
        If Val(cb2.Text) <= 0.0 Then
            MsgBox("Value of Market Return cannot be < = 0.0", , "Data Error")
            cb2.Focus()
            Exit Sub
        End If
        ' This keeps the equity risk premium (m - rf in czz) from being negative. Focus goes back
        ' to the risk-free box rather than the market box.
        If Val(cb2.Text) < Val(cbz.Text) Then
            MsgBox("Value of Market Return cannot be < Risk Free Return", , "Data Error")
            cbz.Focus()
            Exit Sub
        End If
        If Val(cb4.Text) <= 0.0 Then
            MsgBox("Value of ROE cannot be < = 0.0", , "Data Error")
            cb4.Focus()
            Exit Sub
        End If
        If Val(cb5.Text) <= 0.0 Then
            MsgBox("Value of Dividend Retention Ratio cannot be < = 0.0", , "Data Error")
            cb5.Focus()
            Exit Sub
        End If
        If Val(cb9.Text) <= 0.0 Then
            MsgBox("Value of Cash Flow cannot be < = 0.0", , "Data Error")
            cb9.Focus()
            Exit Sub
        End If
        ' On this path the share count is above zero, so the per-share division in czz cannot
        ' divide by zero.
        If Val(cb10.Text) <= 0.0 Then
            MsgBox("Value of # of Shares cannot be < = 0.0", , "Data Error")
            cb10.Focus()
            Exit Sub
        End If

        ' czz has to run first, because it leaves the finished report text in zzz before the
        ' dialog opens.
        Call czz()
        Report_Form.ShowDialog()
    End Sub

    ''' <summary>
    ''' Takes every input from the boxes as raw text and converts it with Val only at the point of
    ''' use. Each intermediate value is rounded to 2 decimals, and later steps compound the rounded
    ''' values. Rates are entered as percentages and divided by 100 where needed.
    ''' </summary>
    Public Sub czz()
        Dim heading As String
        Dim erp_note As String = ""
        Dim sp As String = "", erp As String = ""
        Dim inc_year1 As String = "", reinv_year1 As String = "", freecf_year1 As String = ""
        Dim inc_year2 As String = "", reinv_year2 As String = "", freecf_year2 As String = ""
        Dim inc_year3 As String = ""
        lf = vbCrLf
        Dim note_text2, note_text3, note_text4, note_text5, note_text6 As String
        Dim rf As String = cbz.Text
        Dim m As String = cb2.Text
        Dim b As String = cb3.Text
        Dim roe1 As String = cb4.Text
        Dim rr As String = cb5.Text
        Dim cash As String = cb7.Text
        Dim ldt As String = cb8.Text
        Dim ncf As String = cb9.Text
        Dim os As String = cb10.Text
        Dim cofe11, sv, cofe1 As Single
        Dim ev1 As Double
        Dim reinv_rate As Single
        Dim evps1 As Double
        Dim erp1 As Single
        Dim fcf1, fcf2, fcf3, fcf4, fcf5 As Double
        Dim reinv1, reinv2, reinv3, reinv4, reinv5 As Double
        Dim file_sn, date_sn, ucbw_sn, ucbx_sn, ucby_sn, ucb61_sn, cmp_sn As String
        Dim inc1, inc2, inc3, inc4, inc5 As Double
        Dim lb1_sn As String = lb1.Text
        Dim lb10_sn As String
        Dim lb2_sn As String = lb2.Text
        Dim lb3_sn As String = lb3.Text
        Dim lb4_sn As String = lb4.Text
        Dim lb5_sn As String = lb5.Text
        Dim lb7_sn As String = lb7.Text
        Dim lb8_sn As String = lb8.Text
        Dim lb9_sn As String = lb9.Text
        lb10_sn = lb10.Text

        'Cost of Equity = Rf + Beta * (Rm - Rf)
        cofe1 = Val(rf) + Val(b) * (Val(m) - Val(rf))
        cofe1 = Math.Round(cofe1, 2)

        'Equity Risk Premium = Rm - Rf
        erp1 = Val(m) - Val(rf)
        erp1 = Math.Round(erp1, 2)

        Dim imc1 As Double
        Dim note_text, note_text1, note, hline19 As String
        Dim stable_re_invest_rate, sgr1 As Single

        'Expected growth = Retension Ratio * ROE / 100
        Dim ratio As Single = Val(rr) * Val(roe1) / 100
        ratio = Math.Round(ratio, 2)

        ' This turns the percentage into a multiplier, 6 to 1.06. Each year's income is the
        ' previous year's rounded income times this multiplier.
        sgr1 = ratio / 100 + 1
        ' With a cash flow of 100, income runs 106, 112.36, 119.1, 126.25 and 133.83, rounding
        ' after each step.
        inc1 = Val(ncf) * sgr1
        inc1 = Math.Round(inc1, 2)
        inc2 = inc1 * sgr1
        inc2 = Math.Round(inc2, 2)
        inc3 = inc2 * sgr1
        inc3 = Math.Round(inc3, 2)
        inc4 = inc3 * sgr1
        inc4 = Math.Round(inc4, 2)
        inc5 = inc4 * sgr1
        inc5 = Math.Round(inc5, 2)

        'Calculate reinv_rate
        reinv_rate = Val(rr) / 100
        reinv1 = inc1 * reinv_rate
        reinv1 = Math.Round(reinv1, 2)
        reinv2 = inc2 * reinv_rate
        reinv2 = Math.Round(reinv2, 2)
        reinv3 = inc3 * reinv_rate
        reinv3 = Math.Round(reinv3, 2)
        reinv4 = inc4 * reinv_rate
        reinv4 = Math.Round(reinv4, 2)
        reinv5 = inc5 * reinv_rate
        reinv5 = Math.Round(reinv5, 2)

        'fcf_year1 = inc_year1 - reinv_year1 

        fcf1 = inc1 - reinv1
        fcf1 = Math.Round(fcf1, 2)
        fcf2 = inc2 - reinv2
        fcf2 = Math.Round(fcf2, 2)
        fcf3 = inc3 - reinv3
        fcf3 = Math.Round(fcf3, 2)
        fcf4 = inc4 - reinv4
        fcf4 = Math.Round(fcf4, 2)
        fcf5 = inc5 - reinv5
        fcf5 = Math.Round(fcf5, 2)

        'stable_growth_rate
        Dim stableg As Single = 3
        ' The long-term cost of equity uses a beta of 1, so sv equals the market return: 12 in the
        ' running example.
        sv = Val(rf) + 1 * (Val(m) - Val(rf))
        sv = Math.Round(sv, 2)

        'stable_re_invest_rate = (stable_growth_rate / stable_roe ) * 100
        stable_re_invest_rate = stableg / sv * 100
        stable_re_invest_rate = Math.Round(stable_re_invest_rate, 2)

        'Terminal Value
        'tvw = fcf_year*(1+stable_growth_rate)*(1-stable_re_invest_rate) / (stable_cofe - stable_growth_rate)
        Dim tvw As Double = inc5 * (stableg / 100 + 1) * (1 - stable_re_invest_rate / 100)
        ' The divisor is sv/100 - 0.03, which is positive only when sv exceeds 3. With sv = 12 it
        ' is 0.09, so tvw = 103.38 / 0.09 = 1148.7.
        tvw /= sv / 100 - stableg / 100
        tvw = Math.Round(tvw, 2)

        ' PRESENT VALUE OF COMPANY INDICATING EV and IMC
        ' EV = fcf1 /( 1+ cofe1 ) + fcf2 / ( 1 + cofe1) ^ 2 + fcf3 / ( 1 + cofe1) ^ 3 + fcf4 / ( 1 + cofe1) ^ 4 + ( fcf5 + tvw ) / ( 1 + cofe1 ) ^ 5
        '----------------------------------------------------------------------------------------------------------------------------------------------------------
        cofe11 = cofe1 / 100 + 1
        ev1 = fcf1 / cofe11 + fcf2 / cofe11 ^ 2 + fcf3 / cofe11 ^ 3
        ' The terminal value is added to year 5 and discounted with it over five periods, so it is
        ' not discounted a sixth time.
        ev1 = ev1 + fcf4 / cofe11 ^ 4 + (fcf5 + tvw) / cofe11 ^ 5
        ev1 = Math.Round(ev1, 2)
        '------------------------------------------------------------------------------------------------------------------------------------
        'Intrinsic Value of Market Cap
        '------------------------------------------------------------------------------------------------------------------------------------
        imc1 = ev1 + Val(cash) - Val(ldt)
        imc1 = Math.Round(imc1, 2)

        '------------------------------------------------------------------------------------------------------------------------------------
        '                    PRESENT VALUE OF ONE SHARE INDICATING EVPS
        '------------------------------------------------------------------------------------------------------------------------------------
        evps1 = imc1 / Val(os)
        evps1 = Math.Round(evps1, 2)
        If evps1 < 0.0 Then evps1 = 0.0

        ' Every report line ends with two line breaks, which leaves a blank line between entries.
        ' The header values come from the shared variables filled at load time.
        hline19 = "------------------------------------------------------------------" + lf + lf
        heading = "        INTRINSIC SHARE PRICE OF A NORMAL COMPANY USING DISCOUNTED CASH FLOW (DCF) METHOD" + lf + lf
        file_sn = "File Name : " + file_name + lf + lf
        ' This is the current system date written out with the month name, not a date read from
        ' the file.
        date_sn = "Date : " + Format(DateTime.Today, "dd MMMM yyyy") + lf + lf
        ucbw_sn = "Company:      " + ucbw + lf + lf
        ucbx_sn = "Stick No.:      " + ucbx + lf + lf
        ucby_sn = "Stock Exchange:      " + ucby + lf + lf
        ucb61_sn = "Reference:      " + ucb61 + lf + lf
        cmp_sn = "CMP:      " + ucb1 + lf + lf

        Dim stable_growth, stable_cofe, stable_reinvestmentx, tvm, EV, imc, evps As String
        Dim crfr_sn, mar_sn, beta_sn, roe_sn, ratio_sn, cash_sn, ldt_sn, ncf_sn, os_sn As String

        ' Plain assignment, not appending, so each call rebuilds zzz from scratch and replaces any
        ' earlier report.
        zzz = heading + file_sn + date_sn + ucbw_sn + ucbx_sn + ucby_sn + ucb61_sn + cmp_sn + hline19

        ' Each input line pairs a label's text with the box text exactly as typed, so the report
        ' shows the raw text rather than the Val-parsed number.
        crfr_sn = lb1_sn + ":      " + rf + lf + lf
        mar_sn = lb2_sn + ":      " + m + lf + lf
        beta_sn = lb3_sn + ":      " + b + lf + lf
        roe_sn = lb4_sn + ":      " + roe1 + lf + lf
        ratio_sn = lb5_sn + ":      " + rr + lf + lf
        cash_sn = lb7_sn + ":      " + cash + lf + lf
        ldt_sn = lb8_sn + ":      " + ldt + lf + lf
        ncf_sn = lb9_sn + ":      " + ncf + lf + lf
        os_sn = lb10_sn + ":      " + os + lf + lf

        zzz = zzz + crfr_sn + mar_sn + beta_sn + roe_sn + ratio_sn + cash_sn + ldt_sn + ncf_sn + os_sn
        zzz = zzz + hline19

        erp_note = "Equity Risk Premium in %:      " + CStr(erp1) + lf + lf
        sp = "Cost of Equity in %:      " + CStr(cofe1) + lf + lf
        erp = "Expected Growth in Income per Year in %:      " + CStr(ratio) + lf + lf

        inc_year1 = "Income in Year No. 1:      " + CStr(inc1) + lf + lf
        reinv_year1 = "Re-Investment in Year No. 1:      " + CStr(reinv1) + lf + lf
        freecf_year1 = "Free Cash Flow in Year No. 1:      " + CStr(fcf1) + lf + lf
        inc_year2 = "Income in Year No. 2:      " + CStr(inc2) + lf + lf
        reinv_year2 = "Re-Investment in Year No. 2:      " + CStr(reinv2) + lf + lf
        freecf_year2 = "Free Cash Flow in Year No. 2:      " + CStr(fcf2) + lf + lf
        inc_year3 = "Income in Year No. 3:      " + CStr(inc3) + lf + lf
        ' a11 through a18 are not declared in this method, so these lines also overwrite variables
        ' that live outside czz.
        a11 = "Re-Investment in Year No. 3:      " + CStr(reinv3) + lf + lf
        a12 = "Free Cash Flow in Year No. 3:      " + CStr(fcf3) + lf + lf
        a13 = "Income in Year No. 4:      " + CStr(inc4) + lf + lf
        a14 = "Re-Investment in Year No. 4:      " + CStr(reinv4) + lf + lf
        a15 = "Free Cash Flow in Year No. 4:      " + CStr(fcf4) + lf + lf
        a16 = "Income in Year No. 5:      " + CStr(inc5) + lf + lf
        a17 = "Re-Investment in Year No. 5:      " + CStr(reinv5) + lf + lf
        a18 = "Free Cash Flow in Year No. 5:      " + CStr(fcf5) + lf + lf

        stable_growth = "Stable Growth Rate in Long Term in %:      " + CStr(stableg) + lf + lf
        stable_cofe = "Cost of Equity in Long Term in %:      " + CStr(sv) + lf + lf
        stable_reinvestmentx = "Re-Investment Rate in Long Term in %:      " + CStr(stable_re_invest_rate) + lf + lf
        tvm = "Terminal Value:      " + CStr(tvw) + lf + lf

        EV = "Present Value of Enterprise (EV):      " + CStr(ev1) + lf + lf
        imc = "Intrinsic Value of Market Cap:      " + CStr(imc1) + lf + lf + hline19
        evps = "Intrinsic Value of Share:      " + CStr(evps1) + lf

        ' The order of concatenation here sets the order of the report: rates first, then years 1
        ' to 5, then the long-term figures and the valuation.
        zzz = zzz + erp_note + sp + erp + inc_year1 + reinv_year1 + freecf_year1 + inc_year2 + reinv_year2 + freecf_year2 + inc_year3 + a11 + a12
        zzz = zzz + a13 + a14 + a15 + a16 + a17 + a18 + stable_growth + stable_cofe + stable_reinvestmentx + tvm + EV + imc + evps

        note = "Note :" + lf + lf

        note_text = "If Buy, then Hold the Stock Till Primary Value Comes Out." + lf + lf

        note_text1 = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." + lf + lf

        note_text2 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf

        note_text3 = "Sell if Script Corrects by 7 - 10 %." + lf + lf

        note_text4 = "Sell if 50 dma < 200 dma." + lf + lf

        note_text5 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf

        note_text6 = "This Criteria is suitably modified to suit available parameters." + lf

        ' The advisory notes are fixed text appended after a separator, and they do not depend on
        ' any computed value.
        zzz = zzz + lf + hline19 + note + note_text + note_text1 + note_text2 + note_text3 + note_text4 + note_text5 + note_text6

    End Sub

    ''' <summary>
    ''' Runs when the form loads and fills both the shared variables and the input boxes from the
    ''' file named in file_name.
    ''' </summary>
    Private Sub Share_Normal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Refresh()
        Dim aa As String()
        ' The parser is opened before the Try block, so if opening fails no Finally runs and the
        ' exception leaves Load directly.
        Dim parser As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        parser.Delimiters = New String() {","}

        Try
        ' Every record in the file is read, and each one overwrites the same variables, so the
        ' last record's values are the ones shown.
        While Not parser.EndOfData
            ' Fields are indexed up to 137, so each record needs at least 138 comma-separated
            ' fields. A shorter record throws during the assignments below, after which Finally
            ' still closes the parser.
            aa = parser.ReadFields()
            ucbw = aa(0)
            ucbx = aa(1)
            ucby = aa(2)
            ucb61 = aa(3)
            ucbz = aa(4)
            ucb2 = aa(5)
            ucb3 = aa(6)
            ucb11 = aa(7)
            ucb1 = aa(8)
            ucb29 = aa(9)
            ucb65 = aa(10)
            ucb66 = aa(11)
            ubs = aa(12)
            upl = aa(13)
            ucf = aa(14)
            ura = aa(15)
            uqr = aa(16)
            up1bs = aa(17)
            up1pl = aa(18)
            up1cf = aa(19)
            up1ra = aa(20)
            up1qr = aa(21)
            up2bs = aa(22)
            up2pl = aa(23)
            up2cf = aa(24)
            up2ra = aa(25)
            up2qr = aa(26)
            ucb36x = aa(27)
            ucb68 = aa(28)
            ucb1x = aa(29)
            ucb1y = aa(30)
            uhp1 = aa(31)
            ulp1 = aa(32)
            uhp2 = aa(33)
            ulp2 = aa(34)
            uhp3 = aa(35)
            ulp3 = aa(36)
            uhp4 = aa(37)
            ulp4 = aa(38)
            ut1 = aa(39)
            ut2 = aa(40)
            ut3 = aa(41)
            ut4 = aa(42)
            ut5 = aa(43)
            ut6 = aa(44)
            ut7 = aa(45)
            ut8 = aa(46)
            ut9 = aa(47)
            ucb60 = aa(48)
            ucb52 = aa(49)
            uxp1 = aa(50)
            uxp2 = aa(51)
            ucb10 = aa(52)
            ucb12 = aa(53)
            ucb13 = aa(54)
            ucb14 = aa(55)
            ucb15 = aa(56)
            ucb17 = aa(57)
            ucb18 = aa(58)
            ucb19 = aa(59)
            ucb20 = aa(60)
            ucb20x = aa(61)
            ucb20y = aa(62)
            ucb21 = aa(63)
            ucb21x = aa(64)
            ucb22 = aa(65)
            ucb6x = aa(66)
            ucb6y = aa(67)
            ucb36 = aa(68)
            ucb37 = aa(69)
            ucb38 = aa(70)
            ucb39 = aa(71)
            ucb30 = aa(72)
            ucb31 = aa(73)
            ucb32 = aa(74)
            ucb15x = aa(75)
            ucb13x = aa(76)
            ucb15y = aa(77)
            ucb33 = aa(78)
            ucb33x = aa(79)
            ucb34 = aa(80)
            ucb35 = aa(81)
            ucb40 = aa(82)
            ucb41 = aa(83)
            ucb42 = aa(84)
            ucb43 = aa(85)
            ucb43x = aa(86)
            ucb58 = aa(87)
            ucb44 = aa(88)
            ucb46 = aa(89)
            ucb47 = aa(90)
            ucb57 = aa(91)
            ucb48 = aa(92)
            ucb50 = aa(93)
            ucb49 = aa(94)
            ucb51 = aa(95)
            ucb67 = aa(96)
            ucb30x = aa(97)
            ucb15z = aa(98)
            ucb20z = aa(99)
            ucb69 = aa(100)
            ucb70 = aa(101)
            ucb8y = aa(102)
            ucb53 = aa(103)
            ucb21y = aa(104)
            ucb59 = aa(105)
            ucb73 = aa(106)
            ucb62 = aa(107)
            ucb63 = aa(108)
            ucb4 = aa(109)
            ucb5 = aa(110)
            ucb6 = aa(111)
            ucb7 = aa(112)
            ucb8 = aa(113)
            ucb8x = aa(114)
            ucb9 = aa(115)
            ucb64 = aa(116)
            ubva = aa(117)
            uitr = aa(118)
            ucb24 = aa(119)
            ucb56 = aa(120)
            ucb26 = aa(121)
            ucb27 = aa(122)
            ucb28 = aa(123)
            ucb45 = aa(124)
            ucb71 = aa(125)
            ucb54 = aa(126)
            ucb55 = aa(127)
            ucb25 = aa(128)
            ucb40x = aa(129)
            ucb72 = aa(130)
            ucb16 = aa(131)
            ucb23 = aa(132)
            ucb74 = aa(133)
            ucb75 = aa(134)
            ucb76 = aa(135)
            uxp3 = aa(136)
            uxp4 = aa(137)

            ' Only these nine values reach the editable boxes, and they become the inputs that czz
            ' validates and computes with.
            cbz.Text = ucbz
            cb2.Text = ucb2
            cb3.Text = ucb3
            cb4.Text = ucb4
            cb5.Text = ucb5
            cb7.Text = ucb7
            ' The debt box gets the numeric sum of two fields: for example, 50 and 20 give "70".
            ' Non-numeric parts count as 0.
            cb8.Text = CStr(Val(ucb8) + Val(ucb8x))
            cb9.Text = ucb9
            cb10.Text = ucb10
        End While

        Finally
            ' This runs whether or not reading succeeded, so the file handle is released even when
            ' a record is malformed.
            parser.Close()
            parser.Dispose()
        End Try

    End Sub
End Class
