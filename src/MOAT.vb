''' <summary>
''' Loads a comma-separated file named by file_name when the form opens, copying the fields of each
''' row into shared variables (ucbw, ucb1, uxp4 and so on). Button2 reads those variables, runs
''' seven numeric tests on them and builds a plain-text report in zzz, then shows Report_Form as a
''' dialog. The load must finish before Button2 is used, or the tests read whatever the variables
''' held before. When the file has several rows, each row overwrites the last, so only the final row
''' is reported. Button1 closes the form.
''' </summary>
Public Class Moat

    ''' <summary>
    ''' Closes and disposes this form. The values loaded into the shared variables are left as they
    ''' are.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Runs once when the form first loads, before either button can be clicked.
    ''' OpenTextFieldParser throws if file_name does not name a readable file. That call sits before
    ''' the Try, so there is then no parser for the Finally block to close.
    ''' </summary>
    Private Sub Moat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Refresh()
        Dim csv_file_parser As FileIO.TextFieldParser

        Dim delimiter As String()
        Dim current_line As String()
        csv_file_parser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try




        ' The delimiter must be set before the first ReadFields call, or the parser cannot split
        ' the row into fields.
        delimiter = New String() {","}
        csv_file_parser.Delimiters = delimiter


        ' Each pass copies the fixed positions 0 to 137 of one row. A row with fewer than 138
        ' fields throws IndexOutOfRangeException partway through, leaving only the earlier
        ' variables updated. An empty file skips the loop entirely.
        While Not csv_file_parser.EndOfData
            current_line = csv_file_parser.ReadFields
            ucbw = current_line(0)
            ucbx = current_line(1)
            ucby = current_line(2)
            ucb61 = current_line(3)
            ucbz = current_line(4)
            ucb2 = current_line(5)
            ucb3 = current_line(6)
            ucb11 = current_line(7)
            ucb1 = current_line(8)
            ucb29 = current_line(9)
            ucb65 = current_line(10)
            ucb66 = current_line(11)
            ubs = current_line(12)
            upl = current_line(13)
            ucf = current_line(14)
            ura = current_line(15)
            uqr = current_line(16)
            up1bs = current_line(17)
            up1pl = current_line(18)
            up1cf = current_line(19)
            up1ra = current_line(20)
            up1qr = current_line(21)
            up2bs = current_line(22)
            up2pl = current_line(23)
            up2cf = current_line(24)
            up2ra = current_line(25)
            up2qr = current_line(26)
            ucb36x = current_line(27)
            ucb68 = current_line(28)
            ucb1x = current_line(29)
            ucb1y = current_line(30)
            uhp1 = current_line(31)
            ulp1 = current_line(32)
            uhp2 = current_line(33)
            ulp2 = current_line(34)
            uhp3 = current_line(35)
            ulp3 = current_line(36)
            uhp4 = current_line(37)
            ulp4 = current_line(38)
            ut1 = current_line(39)
            ut2 = current_line(40)
            ut3 = current_line(41)
            ut4 = current_line(42)
            ut5 = current_line(43)
            ut6 = current_line(44)
            ut7 = current_line(45)
            ut8 = current_line(46)
            ut9 = current_line(47)
            ucb60 = current_line(48)
            ucb52 = current_line(49)
            uxp1 = current_line(50)
            uxp2 = current_line(51)
            ucb10 = current_line(52)
            ucb12 = current_line(53)
            ucb13 = current_line(54)
            ucb14 = current_line(55)
            ucb15 = current_line(56)
            ucb17 = current_line(57)
            ucb18 = current_line(58)
            ucb19 = current_line(59)
            ucb20 = current_line(60)
            ucb20x = current_line(61)
            ucb20y = current_line(62)
            ucb21 = current_line(63)
            ucb21x = current_line(64)
            ucb22 = current_line(65)
            ucb6x = current_line(66)
            ucb6y = current_line(67)
            ucb36 = current_line(68)
            ucb37 = current_line(69)
            ucb38 = current_line(70)
            ucb39 = current_line(71)
            ucb30 = current_line(72)
            ucb31 = current_line(73)
            ucb32 = current_line(74)
            ucb15x = current_line(75)
            ucb13x = current_line(76)
            ucb15y = current_line(77)
            ucb33 = current_line(78)
            ucb33x = current_line(79)
            ucb34 = current_line(80)
            ucb35 = current_line(81)
            ucb40 = current_line(82)
            ucb41 = current_line(83)
            ucb42 = current_line(84)
            ucb43 = current_line(85)
            ucb43x = current_line(86)
            ucb58 = current_line(87)
            ucb44 = current_line(88)
            ucb46 = current_line(89)
            ucb47 = current_line(90)
            ucb57 = current_line(91)
            ucb48 = current_line(92)
            ucb50 = current_line(93)
            ucb49 = current_line(94)
            ucb51 = current_line(95)
            ucb67 = current_line(96)
            ucb30x = current_line(97)
            ucb15z = current_line(98)
            ucb20z = current_line(99)
            ucb69 = current_line(100)
            ucb70 = current_line(101)
            ucb8y = current_line(102)
            ucb53 = current_line(103)
            ucb21y = current_line(104)
            ucb59 = current_line(105)
            ucb73 = current_line(106)
            ucb62 = current_line(107)
            ucb63 = current_line(108)
            ucb4 = current_line(109)
            ucb5 = current_line(110)
            ucb6 = current_line(111)
            ucb7 = current_line(112)
            ucb8 = current_line(113)
            ucb8x = current_line(114)
            ucb9 = current_line(115)
            ucb64 = current_line(116)
            ubva = current_line(117)
            uitr = current_line(118)
            ucb24 = current_line(119)
            ucb56 = current_line(120)
            ucb26 = current_line(121)
            ucb27 = current_line(122)
            ucb28 = current_line(123)
            ucb45 = current_line(124)
            ucb71 = current_line(125)
            ucb54 = current_line(126)
            ucb55 = current_line(127)
            ucb25 = current_line(128)
            ucb40x = current_line(129)
            ucb72 = current_line(130)
            ucb16 = current_line(131)
            ucb23 = current_line(132)
            ucb74 = current_line(133)
            ucb75 = current_line(134)
            ucb76 = current_line(135)
            uxp3 = current_line(136)
            uxp4 = current_line(137)
        End While


        Finally
        ' Runs whether the loop ends normally or throws, so the file is released in both cases.
        csv_file_parser.Close()
        csv_file_parser.Dispose()
        End Try

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Refresh()
        ' Carriage return plus line feed. Each report line ends with two of these, which leaves a
        ' blank line between entries.
        lf = Chr(13) + Chr(10)
        zzz = ""


        Dim line0 As String = "------------------------------------------------------------------" + lf + lf
        Dim line1 As String = "                COMPANY WITH MOAT" + lf + lf
        Dim line2 As String = "File Name : " + file_name + lf + lf
        ' Gives a two-digit day, the full month name and a four-digit year.
        Dim line3 As String = "Date : " + Format(Date.Today, "dd MMMM yyyy") + lf + lf
        Dim line4 As String = "Company:      " + ucbw + lf + lf
        Dim line5 As String = "Stick No.:      " + ucbx + lf + lf
        Dim line6 As String = "Stock Exchange:      " + ucby + lf + lf
        Dim line7 As String = "Reference:      " + ucb61 + lf + lf
        Dim line8 As String = "CMP:      " + ucb1 + lf + lf

        ' The header has no separator yet; line0 is added before and after the test results below.
        zzz = line1 + line2 + line3 + line4 + line5 + line6 + line7 + line8

        Dim p1 As String = ""
        Dim p2 As String = ""
        Dim p3 As String = ""
        Dim p4 As String = ""
        Dim p5 As String = ""
        Dim p6 As String = ""
        Dim p7 As String = ""
        ' Counts the tests that pass, from 0 to 7. Each test also sets its own True or False line.
        Dim r As Integer = 0

        ' Val reads only the leading number of a string and gives 0 for blank or non-numeric text,
        ' so a missing field fails this test. With ucb1 at 250 and ucb10 at 25, the product is
        ' 6250 and the test passes. A product of exactly 5000 fails because the comparison is
        ' strict.
        If Val(ucb1) * Val(ucb10) > 5000 Then
            r = r + 1
            p1 = " MktCap > 5000:      True" + lf + lf
        Else
            p1 = " MktCap > 5000:      False" + lf + lf
        End If


        ' Strict comparison: equal values count as False.
        If Val(ucb66) > Val(ucb65) Then
            r = r + 1
            p2 = " Last one Year Return of Stock > Sensex / Nifty:      True" + lf + lf
        Else
            p2 = " Last one Year Return of Stock > Sensex / Nifty:      False" + lf + lf
        End If

        ' The bound scales with ucb55. With ucb55 at 20, ucb15y needs about 26 or more. If ucb55
        ' is negative, the bound is negative too, so a small negative ucb15y can still pass.
        If Val(ucb15y) >= 1.3 * Val(ucb55) Then
            r = r + 1
            p3 = " CAGR_Sales_5_Year > = 1.3 * CAGR_Sales_Sector_5_year:      True" + lf + lf
        Else
            p3 = " CAGR_Sales_5_Year > = 1.3 * CAGR_Sales_Sector_5_year:      False" + lf + lf
        End If

        ' A value exactly twice ucbz passes; with ucbz at 7, ucb4 must reach 14.
        If Val(ucb4) >= 2 * Val(ucbz) Then
            r = r + 1
            p4 = " ROE > = 2 * GOI_Bond:      True" + lf + lf
        Else
            p4 = " ROE > = 2 * GOI_Bond:      False" + lf + lf
        End If

        ' This uses the same bound as the previous test, applied to ucb22.
        If Val(ucb22) >= 2 * Val(ucbz) Then
            r = r + 1
            p5 = " ROCE > = 2 * GOI_Bond:      True" + lf + lf
        Else
            p5 = " ROCE > = 2 * GOI_Bond:      False" + lf + lf
        End If

        ' Uses the same 1.3 scaling as the sales test. With ucb56 at -10, the bound is -13, so a
        ' ucb12 of -12 passes.
        If Val(ucb12) >= 1.3 * Val(ucb56) Then
            r = r + 1
            p6 = " CAGR_EPS_5_Year > = 1.3 * CAGR_EPS_Sector_5_year:      True" + lf + lf
        Else
            p6 = " CAGR_EPS_5_Year > = 1.3 * CAGR_EPS_Sector_5_year:      False" + lf + lf
        End If

        ' Zero, blank or negative text all fail, since Val turns blank or non-numeric text into 0.
        If Val(ucb29) > 0 Then
            r = r + 1
            p7 = " P/FCF > 0:      True" + lf + lf
        Else
            p7 = " P/FCF > 0:      False" + lf + lf
        End If

        ' All seven tests must pass for the buy message. A score of 6 gives the same message as 0.
        If r = 7 Then
            a1 = "Total Points out of 7 = " + r.ToString + "  Company is Having Moat : BUY" + lf
        Else
            a1 = "Total Points out of 7 = " + r.ToString + "  Company is Not Having Moat." + lf
        End If

        ' Layout: header, separator, the seven result lines in test order, separator, then the
        ' score line.
        zzz = zzz + line0 + p1 + p2 + p3 + p4 + p5 + p6 + p7 + line0 + a1

        Dim note1 As String = "Note :" + lf + lf
        Dim note2 As String = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." + lf + lf
        Dim note3 As String = "If Buy, then Hold the Stock Till Value Comes Out." + lf + lf
        Dim note4 As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        Dim note5 As String = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        Dim note6 As String = "Sell if 50 dma < 200 dma." + lf + lf
        Dim note7 As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf

        Dim note8 As String = "This Criteria is suitably modified to suit available parameters." + lf

        ' zzz now holds the full report text and must be complete before the dialog opens.
        zzz = zzz + lf + line0 + note1 + note2 + note3 + note4 + note5 + note6 + note7 + note8

        ' ShowDialog blocks until Report_Form is closed, so this handler returns only after the
        ' user dismisses the report.
        Report_Form.ShowDialog()


    End Sub
End Class
