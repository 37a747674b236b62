Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' A form that loads CSV values into string fields when it opens. On request, it scores some of
''' them against six fixed tests and shows the result as text in a modal dialog. If the file has no
''' rows, the fields keep whatever they held before.
''' </summary>
Public Class Buffet
    ''' <summary>
    ''' Close raises the form's closing events and hides it. Dispose then releases the window and
    ''' its controls, so this instance cannot be shown again.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call Me.Refresh()
        Me.Close()
        Me.Dispose()
        Call Me.Refresh()
    End Sub

    ''' <summary>
    ''' Copies every row of the file named by Module1.file_name, by position, into the report
    ''' fields. A row that is too short throws out of this handler, but the Finally block still
    ''' closes the parser.
    ''' </summary>
    Private Sub Buffet_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Me.Refresh()
        Dim csvFile As TextFieldParser
        Dim fieldArray As String()

        ' file_name must already hold a readable path when the form loads.
        csvFile = My.Computer.FileSystem.OpenTextFieldParser(Module1.file_name)
        ' The Try starts after the parser is opened. If opening fails, there is no parser for
        ' Finally to close, and the exception leaves the handler directly.
        Try
        ' A value that itself contains a comma must be quoted in the file, or it shifts every
        ' later column by one.
        csvFile.Delimiters = New String() {","}

        ' Every row overwrites the same fields, so only the last row of the file is kept. Each row
        ' must have at least 138 fields, or indexing past the end throws.
        Do While Not csvFile.EndOfData
            fieldArray = csvFile.ReadFields()
            ' Fields are taken by position, so the column order of the file must match these
            ' assignments exactly.
            ucbw = fieldArray(0)
            ucbx = fieldArray(1)
            ucby = fieldArray(2)
            ucb61 = fieldArray(3)
            ucbz = fieldArray(4)
            ucb2 = fieldArray(5)
            ucb3 = fieldArray(6)
            ucb11 = fieldArray(7)
            ucb1 = fieldArray(8)
            ucb29 = fieldArray(9)
            ucb65 = fieldArray(10)
            ucb66 = fieldArray(11)
            ' Columns 12 to 26 form three groups of five with the suffixes bs, pl, cf, ra and qr,
            ' under the prefixes u, up1 and up2.
            ubs = fieldArray(12)
            upl = fieldArray(13)
            ucf = fieldArray(14)
            ura = fieldArray(15)
            uqr = fieldArray(16)
            up1bs = fieldArray(17)
            up1pl = fieldArray(18)
            up1cf = fieldArray(19)
            up1ra = fieldArray(20)
            up1qr = fieldArray(21)
            up2bs = fieldArray(22)
            up2pl = fieldArray(23)
            up2cf = fieldArray(24)
            up2ra = fieldArray(25)
            up2qr = fieldArray(26)
            ucb36x = fieldArray(27)
            ucb68 = fieldArray(28)
            ucb1x = fieldArray(29)
            ucb1y = fieldArray(30)
            uhp1 = fieldArray(31)
            ulp1 = fieldArray(32)
            uhp2 = fieldArray(33)
            ulp2 = fieldArray(34)
            uhp3 = fieldArray(35)
            ulp3 = fieldArray(36)
            uhp4 = fieldArray(37)
            ulp4 = fieldArray(38)
            ut1 = fieldArray(39)
            ut2 = fieldArray(40)
            ut3 = fieldArray(41)
            ut4 = fieldArray(42)
            ut5 = fieldArray(43)
            ut6 = fieldArray(44)
            ut7 = fieldArray(45)
            ut8 = fieldArray(46)
            ut9 = fieldArray(47)
            ucb60 = fieldArray(48)
            ucb52 = fieldArray(49)
            uxp1 = fieldArray(50)
            uxp2 = fieldArray(51)
            ucb10 = fieldArray(52)
            ucb12 = fieldArray(53)
            ucb13 = fieldArray(54)
            ucb14 = fieldArray(55)
            ucb15 = fieldArray(56)
            ucb17 = fieldArray(57)
            ucb18 = fieldArray(58)
            ucb19 = fieldArray(59)
            ucb20 = fieldArray(60)
            ucb20x = fieldArray(61)
            ucb20y = fieldArray(62)
            ucb21 = fieldArray(63)
            ucb21x = fieldArray(64)
            ucb22 = fieldArray(65)
            ucb6x = fieldArray(66)
            ucb6y = fieldArray(67)
            ucb36 = fieldArray(68)
            ucb37 = fieldArray(69)
            ucb38 = fieldArray(70)
            ucb39 = fieldArray(71)
            ucb30 = fieldArray(72)
            ucb31 = fieldArray(73)
            ucb32 = fieldArray(74)
            ucb15x = fieldArray(75)
            ucb13x = fieldArray(76)
            ucb15y = fieldArray(77)
            ucb33 = fieldArray(78)
            ucb33x = fieldArray(79)
            ucb34 = fieldArray(80)
            ucb35 = fieldArray(81)
            ucb40 = fieldArray(82)
            ucb41 = fieldArray(83)
            ucb42 = fieldArray(84)
            ucb43 = fieldArray(85)
            ucb43x = fieldArray(86)
            ucb58 = fieldArray(87)
            ucb44 = fieldArray(88)
            ucb46 = fieldArray(89)
            ucb47 = fieldArray(90)
            ucb57 = fieldArray(91)
            ucb48 = fieldArray(92)
            ucb50 = fieldArray(93)
            ucb49 = fieldArray(94)
            ucb51 = fieldArray(95)
            ucb67 = fieldArray(96)
            ucb30x = fieldArray(97)
            ucb15z = fieldArray(98)
            ucb20z = fieldArray(99)
            ucb69 = fieldArray(100)
            ucb70 = fieldArray(101)
            ucb8y = fieldArray(102)
            ucb53 = fieldArray(103)
            ucb21y = fieldArray(104)
            ucb59 = fieldArray(105)
            ucb73 = fieldArray(106)
            ucb62 = fieldArray(107)
            ucb63 = fieldArray(108)
            ucb4 = fieldArray(109)
            ucb5 = fieldArray(110)
            ucb6 = fieldArray(111)
            ucb7 = fieldArray(112)
            ucb8 = fieldArray(113)
            ucb8x = fieldArray(114)
            ucb9 = fieldArray(115)
            ucb64 = fieldArray(116)
            ubva = fieldArray(117)
            uitr = fieldArray(118)
            ucb24 = fieldArray(119)
            ucb56 = fieldArray(120)
            ucb26 = fieldArray(121)
            ucb27 = fieldArray(122)

            ucb28 = fieldArray(123)
            ucb45 = fieldArray(124)
            ucb71 = fieldArray(125)
            ucb54 = fieldArray(126)
            ucb55 = fieldArray(127)
            ucb25 = fieldArray(128)
            ucb40x = fieldArray(129)
            ucb72 = fieldArray(130)
            ucb16 = fieldArray(131)
            ucb23 = fieldArray(132)
            ucb74 = fieldArray(133)
            ucb75 = fieldArray(134)
            ucb76 = fieldArray(135)
            ' uxp3 and uxp4 take the last required columns, indexes 136 and 137. Any columns after
            ' those are read but not stored.
            uxp3 = fieldArray(136)
            uxp4 = fieldArray(137)
        Loop
        Finally
        csvFile.Close()
        csvFile.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Every numeric test goes through Val, which reads leading digits and stops at the first other
    ''' character. So "12.5%" counts as 12.5, and a blank or text field counts as 0.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call Me.Refresh()
        lf = vbNewLine
        ' Reset so that a second click starts a new report instead of appending to the previous
        ' one.
        zzz = ""
        Dim sm, txc, txd, txe, txf, txg, txh, txi, txj, txk, txl, txm, txn, txo, txp, txq, txr, txs, txt As String
        Dim im As Integer
        ' sm appears three times: before the criteria, between the criteria and the verdict, and
        ' before the notes.
        sm = "------------------------------------------------------------------" + lf + lf
        txc = "                W. BUFFET VALUE CRITERIA" + lf + lf
        txd = "File Name : " + file_name + lf + lf
        ' The day is written as two digits and the month as its full name in the current culture.
        txe = "Date : " + Format(Date.Today, "dd MMMM yyyy") + lf + lf
        txf = "Company:      " + ucbw + lf + lf
        txg = "Stick No.:      " + ucbx + lf + lf
        txh = "Stock Exchange:      " + ucby + lf + lf
        txi = "Reference:      " + ucb61 + lf + lf
        txj = "CMP:      " + ucb1 + lf + lf
        ' The header must be copied into zzz here, because txc through txj are cleared and reused
        ' below for the criteria lines.
        zzz = txc + txd + txe + txf + txg + txh + txi + txj
        'items
        txn = ""
        txo = ""
        txp = ""
        txr = ""
        txs = ""
        txt = ""

        txf = ""
        txg = ""
        txk = ""
        txl = ""
        txm = ""

        txc = ""
        txd = ""
        txe = ""
        txh = ""
        txi = ""
        txj = ""
        txn = ""
        txk = ""

        ' im counts passed criteria, from 0 to 6.
        im = 0
        'item6
        If Val(ucb6) > Val(ucb36) And Val(ucb36) > Val(ucb37) And Val(ucb37) > Val(ucb38) And Val(ucb38) > Val(ucb39) Then
            im = im + 1
            txc = " EPS Should Rise in Past 5 Year:      True" + lf + lf
        Else
            txc = " EPS Should Rise in Past 5 Year:      False" + lf + lf
        End If
        'item8
        If Val(ucb8) + Val(ucb8x) <= 5 * Val(ucb20) / 100 * Val(ucb13) Then
            im = im + 1
            txo = " Debt < = 5 * Net Profit:      True" + lf + lf
        Else
            txo = " Debt < = 5 * Net Profit:      False" + lf + lf
        End If
        'item31
        If Val(ucb31) >= 15 Then
            im = im + 1
            txp = " ROE_5_Year_Average > = 15:      True" + lf + lf
        Else
            txp = " ROE_5_Year_Average > = 15:      False" + lf + lf
        End If
        'item32
        If Val(ucb32) >= 15 Then
            im = im + 1
            txr = " ROCE_5_Year_Average > = 15:      True" + lf + lf
        Else
            txr = " ROCE_5_Year_Average > = 15:      False" + lf + lf
        End If
        'item29
        If Val(ucb29) > 0 Then
            im = im + 1
            txs = " P/FCF > 0:      True" + lf + lf
        Else
            txs = " P/FCF > 0:      False" + lf + lf
        End If
        'item(ucb4 * ucb5)
        If Val(ucb4) * Val(ucb5) / 100 >= 12 Then
            im = im + 1
            txt = " Return on Retained Earnings > = 12:      True" + lf + lf
        Else
            txt = " Return on Retained Earnings > = 12:      False" + lf + lf
        End If
        ' BUY is shown only when all six criteria pass.
        If im = 6 Then
            a1 = "Total Points out of 6 = " + im.ToString + "  This is A Buffet Stock : BUY" + lf
        Else
            a1 = "Total Points out of 6 = " + im.ToString + "  This is Not A Buffet Stock." + lf
        End If
        ' The report order is header, separator, the six criteria lines, separator, then the
        ' verdict line held in a1.
        zzz = zzz + sm + txc + txo + txp + txr + txs + txt + sm + a1
        txq = "Note :" + lf + lf
        txm = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." + lf + lf
        txn = "If Buy, then Hold the Stock Till Value Comes Out." + lf + lf
        txk = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        txl = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        ' txc, txd and txe are reused here for the notes, after their criteria text has already
        ' been added to zzz.
        txc = "Sell if 50 dma < 200 dma." + lf + lf
        txd = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        txe = "This Criteria is suitably modified to suit available parameters." + lf
        ' The leading lf follows the lf that ends a1, leaving a blank line before the notes.
        zzz = zzz + lf + sm + txq + txm + txn + txk + txl + txc + txd + txe
        ' zzz holds the complete report text before the dialog is opened.
        Report_Form.ShowDialog()
    End Sub

    Private Sub tx_MouseClick(sender As Object, e As MouseEventArgs) Handles tx.MouseClick
        ' Collapsing the selection to zero length at the caret stops a click from leaving
        ' highlighted text in the read-only box.
        tx.Select(tx.SelectionStart, 0)
    End Sub
End Class
