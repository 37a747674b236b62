' A form that loads one comma-delimited file, named by the shared file_name, into a set of shared
' variables when it opens. When Button2 is clicked, it uses some of those values to build a report
' in the shared zzz, scoring six pass/fail tests, and then shows Report_Form modally. Each row of
' the file overwrites the same variables, so only the last row's values remain. The load step
' therefore has to run before Button2 is clicked, and it does, because Load fires before the user
' can click anything.
Imports Microsoft.VisualBasic.FileIO
Public Class PSR

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Close ends the form. Nothing in this handler reads or writes the shared values, so they
        ' stay as they are for other code.
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub PSR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        Me.Invalidate()

        ' The parser is opened before the Try, so if opening the file fails the exception passes
        ' straight to the caller and there is nothing for the Finally block to close.
        Dim MyReader As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Dim currentrow() As String

        ' Only commas split fields; with the parser's default settings, a comma inside a quoted
        ' field stays part of that field.
        MyReader.Delimiters = New String() {","}

        Try
        ' An empty file never enters the loop, which leaves every shared variable with whatever
        ' value it had before.
        While Not MyReader.EndOfData

            ' Any row with fewer than 138 fields throws an index error at the first missing
            ' position. The Finally block still closes the parser, but the exception escapes this
            ' handler and the variables after the failed index keep their earlier values.
            currentrow = MyReader.ReadFields()


            ' Fields map to variables by fixed position, and the order is not alphabetical, so a
            ' change to the file's column layout means changing these indexes one by one.
            ucbw = currentrow(0)
            ucbx = currentrow(1)
            ucby = currentrow(2)
            ucb61 = currentrow(3)
            ucbz = currentrow(4)
            ucb2 = currentrow(5)
            ucb3 = currentrow(6)
            ucb11 = currentrow(7)
            ucb1 = currentrow(8)
            ucb29 = currentrow(9)
            ucb65 = currentrow(10)
            ucb66 = currentrow(11)
            ubs = currentrow(12)
            upl = currentrow(13)


            ucf = currentrow(14)
            ura = currentrow(15)
            uqr = currentrow(16)
            up1bs = currentrow(17)
            up1pl = currentrow(18)


            up1cf = currentrow(19)
            up1ra = currentrow(20)
            up1qr = currentrow(21)
            up2bs = currentrow(22)
            up2pl = currentrow(23)


            up2cf = currentrow(24)
            up2ra = currentrow(25)
            up2qr = currentrow(26)
            ucb36x = currentrow(27)
            ucb68 = currentrow(28)


            ucb1x = currentrow(29)
            ucb1y = currentrow(30)
            uhp1 = currentrow(31)
            ulp1 = currentrow(32)
            uhp2 = currentrow(33)


            ulp2 = currentrow(34)
            uhp3 = currentrow(35)
            ulp3 = currentrow(36)
            uhp4 = currentrow(37)
            ulp4 = currentrow(38)


            ut1 = currentrow(39)
            ut2 = currentrow(40)
            ut3 = currentrow(41)
            ut4 = currentrow(42)
            ut5 = currentrow(43)


            ut6 = currentrow(44)
            ut7 = currentrow(45)
            ut8 = currentrow(46)
            ut9 = currentrow(47)
            ucb60 = currentrow(48)


            ucb52 = currentrow(49)
            uxp1 = currentrow(50)
            uxp2 = currentrow(51)
            ucb10 = currentrow(52)
            ucb12 = currentrow(53)


            ucb13 = currentrow(54)
            ucb14 = currentrow(55)
            ucb15 = currentrow(56)
            ucb17 = currentrow(57)
            ucb18 = currentrow(58)


            ucb19 = currentrow(59)
            ucb20 = currentrow(60)
            ucb20x = currentrow(61)
            ucb20y = currentrow(62)
            ucb21 = currentrow(63)


            ucb21x = currentrow(64)
            ucb22 = currentrow(65)
            ucb6x = currentrow(66)
            ucb6y = currentrow(67)
            ucb36 = currentrow(68)


            ucb37 = currentrow(69)
            ucb38 = currentrow(70)
            ucb39 = currentrow(71)
            ucb30 = currentrow(72)
            ucb31 = currentrow(73)

            ucb32 = currentrow(74)
            ucb15x = currentrow(75)
            ucb13x = currentrow(76)
            ucb15y = currentrow(77)
            ucb33 = currentrow(78)

            ucb33x = currentrow(79)
            ucb34 = currentrow(80)
            ucb35 = currentrow(81)
            ucb40 = currentrow(82)
            ucb41 = currentrow(83)

            ucb42 = currentrow(84)
            ucb43 = currentrow(85)
            ucb43x = currentrow(86)
            ucb58 = currentrow(87)
            ucb44 = currentrow(88)

            ucb46 = currentrow(89)
            ucb47 = currentrow(90)
            ucb57 = currentrow(91)
            ucb48 = currentrow(92)
            ucb50 = currentrow(93)

            ucb49 = currentrow(94)
            ucb51 = currentrow(95)
            ucb67 = currentrow(96)
            ucb30x = currentrow(97)
            ucb15z = currentrow(98)

            ucb20z = currentrow(99)
            ucb69 = currentrow(100)
            ucb70 = currentrow(101)
            ucb8y = currentrow(102)
            ucb53 = currentrow(103)

            ucb21y = currentrow(104)
            ucb59 = currentrow(105)
            ucb73 = currentrow(106)
            ucb62 = currentrow(107)
            ucb63 = currentrow(108)

            ucb4 = currentrow(109)
            ucb5 = currentrow(110)
            ucb6 = currentrow(111)
            ucb7 = currentrow(112)
            ucb8 = currentrow(113)

            ucb8x = currentrow(114)
            ucb9 = currentrow(115)
            ucb64 = currentrow(116)
            ubva = currentrow(117)
            uitr = currentrow(118)

            ucb24 = currentrow(119)
            ucb56 = currentrow(120)
            ucb26 = currentrow(121)
            ucb27 = currentrow(122)
            ucb28 = currentrow(123)

            ucb45 = currentrow(124)
            ucb71 = currentrow(125)
            ucb54 = currentrow(126)
            ucb55 = currentrow(127)
            ucb25 = currentrow(128)

            ucb40x = currentrow(129)
            ucb72 = currentrow(130)
            ucb16 = currentrow(131)
            ucb23 = currentrow(132)
            ucb74 = currentrow(133)

            ucb75 = currentrow(134)
            ucb76 = currentrow(135)
            uxp3 = currentrow(136)
            uxp4 = currentrow(137)

        End While
        Finally
        ' This runs whether the loop ends normally or by exception, so the file is never left open
        ' after the handler exits.
        MyReader.Close()
        MyReader.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()
        Me.Invalidate()

        lf = ControlChars.NewLine
        ' Resetting zzz on each click keeps repeated clicks from appending a second copy of the
        ' report.
        zzz = ""
        Dim lf1, lf2, lf3, lf4, lf5, lf6, lf7, lf8, lf9, lf10 As String
        lf1 = ("------------------------------------------------------------------" & lf & lf)
        lf2 = ("                PRICE TO SALES RATIO (PSR) CRITERIA" & lf & lf)
        lf3 = ("File Name : " & file_name & lf & lf)
        ' The month name follows the current culture, so, for example, 5 March prints as "05 March
        ' 2025" under English settings.
        lf4 = ("Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf)
        lf5 = ("Company:      " & ucbw & lf & lf)
        lf6 = ("Stick No.:      " & ucbx & lf & lf)
        lf7 = ("Stock Exchange:      " & ucby & lf & lf)
        lf8 = ("Reference:      " & ucb61 & lf & lf)
        lf9 = ("CMP:      " & ucb1 & lf & lf)
        ' The header starts at lf2; the rule line lf1 appears only later, as a separator.
        zzz = lf2 & lf3 & lf4 & lf5 & lf6 & lf7 & lf8 & lf9

        Dim x1, x2, x3, x4, x5, x6, x7, x8, x9, x10 As String
        x1 = "" : x2 = "" : x3 = "" : x4 = "" : x5 = "" : x6 = "" : x7 = "" : x8 = "" : x9 = "" : x10 = ""

        ' Each of the six tests below adds one point to c and writes a True or False line.
        Dim c As Integer : c = 0
        ' Val reads only the leading numeric part of a string and returns 0 for text, so a value
        ' like "1,234" counts as 1. For example, 50 * 2 / 200 = 0.5 scores a point. If ucb13 is 0,
        ' the result is Infinity or NaN and both fail the test, while a negative ucb13 makes the
        ' ratio negative and passes it.
        If (Val(ucb1) * Val(ucb10) / Val(ucb13) < 1) Then
            c = c + 1
            x1 = ("PSR < 1:      True" & lf & lf)
        Else
            x1 = ("PSR < 1:      False" & lf & lf)
        End If
        If (Val(ucb13x) > 0) Then
            c = c + 1
            x2 = ("Sales_G_Y/Y > 0:      True" & lf & lf)
        Else
            x2 = ("Sales_G_Y/Y > 0:      False" & lf & lf)
        End If
        If (Val(ucb15x) > 0) Then
            c = c + 1
            x3 = ("Sales_G_Q/Q > 0:      True" & lf & lf)
        Else
            x3 = ("Sales_G_Q/Q > 0:      False" & lf & lf)
        End If
        If (Val(ucb6x) > 0) Then
            c = c + 1
            x4 = ("EPS_G_Y/Y > 0:      True" & lf & lf)
        Else
            x4 = ("EPS_G_Y/Y > 0:      False" & lf & lf)
        End If
        If (Val(ucb6y) > 0) Then
            c = c + 1
            x5 = ("EPS_G_Q/Q > 0:      True" & lf & lf)
        Else
            x5 = ("EPS_G_Q/Q > 0:      False" & lf & lf)
        End If
        ' This is the only test that passes on zero or below, so a missing or non-numeric value,
        ' which Val reads as 0, scores a point here.
        If (Val(ucb33) <= 0) Then
            c = c + 1
            x6 = ("D/E_G_Y/Y <= 0:      True" & lf & lf)
        Else
            x6 = ("D/E_G_Y/Y <= 0:      False" & lf & lf)
        End If

        ' The BUY verdict needs all six points; with five, for example, the line reads "Total
        ' Points out of 6 = 5  PSR Criteria not Satisfied."
        If c = 6 Then
            a1 = "Total Points out of 6 = " & c.ToString & "  Satisfy's PSR Criteria : BUY" & lf
        Else
            a1 = "Total Points out of 6 = " & c.ToString & "  PSR Criteria not Satisfied." & lf
        End If
        zzz = zzz & lf1 & x1 & x2 & x3 & x4 & x5 & x6 & lf1 & a1
        Dim lf11, lf12, lf13, lf14, lf15, lf16, lf17, lf18, lf19, lf20, lf21 As String

        lf11 = ("Note :" & lf & lf)
        lf12 = ("Read this Valuation Report in Conjunction with Technicals." & lf & lf)
        lf13 = ("If Buy, then Hold the Stock Till Value Comes Out." & lf & lf)
        lf14 = ("Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf)
        lf15 = ("Sell if Script Corrects by 7 - 10 %." & lf & lf)
        lf16 = ("Sell if 50 dma < 200 dma." & lf & lf)
        lf17 = ("Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf)
        lf18 = ("This Criteria is suitably modified to suit available parameters." & lf)

        ' The notes follow the verdict after a blank line and a rule, and the last note ends with
        ' a single newline only.
        zzz = zzz & lf & lf1 & lf11 & lf12 & lf13 & lf14 & lf15 & lf16 & lf17 & lf18

        ' ShowDialog blocks until Report_Form closes, so zzz must be complete before this call.
        Report_Form.ShowDialog()

    End Sub

    Private Sub tx_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        ' Passing the current SelectionStart with a length of zero keeps the caret position and
        ' drops any selected length after a click.
        tx.Select(tx.SelectionStart, 0)
    End Sub
End Class
