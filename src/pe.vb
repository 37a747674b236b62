''' <summary>
''' Loads one stock's figures from the comma-separated file named by the shared file_name into
''' sixteen price, EPS and book value boxes, then, on request, turns those boxes into a valuation
''' report. pe_Load must run first: it sets the shared values that Button2_Click reads for the
''' report heading and current price, and it fills the boxes that Button2_Click checks.
''' Button2_Click averages five P/E ratios (one from the 52-week range and four yearly ones), values
''' the stock from that average and from the book value, writes the whole report into the shared
''' string zzz and then shows Report_Form as a modal dialog. Button1 closes the form.
''' </summary>
Public Class pe
    ''' <summary>
    ''' Closes the form and then releases it. Values that pe_Load copied into the shared variables
    ''' stay set after this.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the checks in order and builds a report only when all of them pass. The report is the
    ''' shared string zzz, made of a heading, one caption and value entry per box, and the computed
    ''' results. It is then shown through Report_Form.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Val reads only the leading number and takes a period as the decimal point, so blank or
        ' non-numeric text gives 0 and fails the check. Only the first failing check is reported.
        ' The book value box is not checked here. EPS must be above 0.0 because the Double
        ' divisions below would otherwise give Infinity or NaN rather than raise an error.
        If Val(cb1x.Text) <= 0.0 Then
            MsgBox("52 Week High cannot be < = 0.0", , "Data Error")
            cb1x.Focus()
        ElseIf Val(cb1y.Text) <= 0.0 Then
            MsgBox("52 Week Low cannot be < = 0.0", , "Data Error")
            cb1y.Focus()
        ElseIf Val(hp1.Text) <= 0.0 Or Val(hp2.Text) <= 0.0 Or Val(hp3.Text) <= 0.0 Or Val(hp4.Text) <= 0.0 Then
            MsgBox("High Price cannot be < = 0.0", , "Data Error")
            hp1.Focus()
        ElseIf Val(lp1.Text) <= 0.0 Or Val(lp2.Text) <= 0.0 Or Val(lp3.Text) <= 0.0 Or Val(lp4.Text) <= 0.0 Then
            MsgBox("Low Price cannot be < = 0.0", , "Data Error")
            lp1.Focus()
        ElseIf Val(cb6.Text) <= 0.0 Or Val(cb36.Text) <= 0.0 Or Val(cb37.Text) <= 0.0 Or Val(cb38.Text) <= 0.0 Or Val(cb39.Text) <= 0.0 Then
            MsgBox("EPS cannot be < = 0.0", , "Data Error")
            cb6.Focus()
        Else
            ' Every figure is kept as the text that was typed, for the report entries. Val
            ' converts it only where a number is needed.
            Dim str0, s1, s2, s3, s4, s5, s6, s7, separator, note, note_text As String
            Dim Label2, Label3, n17, n18, n19, n20, n21, n22, n23, n24 As String
            Dim a0, BVPS, data3, cb6x, cb6y, eps_ttm, cb36x, cb37x, cb38x, cb39x As String
            Dim high1, low1, high2, low2, high3, low3, high4, low4 As String
            Dim EPS_2y, EPS_3y, EPS_4y, EPS_5y As String
            Dim line1, line2, line3, line4, line5, line6, line7, line8 As String
            Dim line9, line10, line11, line12, line13, line14, line15, line16 As String
            Dim n, RR1, pe1, pe2, pe3, pe4, AVPE, ZZ, AVBV As Double
            ' ************************************************************************
            lf = vbCrLf
            ' Captions come from the form's label controls, so each report entry uses the wording
            ' shown beside its box.
            Label2 = n2.Text
            Label3 = n3.Text
            n17 = n4.Text
            n18 = n5.Text
            n19 = n6.Text
            n20 = n7.Text
            n21 = n8.Text
            n22 = n9.Text
            n23 = n10.Text
            n24 = n11.Text
            a0 = c3.Text
            EPS_2y = s17.Text
            EPS_3y = s18.Text
            EPS_4y = s19.Text
            EPS_5y = s20.Text
            BVPS = c9.Text
            cb6x = cb1x.Text
            cb6y = cb1y.Text
            high1 = hp1.Text
            low1 = lp1.Text
            high2 = hp2.Text
            low2 = lp2.Text
            high3 = hp3.Text
            low3 = lp3.Text
            high4 = hp4.Text
            low4 = lp4.Text
            eps_ttm = cb6.Text
            cb36x = cb36.Text
            cb37x = cb37.Text
            cb38x = cb38.Text
            cb39x = cb39.Text
            data3 = bva.Text
            ' ************************************************************************
            separator = "------------------------------------------------------------------" + lf + lf
            str0 = "                VALUATION OF STOCK BASED ON PE AND BOOK VALUE" + lf + lf
            ' file_name is the same path that pe_Load read, so the report names the file its
            ' figures came from.
            s1 = "File Name : " + file_name + lf + lf
            ' The month name follows the current culture.
            s2 = "Date : " + Format(Today, "dd MMMM yyyy") + lf + lf
            ' These heading values are fields 0, 1, 2, 3 and 8 of the last row pe_Load read. They
            ' are not taken from the form's boxes, so edits to the boxes do not change them.
            s3 = "Company:      " + ucbw + lf + lf
            s4 = "Stick No.:      " + ucbx + lf + lf
            s5 = "Stock Exchange:      " + ucby + lf + lf
            s6 = "Reference:      " + ucb61 + lf + lf
            s7 = "CMP:      " + ucb1 + lf + lf
            ' zzz is assigned here rather than appended to, so each click replaces any earlier
            ' report text.
            zzz = str0 + s1 + s2 + s3 + s4 + s5 + s6 + s7 + separator

            ' Entries show the raw box text, so a value such as "12abc" appears as typed even
            ' though Val used only 12 in the checks.
            line1 = Label2 + ":      " + cb6x + lf + lf
            line2 = Label3 + ":      " + cb6y + lf + lf
            line3 = n17 + ":      " + high1 + lf + lf
            line4 = n18 + ":      " + low1 + lf + lf
            line5 = n19 + ":      " + high2 + lf + lf
            line6 = n20 + ":      " + low2 + lf + lf
            line7 = n21 + ":      " + high3 + lf + lf
            line8 = n22 + ":      " + low3 + lf + lf
            line9 = n23 + ":      " + high4 + lf + lf
            line10 = n24 + ":      " + low4 + lf + lf
            line11 = a0 + ":      " + eps_ttm + lf + lf
            line12 = EPS_2y + ":      " + cb36x + lf + lf
            line13 = EPS_3y + ":      " + cb37x + lf + lf
            line14 = EPS_4y + ":      " + cb38x + lf + lf
            line15 = EPS_5y + ":      " + cb39x + lf + lf
            line16 = BVPS + ":      " + data3 + lf + lf
            zzz = zzz + line1 + line2 + line3 + line4 + line5 + line6 + line7 + line8 + line9 + line10 + line11 + line12
            zzz = zzz + line13 + line14 + line15 + line16
            ' ************************************************************************
            n = Val(ucb1) / Val(eps_ttm)
            n = Math.Round(n, 2)

            ' Uses the 52-week midpoint over trailing EPS. Example: 52-week high 120 and low 80
            ' with EPS 10 give 10.
            RR1 = 0.5 * (Val(cb6x) + Val(cb6y)) / Val(eps_ttm)
            ' Each year pairs its price midpoint with that year's EPS. hp1/lp1 sit beside "Two
            ' Year Back" and cb36 beside "EPS_2 Year Back". Example: high 120 and low 80 with EPS
            ' 10 give 100 / 10 = 10.
            pe1 = 0.5 * (Val(high1) + Val(low1)) / Val(cb36x)
            ' The same pairing continues back in time: box pair 2 goes with cb37, pair 3 with cb38
            ' and pair 4 with cb39.
            pe2 = 0.5 * (Val(high2) + Val(low2)) / Val(cb37x)
            pe3 = 0.5 * (Val(high3) + Val(low3)) / Val(cb38x)
            pe4 = 0.5 * (Val(high4) + Val(low4)) / Val(cb39x)

            ' All five ratios have equal weight. Example: 10, 9, 8, 7 and 6 sum to 40, which gives
            ' an average of 8.
            AVPE = (RR1 + pe1 + pe2 + pe3 + pe4) / 5
            ' Math.Round defaults to rounding half to even, so an average of 0.125 becomes 0.12,
            ' not 0.13.
            AVPE = Math.Round(AVPE, 2)
            ' ************************************************************************
            ZZ = AVPE * Val(eps_ttm)
            ZZ = Math.Round(ZZ, 2)
            ' The book value box is not checked, so blank text counts as 0 and halves the P/E
            ' value. Example: 80 with book value 60 gives 70, but 80 with a blank box gives 40.
            AVBV = (ZZ + Val(data3)) / 2
            AVBV = Math.Round(AVBV, 2)

            ' Double.ToString follows the current culture and drops trailing zeros, so 8.50 prints
            ' as "8.5".
            a1 = "Historic Average P / E of Last 5 Years = " + AVPE.ToString + lf
            a5 = "Current P/E of Script = " + n.ToString + lf + lf
            a2 = "Value of Stock Using Ave. PE = " + ZZ.ToString + lf
            a3 = "Value of Stock Using Ave. of PE and Book Value = " + AVBV.ToString + lf

            ' Buy needs the P/E to fall strictly at every step going back in time, using the
            ' unrounded ratios. Any equal pair or any single rise gives AVOID.
            If RR1 > pe1 And pe1 > pe2 And pe2 > pe3 And pe3 > pe4 Then
                a4 = "P / E is Expanding in Last 5 Year : Good Stock : BUY" + lf
            Else
                a4 = "P / E is Not Expanding in Last 5 Year : AVOID" + lf
            End If
            ' Result order is the average P/E, the current P/E, the value from P/E, the value from
            ' P/E and book value, a blank line and then the verdict.
            zzz = zzz + separator + a1 + a5 + a2 + a3 + lf + a4

            note = "Note :" + lf + lf
            note_text = "Read this Valuation Report in Conjunction with Fundamentals + Technicals." + lf
            zzz = zzz + lf + separator + note + note_text
            ' ************************************************************************************************
            Report_Form.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Runs when the form loads. It opens file_name, reads every row into the shared variables by
    ''' fixed field position, and copies sixteen of those values into the input boxes.
    ''' </summary>
    Private Sub pe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' OpenTextFieldParser throws if file_name does not exist. Fields are split on commas, and
        ' by the parser's default a quoted field containing a comma stays whole.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        ' The Try starts after the file is opened, so the Finally closes the reader even when
        ' ReadFields or a short row throws. The exception still leaves the Load handler.
        Try
        ' The delimiter is set before the first ReadFields, so each line is split on commas.
        MyReader.Delimiters = New String() {","}
        Dim currentRow As String()
        ' Every row overwrites the same shared values, so only the last row in the file reaches
        ' the form.
        While Not MyReader.EndOfData

            ' Each row needs at least 138 fields (0 to 137), or indexing throws
            ' IndexOutOfRangeException. Positions are fixed: 29 to 38 feed the prices, 111 and 68
            ' to 71 the EPS, and 117 the book value.
            currentRow = MyReader.ReadFields()
            ' Every field is copied into a shared variable. Only the heading fields (0 to 3 and 8)
            ' and the sixteen box values are used on this form.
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

            ' The boxes are filled inside the loop for each row. Whatever the number of rows, they
            ' end holding the last row's values.
            cb1x.Text = ucb1x
            cb1y.Text = ucb1y
            hp1.Text = uhp1
            lp1.Text = ulp1
            hp2.Text = uhp2
            lp2.Text = ulp2
            hp3.Text = uhp3
            lp3.Text = ulp3
            hp4.Text = uhp4
            lp4.Text = ulp4
            cb6.Text = ucb6
            cb36.Text = ucb36
            cb37.Text = ucb37
            cb38.Text = ucb38
            cb39.Text = ucb39
            bva.Text = ubva

        End While
        Finally
        ' Closing here releases the file once reading ends, whether or not an exception was
        ' raised.
        MyReader.Close()
        MyReader.Dispose()
        End Try
        ' ************************************************************************
        cb1x.Text = ucb1x
        cb1y.Text = ucb1y
        hp1.Text = uhp1
        lp1.Text = ulp1
        hp2.Text = uhp2
        lp2.Text = ulp2
        hp3.Text = uhp3
        lp3.Text = ulp3
        hp4.Text = uhp4
        lp4.Text = ulp4
        cb6.Text = ucb6
        cb36.Text = ucb36
        cb37.Text = ucb37
        cb38.Text = ucb38
        cb39.Text = ucb39
        bva.Text = ubva
    End Sub

End Class
