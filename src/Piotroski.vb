''' <summary>
''' Reads one stock's figures from the comma-separated file named by file_name into shared variables
''' when the form loads, then on Button2 scores them against up to nine pass/fail tests and builds a
''' text report in zzz. Load must have run before Button2, because the scoring reads only the
''' variables that Load fills. The ninth test reads a second file whose path is the field loaded
''' into uqr. After the report text is complete, Report_Form is opened as a modal dialog.
''' </summary>
Public Class Piotroski

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes and disposes this form; the Refresh calls only repaint and have no effect on the
        ' data.
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub Piotroski_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        ' Fields are taken by fixed position from 0 to 137, so every row needs at least 138 fields
        ' or the indexing throws IndexOutOfRangeException.
        Dim x As String()

        ' The parser is opened before the Try block, so a failure to open the file leaves Load
        ' without anything to close.
        Dim parser2 As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        Dim delimiters2 As String() = New String() {","}
        parser2.Delimiters = delimiters2

        ' Each row overwrites the same shared variables, so only the last row's values survive; an
        ' empty file leaves them as they were.
        While Not parser2.EndOfData

            x = parser2.ReadFields

            ucbw = x(0)
            ucbx = x(1)
            ucby = x(2)
            ucb61 = x(3)

            ucbz = x(4)
            ucb2 = x(5)
            ucb3 = x(6)
            ucb11 = x(7)
            ucb1 = x(8)
            ucb29 = x(9)
            ucb65 = x(10)
            ucb66 = x(11)


            ubs = x(12)
            upl = x(13)
            ucf = x(14)
            ura = x(15)
            ' Field 16 is later used as the path of the quarterly results file in Button2_Click.
            uqr = x(16)

            up1bs = x(17)
            up1pl = x(18)
            up1cf = x(19)
            up1ra = x(20)
            up1qr = x(21)

            up2bs = x(22)
            up2pl = x(23)
            up2cf = x(24)
            up2ra = x(25)
            up2qr = x(26)

            ucb36x = x(27)
            ucb68 = x(28)
            ucb1x = x(29)
            ucb1y = x(30)

            uhp1 = x(31)
            ulp1 = x(32)
            uhp2 = x(33)
            ulp2 = x(34)
            uhp3 = x(35)
            ulp3 = x(36)
            uhp4 = x(37)
            ulp4 = x(38)

            ut1 = x(39)
            ut2 = x(40)
            ut3 = x(41)
            ut4 = x(42)
            ut5 = x(43)
            ut6 = x(44)
            ut7 = x(45)
            ut8 = x(46)
            ut9 = x(47)
            ucb60 = x(48)
            ucb52 = x(49)

            uxp1 = x(50)
            uxp2 = x(51)

            ucb10 = x(52)
            ucb12 = x(53)
            ucb13 = x(54)
            ucb14 = x(55)
            ucb15 = x(56)
            ucb17 = x(57)
            ucb18 = x(58)
            ucb19 = x(59)
            ucb20 = x(60)
            ucb20x = x(61)
            ucb20y = x(62)
            ucb21 = x(63)
            ucb21x = x(64)
            ucb22 = x(65)

            ucb6x = x(66)
            ucb6y = x(67)
            ucb36 = x(68)
            ucb37 = x(69)
            ucb38 = x(70)
            ucb39 = x(71)
            ucb30 = x(72)
            ucb31 = x(73)
            ucb32 = x(74)

            ucb15x = x(75)
            ucb13x = x(76)
            ucb15y = x(77)
            ucb33 = x(78)
            ucb33x = x(79)
            ucb34 = x(80)
            ucb35 = x(81)
            ucb40 = x(82)
            ucb41 = x(83)
            ucb42 = x(84)
            ucb43 = x(85)
            ucb43x = x(86)
            ucb58 = x(87)

            ucb44 = x(88)
            ucb46 = x(89)
            ucb47 = x(90)
            ucb57 = x(91)
            ucb48 = x(92)
            ucb50 = x(93)
            ucb49 = x(94)
            ucb51 = x(95)
            ucb67 = x(96)

            ucb30x = x(97)
            ucb15z = x(98)
            ucb20z = x(99)
            ucb69 = x(100)
            ucb70 = x(101)
            ucb8y = x(102)
            ucb53 = x(103)
            ucb21y = x(104)

            ucb59 = x(105)
            ucb73 = x(106)
            ucb62 = x(107)
            ucb63 = x(108)

            ucb4 = x(109)
            ucb5 = x(110)
            ucb6 = x(111)
            ucb7 = x(112)
            ucb8 = x(113)
            ucb8x = x(114)

            ucb9 = x(115)
            ucb64 = x(116)
            ubva = x(117)
            uitr = x(118)

            ucb24 = x(119)
            ucb56 = x(120)
            ucb26 = x(121)
            ucb27 = x(122)
            ucb28 = x(123)
            ucb45 = x(124)
            ucb71 = x(125)
            ucb54 = x(126)
            ucb55 = x(127)

            ucb25 = x(128)
            ucb40x = x(129)
            ucb72 = x(130)
            ucb16 = x(131)
            ucb23 = x(132)
            ucb74 = x(133)
            ucb75 = x(134)
            ucb76 = x(135)

            uxp3 = x(136)
            uxp4 = x(137)

        End While

        Finally
        ' Runs even when a short row throws, so the file handle is always released.
        parser2.Close()
        parser2.Dispose()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()
        ' zzz is cleared first so that pressing the button again rebuilds the report instead of
        ' appending to the previous one.
        lf = vbNewLine
        zzz = ""

        Dim dashes_line As String = "------------------------------------------------------------------" + lf + lf
        Dim def_BS As String = ""
        Dim def_AC As String = ""
        Dim def_OM As String = ""
        Dim def_LT As String = ""
        Dim def_SH As String = ""
        Dim def_NL As String = ""
        Dim def_AT As String = ""
        Dim def_LTO As String = ""
        Dim def_GM As String = ""

        Dim p1 As String = ""
        Dim p2 As String = ""
        Dim p3 As String = ""
        Dim p4 As String = ""
        Dim p5 As String = ""
        Dim p6 As String = ""
        Dim p7 As String = ""
        Dim p8 As String = ""
        Dim p9 As String = ""

        Dim header As String = "                PIOTROSKI'S CRITERIA - F SCORE" + lf + lf
        Dim file_name2 As String = "File Name : " + file_name + lf + lf

        Dim date2 As String = "Date : " + (Format(Date.Today, "dd MMMM yyyy")) + lf + lf

        Dim com_name As String = "Company:      " + ucbw + lf + lf
        Dim stk_num As String = "Stick No.:      " + ucbx + lf + lf
        Dim stk_num1 As String = "Stock Exchange:      " + ucby + lf + lf
        Dim stk_num2 As String = "Reference:      " + ucb61 + lf + lf
        Dim cm_price As String = "CMP:      " + ucb1 + lf + lf

        zzz = header + file_name2 + date2 + com_name + stk_num + stk_num1 + stk_num2 + cm_price

        ' Counts passed tests, from 0 up to 9 when the quarterly file supplies the ninth test.
        Dim score As Integer = 0

        ' Val reads only the leading numeric part and returns 0 for empty or non-numeric text, so
        ' missing data fails each "> 0" test.
        If Val(ucb6) > 0 Then
            score = score + 1
            p1 = "EPS_Trailing_12_Month > 0:      True" + lf + lf
        Else
            p1 = "EPS_Trailing_12_Month > 0:      False" + lf + lf
        End If

        If Val(ucb9) > 0 Then
            score = score + 1
            p2 = "Operating Cash Flow from Operations > 0:      True" + lf + lf
        Else
            p2 = "Operating Cash Flow from Operations > 0:      False" + lf + lf
        End If

        If Val(ucb34) > 0 Then
            score = score + 1
            p3 = "CAGR_ROA_5_Year > 0:      True" + lf + lf
        Else
            p3 = "CAGR_ROA_5_Year > 0:      False" + lf + lf
        End If

        ' Net income is taken as the product ucb6 * ucb10; for example, 5 and 100 give 500, so
        ' ucb9 must exceed 500 to pass.
        If Val(ucb9) > Val(ucb6) * Val(ucb10) Then
            score = score + 1
            p4 = "Operating Cash Flow > Net Income:      True" + lf + lf
        Else
            p4 = "Operating Cash Flow > Net Income:      False" + lf + lf
        End If

        ' Unlike the other tests, this one passes when the value is zero, so an empty or
        ' non-numeric ucb33 earns a point.
        If Val(ucb33) <= 0 Then
            score = score + 1
            p5 = "D/E_G_Y/Y < = 0:      True" + lf + lf
        Else
            p5 = "D/E_G_Y/Y < = 0:      False" + lf + lf
        End If

        If Val(ucb43x) > 0 Then
            score = score + 1
            p6 = "CAGR_CR_5_Year > 0:      True" + lf + lf
        Else
            p6 = "CAGR_CR_5_Year > 0:      False" + lf + lf
        End If

        If Val(ucb21) > Val(ucb21x) Then
            score = score + 1
            p7 = "OP_Margin > OP_Margin_Last_Year:      True" + lf + lf
        Else
            p7 = "OP_Margin > OP_Margin_Last_Year:      False" + lf + lf
        End If

        If Val(ucb15y) > Val(ucb35) Then
            score = score + 1
            p8 = "CAGR_Sales_5_Year > CAGR_Asset_Turnover_Ratio_5_Year:      True" + lf + lf
        Else
            p8 = "CAGR_Sales_5_Year > CAGR_Asset_Turnover_Ratio_5_Year:      False" + lf + lf
        End If

        ' When the file is absent, p9 stays empty, so its line is left out of the report and the
        ' highest reachable score is 8.
        If uqr <> "" And System.IO.File.Exists(uqr) Then

            ' parser, delimiters, Data and a1 to a6 are shared variables declared outside this
            ' form, and they are reused here.
            parser = My.Computer.FileSystem.OpenTextFieldParser(uqr)
            Try
            parser.Delimiters = delimiters

            Do Until parser.EndOfData = True
                ' Each row must have at least six fields, or reading Data(5) throws.
                Data = parser.ReadFields()
                a1 = Data(0)
                a2 = Data(1)
                a3 = Data(2)
                a4 = Data(3)
                a5 = Data(4)
                a6 = Data(5)

                ' Thousands separators are stripped so that "1,234" and "1234" compare equal in
                ' the test below.
                a2 = a2.Replace(",", "")
                a3 = a3.Replace(",", "")
                a4 = a4.Replace(",", "")
                a5 = a5.Replace(",", "")
                a6 = a6.Replace(",", "")

                ' Only a row whose first field matches this label exactly is used; if no such row
                ' exists, no point is given and p9 stays empty.
                If a1 = "No Of Shares (Crores)" Then


                    ' Compared as text, so "10" and "10.00" count as different values and give
                    ' False.
                    If a2 = a3 Then
                        score = score + 1
                        p9 = "No Dilution of Equity Compare to Last year.:      True" + lf + lf
                    Else
                        p9 = "No Dilution of Equity Compare to Last year.:      False" + lf + lf
                    End If
                    ' Stops at the first matching row; the Finally block still closes the parser.
                    Exit Do
                End If

            Loop

            Finally
            parser.Close()
            parser.Dispose()
            End Try

        Else
            MsgBox("QTR Result File not Found", MsgBoxStyle.OkOnly, "However Program will Continue.")

        End If


        ' The bands are 0 to 2, 3 to 4, 5 to 6, 7 to 8 and 9, and exactly one applies; for
        ' example, a score of 5 gives "Good - Buy". a1 is reused here as the rating text.
        If score <= 2 Then
            a1 = "Total Points out of 9 = " + score.ToString + "  Rating : Week - May Go Bankrupt." + lf
        End If

        If score > 2 And score <= 4 Then
            a1 = "Total Points out of 9 = " + score.ToString + "  Rating : Poor - Avoid." + lf
        End If

        If score > 4 And score <= 6 Then
            a1 = "Total Points out of 9 = " + score.ToString + "  Rating : Good - Buy." + lf
        End If

        If score > 6 And score <= 8 Then
            a1 = "Total Points out of 9 = " + score.ToString + "  Rating : Very Good - Buy." + lf
        End If

        If score > 8 Then
            a1 = "Total Points out of 9 = " + score.ToString + "  Rating : Excellent - Buy." + lf
        End If

        ' The ninth test's line is placed between the sixth and seventh, and it is empty when the
        ' quarterly file was missing.
        zzz = zzz + dashes_line + p1 + p2 + p3 + p4 + p5 + p6 + p9 + p7 + p8 + dashes_line + a1


        Dim note As String = "Note :" + lf + lf
        Dim tech As String = "Read this Valuation Report in Conjunction with Technicals." + lf + lf
        Dim buy1 As String = "Buy only if Trend is Up." + lf + lf
        Dim sell1 As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        Dim sell2 As String = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        Dim sell3 As String = "Sell if 50 dma < 200 dma." + lf + lf
        Dim sell4 As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        Dim sugg5 As String = "This Criteria is suitably modified to suit available parameters." + lf

        zzz = zzz + lf + dashes_line + note + tech + buy1 + sell1 + sell2 + sell3 + sell4 + sugg5

        ' ShowDialog blocks until Report_Form closes, so zzz must be complete before this call.
        Report_Form.ShowDialog()

    End Sub

    Private Sub tx_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        ' Clicking collapses any selection to the caret position, so no text is left highlighted.
        tx.Select(tx.SelectionStart, 0)

    End Sub
End Class
