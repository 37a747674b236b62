''' <summary>
''' A form that reads a comma-separated file named by file_name into many shared variables when it
''' loads, then scores those values against six growth-stock tests when Button2 is clicked. Each
''' row's fields overwrite the same variables, so after loading they hold the file's last row, and
''' Button2 only scores meaningful data after the load has run. The report text is built in the
''' shared string zzz, from a header, one line per test, a points verdict and fixed notes, before
''' Report_Form is shown as a modal dialog.
''' </summary>
Public Class NEFF

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Invalidate()
        ' Close ends the form and Dispose then releases it, so this instance is not shown again
        ' after Button1.
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub
    Private Sub NEFF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        Me.Invalidate()
        Dim parser As FileIO.TextFieldParser
        Dim fields() As String
        ' The parser is opened before the Try, so if the file cannot be opened the exception
        ' leaves this handler with nothing for Finally to close.
        parser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        parser.Delimiters = New String() {","}
        Try

        ' Every row writes the same variables, so only the last row's values remain after the
        ' loop; an empty file leaves all of them as they were before the form loaded.
        Do While Not parser.EndOfData
            ' Fields are taken strictly by position from 0 to 137, so each row needs at least 138
            ' columns; a shorter row throws IndexOutOfRangeException and Finally still closes the
            ' parser.
            fields = parser.ReadFields
            ucbw = fields(0)
            ucbx = fields(1)
            ucby = fields(2)
            ucb61 = fields(3)
            ucbz = fields(4)
            ucb2 = fields(5)
            ucb3 = fields(6)
            ucb11 = fields(7)
            ucb1 = fields(8)
            ucb29 = fields(9)
            ucb65 = fields(10)
            ucb66 = fields(11)
            ubs = fields(12)
            upl = fields(13)
            ucf = fields(14)
            ura = fields(15)
            uqr = fields(16)
            up1bs = fields(17)
            up1pl = fields(18)
            up1cf = fields(19)
            up1ra = fields(20)
            up1qr = fields(21)
            up2bs = fields(22)
            up2pl = fields(23)
            up2cf = fields(24)
            up2ra = fields(25)
            up2qr = fields(26)
            ucb36x = fields(27)
            ucb68 = fields(28)
            ucb1x = fields(29)
            ucb1y = fields(30)
            uhp1 = fields(31)
            ulp1 = fields(32)
            uhp2 = fields(33)
            ulp2 = fields(34)
            uhp3 = fields(35)
            ulp3 = fields(36)
            uhp4 = fields(37)
            ulp4 = fields(38)
            ut1 = fields(39)
            ut2 = fields(40)
            ut3 = fields(41)
            ut4 = fields(42)
            ut5 = fields(43)
            ut6 = fields(44)
            ut7 = fields(45)
            ut8 = fields(46)
            ut9 = fields(47)
            ucb60 = fields(48)
            ucb52 = fields(49)
            uxp1 = fields(50)
            uxp2 = fields(51)
            ucb10 = fields(52)
            ucb12 = fields(53)
            ucb13 = fields(54)
            ucb14 = fields(55)
            ucb15 = fields(56)
            ucb17 = fields(57)
            ucb18 = fields(58)
            ucb19 = fields(59)
            ucb20 = fields(60)
            ucb20x = fields(61)
            ucb20y = fields(62)
            ucb21 = fields(63)
            ucb21x = fields(64)
            ucb22 = fields(65)
            ucb6x = fields(66)
            ucb6y = fields(67)
            ucb36 = fields(68)
            ucb37 = fields(69)
            ucb38 = fields(70)
            ucb39 = fields(71)
            ucb30 = fields(72)
            ucb31 = fields(73)
            ucb32 = fields(74)
            ucb15x = fields(75)
            ucb13x = fields(76)
            ucb15y = fields(77)
            ucb33 = fields(78)
            ucb33x = fields(79)
            ucb34 = fields(80)
            ucb35 = fields(81)
            ucb40 = fields(82)
            ucb41 = fields(83)
            ucb42 = fields(84)
            ucb43 = fields(85)
            ucb43x = fields(86)
            ucb58 = fields(87)
            ucb44 = fields(88)
            ucb46 = fields(89)
            ucb47 = fields(90)
            ucb57 = fields(91)
            ucb48 = fields(92)
            ucb50 = fields(93)
            ucb49 = fields(94)
            ucb51 = fields(95)
            ucb67 = fields(96)
            ucb30x = fields(97)
            ucb15z = fields(98)
            ucb20z = fields(99)
            ucb69 = fields(100)
            ucb70 = fields(101)
            ucb8y = fields(102)
            ucb53 = fields(103)
            ucb21y = fields(104)
            ucb59 = fields(105)
            ucb73 = fields(106)
            ucb62 = fields(107)
            ucb63 = fields(108)
            ucb4 = fields(109)
            ucb5 = fields(110)
            ucb6 = fields(111)
            ucb7 = fields(112)
            ucb8 = fields(113)
            ucb8x = fields(114)
            ucb9 = fields(115)
            ucb64 = fields(116)
            ubva = fields(117)
            uitr = fields(118)
            ucb24 = fields(119)
            ucb56 = fields(120)
            ucb26 = fields(121)
            ucb27 = fields(122)
            ucb28 = fields(123)
            ucb45 = fields(124)
            ucb71 = fields(125)
            ucb54 = fields(126)
            ucb55 = fields(127)
            ucb25 = fields(128)
            ucb40x = fields(129)
            ucb72 = fields(130)
            ucb16 = fields(131)
            ucb23 = fields(132)
            ucb74 = fields(133)
            ucb75 = fields(134)
            ucb76 = fields(135)
            uxp3 = fields(136)
            uxp4 = fields(137)
        Loop
        Finally
        ' Runs whether the loop finishes or throws, so the file handle is released on both paths.
        parser.Close()
        parser.Dispose()
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()
        Me.Invalidate()

        lf = ControlChars.NewLine
        ' Cleared first so that a second click builds a fresh report instead of appending to the
        ' previous one.
        zzz = ""
        Dim w1 As String = "------------------------------------------------------------------" & lf & lf
        Dim w0 As String = "                JOHN NEFF GROWTH STOCKS" & lf & lf
        Dim w2 As String = "File Name : " & file_name & lf & lf
        ' The date is written as the day, the full month name and a four-digit year.
        Dim w3 As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        Dim w5 As String = "Company:      " & ucbw & lf & lf
        Dim w51 As String = "Stick No.:      " & ucbx & lf & lf
        Dim w52 As String = "Stock Exchange:      " & ucby & lf & lf
        Dim w55 As String = "Reference:      " & ucb61 & lf & lf
        Dim w59 As String = "CMP:      " & ucb1 & lf & lf
        ' Only the header is assembled here; the test lines and notes are appended further down,
        ' in that order.
        zzz = w0 & w2 & w3 & w5 & w51 & w52 & w55 & w59
        Dim a, b, c, d, e1, f, g, h, i, j As String
        Dim c1 As String
        a = "" : b = "" : c = "" : d = "" : e1 = "" : f = "" : g = "" : h = "" : i = "" : c1 = ""
        ' Counts the tests that pass, so it ends between 0 and 6.
        Dim f1 As Integer = 0

        ' ====================================================================================
        ' John Neff easy to find growth stocks
        ' 1. Price / Rs.1 of Earnings ratio P E =< 10
        ' 2. Year to Year Earnings per Share Growth >= 15 %
        ' 3. Year to Year Sales Growth Rs. >= 15 %
        ' 4. 5 YR CAGR EPS +ve
        ' 5. OPM > OPM_Sector
        ' 6. PEG > PEG_Sector
        ' ====================================================================================

        If Val(ucb6) > 0 AndAlso Val(ucb1) / Val(ucb6) <= 10 Then
            f1 = f1 + 1
            a = "P/ E < = 10:      True" & lf & lf
        Else : a = "P/ E < = 10:      False" & lf & lf
        End If
        ' Compares the value as given, so 15 passes but 14.9 does not.
        If Val(ucb6x) >= 15 Then
            f1 = f1 + 1
            b = "EPS_G_Y/Y > = 15:      True" & lf & lf
        Else : b = "EPS_G_Y/Y > = 15:      False" & lf & lf
        End If
        If Val(ucb13x) >= 15 Then
            f1 = f1 + 1
            c = "Sales_G_Y/Y > = 15:      True" & lf & lf
        Else : c = "Sales_G_Y/Y > = 15:      False" & lf & lf
        End If
        If Val(ucb12) > 0 Then
            f1 = f1 + 1
            d = "CAGR_EPS_5_Year > 0:      True" & lf & lf
        Else : d = "CAGR_EPS_5_Year > 0:      False" & lf & lf
        End If
        ' Both sides go through Val, so when both are blank they compare as 0 > 0 and the test
        ' fails.
        If Val(ucb21) > Val(ucb74) Then
            f1 = f1 + 1
            e1 = "OPM > OPM_Sector:      True" & lf & lf
        Else : e1 = "OPM > OPM_Sector:      False" & lf & lf
        End If
        ' Unlike the first test there is no check on ucb6 here: for example 120 / 15 / 20 = 0.4 is
        ' compared with ucb72, while a zero divisor makes a Double Infinity, or NaN when the
        ' numerator is also 0, and NaN makes the comparison False.
        If Val(ucb1) / Val(ucb6) / Val(ucb6x) > Val(ucb72) Then
            f1 = f1 + 1
            f = "PEG > PEG_Sector:      True" & lf & lf
        Else : f = "PEG > PEG_Sector:      False" & lf & lf
        End If

        ' Only a full score of 6 gives the BUY verdict; for example five passes produce "Total
        ' Points out of 6 = 5  Not A John Neff Growth Stock.".
        If f1 = 6 Then
            a1 = "Total Points out of 6 = " & f1.ToString & "  John Neff Growth Stock : BUY" & lf
        Else : a1 = "Total Points out of 6 = " & f1.ToString & "  Not A John Neff Growth Stock." & lf
        End If
        ' The separator w1 brackets the six test lines, and the verdict line a1 comes last.
        zzz = zzz & w1 & a & b & c & d & e1 & f & w1 & a1

        ' ====================================================================================

        Dim z1 As String = "Note :" & lf & lf
        Dim z2 As String = "Read this Valuation Report in Conjunction with Technicals." & lf & lf
        Dim z3 As String = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        Dim z4 As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        Dim z5 As String = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        Dim z6 As String = "Sell if 50 dma < 200 dma." & lf & lf
        Dim z7 As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        Dim z11 As String = "This Criteria is suitably modified to suit available parameters." & lf
        ' The notes are fixed text and the same for every stock, and they are appended only after
        ' the verdict.
        zzz = zzz & lf & w1 & z1 & z2 & z3 & z4 & z5 & z6 & z7 & z11
        ' zzz is complete before the dialog opens, and this handler waits until the dialog is
        ' closed.
        Report_Form.ShowDialog()
    End Sub
    Private Sub tx_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        ' Collapses any selection to a zero-length one at its start, so every mouse click in tx
        ' leaves only a caret and no highlighted text.
        tx.Select(tx.SelectionStart, 0)
    End Sub
End Class
