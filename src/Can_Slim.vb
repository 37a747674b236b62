''' <summary>
''' Loads one comma-separated record from the file named by file_name into variables declared
''' outside this form, then scores it and builds a text report on request. Load must run before
''' Button2, because the scoring handler reads only the values that Load filled in. Button2 compares
''' those values against fixed thresholds and against each other, counts the checks that pass, and
''' turns the count into a rating. It concatenates everything into zzz and then opens Report_Form
''' modally. Button1 closes the form, and clicking tx clears any text selection.
''' </summary>
Public Class Can_Slim
    ''' <summary>
    ''' Close followed by Dispose releases the form and its controls. The report text in zzz and the
    ''' loaded variables are not touched here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Refresh()
        Me.Close()
        Me.Dispose()
        Refresh()
    End Sub
    
    Private Sub Can_Slim_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Refresh()
        ' The parser is opened before the Try block. If the file cannot be opened, the exception
        ' leaves Load before any reader exists, so there is nothing for Finally to close.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        ' Only a comma separates fields. Each row must therefore carry at least 138 fields,
        ' indices 0 through 137, in the fixed order assigned below.
        MyReader.Delimiters = New String() {","}
        Dim tempRow As String()
        ' Every row overwrites the same variables, so after the loop they hold the last row of the
        ' file. An empty file leaves them with whatever they held before. A row with fewer than
        ' 138 fields raises IndexOutOfRangeException partway through the assignments. Finally
        ' still closes the reader, and the exception then leaves Load.
        Do While Not MyReader.EndOfData

            tempRow = MyReader.ReadFields()
            ' Indices 0 to 3 feed the report header lines (company, number, exchange, reference),
            ' and index 8 feeds the CMP line. Every value is stored as raw text and converted with
            ' Val only when it is scored.
            ucbw = tempRow(0)
            ucbx = tempRow(1)
            ucby = tempRow(2)
            ucb61 = tempRow(3)
            ucbz = tempRow(4)
            ucb2 = tempRow(5)
            ucb3 = tempRow(6)
            ucb11 = tempRow(7)
            ucb1 = tempRow(8)
            ucb29 = tempRow(9)
            ucb65 = tempRow(10)
            ucb66 = tempRow(11)
            ubs = tempRow(12)
            upl = tempRow(13)
            ucf = tempRow(14)
            ura = tempRow(15)
            uqr = tempRow(16)
            up1bs = tempRow(17)
            up1pl = tempRow(18)
            up1cf = tempRow(19)
            up1ra = tempRow(20)
            up1qr = tempRow(21)
            up2bs = tempRow(22)
            up2pl = tempRow(23)
            up2cf = tempRow(24)
            up2ra = tempRow(25)
            up2qr = tempRow(26)
            ucb36x = tempRow(27)
            ucb68 = tempRow(28)
            ucb1x = tempRow(29)
            ucb1y = tempRow(30)
            uhp1 = tempRow(31)
            ulp1 = tempRow(32)
            uhp2 = tempRow(33)
            ulp2 = tempRow(34)
            uhp3 = tempRow(35)
            ulp3 = tempRow(36)
            uhp4 = tempRow(37)
            ulp4 = tempRow(38)
            ut1 = tempRow(39)
            ut2 = tempRow(40)
            ut3 = tempRow(41)
            ut4 = tempRow(42)
            ut5 = tempRow(43)
            ut6 = tempRow(44)
            ut7 = tempRow(45)
            ut8 = tempRow(46)
            ut9 = tempRow(47)
            ucb60 = tempRow(48)
            ucb52 = tempRow(49)
            uxp1 = tempRow(50)
            uxp2 = tempRow(51)
            ucb10 = tempRow(52)
            ucb12 = tempRow(53)
            ucb13 = tempRow(54)
            ucb14 = tempRow(55)
            ucb15 = tempRow(56)
            ucb17 = tempRow(57)
            ucb18 = tempRow(58)
            ucb19 = tempRow(59)
            ucb20 = tempRow(60)
            ucb20x = tempRow(61)
            ucb20y = tempRow(62)
            ucb21 = tempRow(63)
            ucb21x = tempRow(64)
            ucb22 = tempRow(65)
            ucb6x = tempRow(66)
            ucb6y = tempRow(67)
            ucb36 = tempRow(68)
            ucb37 = tempRow(69)
            ucb38 = tempRow(70)
            ucb39 = tempRow(71)
            ucb30 = tempRow(72)
            ucb31 = tempRow(73)
            ucb32 = tempRow(74)
            ucb15x = tempRow(75)
            ucb13x = tempRow(76)
            ucb15y = tempRow(77)
            ucb33 = tempRow(78)
            ucb33x = tempRow(79)
            ucb34 = tempRow(80)
            ucb35 = tempRow(81)
            ucb40 = tempRow(82)
            ucb41 = tempRow(83)
            ucb42 = tempRow(84)
            ucb43 = tempRow(85)
            ucb43x = tempRow(86)
            ucb58 = tempRow(87)
            ucb44 = tempRow(88)
            ucb46 = tempRow(89)
            ucb47 = tempRow(90)
            ucb57 = tempRow(91)
            ucb48 = tempRow(92)
            ucb50 = tempRow(93)
            ucb49 = tempRow(94)
            ucb51 = tempRow(95)
            ucb67 = tempRow(96)
            ucb30x = tempRow(97)
            ucb15z = tempRow(98)
            ucb20z = tempRow(99)
            ucb69 = tempRow(100)
            ucb70 = tempRow(101)
            ucb8y = tempRow(102)
            ucb53 = tempRow(103)
            ucb21y = tempRow(104)
            ucb59 = tempRow(105)
            ucb73 = tempRow(106)
            ucb62 = tempRow(107)
            ucb63 = tempRow(108)
            ucb4 = tempRow(109)
            ucb5 = tempRow(110)
            ucb6 = tempRow(111)
            ucb7 = tempRow(112)
            ucb8 = tempRow(113)
            ucb8x = tempRow(114)
            ucb9 = tempRow(115)
            ucb64 = tempRow(116)
            ubva = tempRow(117)
            uitr = tempRow(118)
            ucb24 = tempRow(119)
            ucb56 = tempRow(120)
            ucb26 = tempRow(121)
            ucb27 = tempRow(122)
            ucb28 = tempRow(123)
            ucb45 = tempRow(124)
            ucb71 = tempRow(125)
            ucb54 = tempRow(126)
            ucb55 = tempRow(127)
            ucb25 = tempRow(128)
            ucb40x = tempRow(129)
            ucb72 = tempRow(130)
            ucb16 = tempRow(131)
            ucb23 = tempRow(132)
            ucb74 = tempRow(133)
            ucb75 = tempRow(134)
            ucb76 = tempRow(135)
            uxp3 = tempRow(136)
            uxp4 = tempRow(137)
        Loop
        Finally
        ' This runs on normal completion and on any exception inside the loop, so the file handle
        ' is released either way.
        MyReader.Close()
        MyReader.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Refresh()

        ' zzz is reset on each click, so pressing Button2 again rebuilds the report instead of
        ' appending to the previous one.
        lf = vbCrLf
        zzz = ""

        Dim b0, a0, a2, a3, a4, a5, a6, a7, a8 As String
        Dim b1, b2, b3, b4, b5, b51, b6, b7, b8, b9, b10 As String
        Dim b11, b12, b13, b14, b15, b16 As String
        Dim b6_ans, b6x_ans As String
        Dim b6z_ans, b60_ans, b61_ans, b62_ans, b67_ans, b68_ans As String
        Dim b12_ans_1, b12_ans_2, b12_ans_3, b12_ans_4, b12_ans_5, b13_ans, b4_ans As String
        Dim b13x_ans_1, b13x_ans_2, b13x_ans_3, b13x_ans_4 As String

        Dim p1, p2, p3 As String
        Dim point As Integer

        b0 = "------------------------------------------------------------------" & lf & lf
        p1 = ""
        p2 = ""
        p3 = ""
        b6_ans = ""
        b6x_ans = ""
        b6z_ans = ""
        b60_ans = ""
        b61_ans = ""
        b62_ans = ""
        b67_ans = ""
        b68_ans = ""
        b13_ans = ""
        b4_ans = ""
        b12_ans_1 = ""
        b12_ans_2 = ""
        b12_ans_3 = ""
        b12_ans_4 = ""
        b12_ans_5 = ""
        b13x_ans_1 = ""
        b13x_ans_2 = ""
        b13x_ans_3 = ""
        b13x_ans_4 = ""
        ' The header is assembled first so the date, file name and record identity sit above the
        ' scored checks.
        a0 = "                WILLIAM O'NEILL - CAN SLIM CRITERIA" & lf & lf
        a2 = "File Name : " & file_name & lf & lf
        ' Date.Today is formatted as day, full month name and year, with the month name taken from
        ' the current culture.
        a3 = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        a4 = "Company:      " & ucbw & lf & lf
        a5 = "Stick No.:      " & ucbx & lf & lf
        a6 = "Stock Exchange:      " & ucby & lf & lf
        a7 = "Reference:      " & ucb61 & lf & lf
        a8 = "CMP:      " & ucb1 & lf & lf
        zzz = a0 & a2 & a3 & a4 & a5 & a6 & a7 & a8
        '-----------------------------------------------
        point = 0

        ' Val reads only the leading numeric part of the text. A blank or non-numeric field gives
        ' 0 and fails a "> 15" test, while "18.5%" gives 18.5 and passes. Each comparison is
        ' strict, so exactly 15 fails.
        If Val(ucb6y) > 15 Then
            point = point + 1
            b6_ans = "EPS_Q_G > 15 %:      True" & lf & lf
        Else
            b6_ans = "EPS_Q_G > 15 %:      False" & lf & lf
        End If

        If Val(ucb6x) > 15 Then
            point = point + 1
            p1 = "EPS_G_Y/Y > 15 %:      True" & lf & lf
        Else
            p1 = "EPS_G_Y/Y > 15 %:      False" & lf & lf
        End If

        ' This compares two fields rather than a field and a constant. When both are blank, Val
        ' gives 0 > 0, which is False, so missing data never earns the point.
        If Val(ucb6x) > Val(ucb12) Then
            point = point + 1
            b6x_ans = "EPS_G_Y/Y > CAGR_EPS_5_Yr:      True" & lf & lf
        Else
            b6x_ans = "EPS_G_Y/Y > CAGR_EPS_5_Yr:      False" & lf & lf
        End If

        If Val(ucb6x) > Val(ucb24) Then
            point = point + 1
            b6z_ans = "EPS_G_Y/Y > EPS_G_Sector_Y/Y:      True" & lf & lf
        Else
            b6z_ans = "EPS_G_Y/Y > EPS_G_Sector_Y/Y:      False" & lf & lf
        End If

        If Val(ucb12) > Val(ucb56) Then
            point = point + 1
            b60_ans = "CAGR_EPS_5_Yr > CAGR_EPS_5_Yr_Sector:      True" & lf & lf
        Else
            b60_ans = "CAGR_EPS_5_Yr > CAGR_EPS_5_Yr_Sector:      False" & lf & lf
        End If

        ' Here ucb36x is scored against ucb6, the same field that the 1.2 times multiple check
        ' further down also uses as its base.
        If Val(ucb36x) > Val(ucb6) Then
            point = point + 1
            b61_ans = "Consensus EPS_Next_3_Year > EPS_Trailing_12_Month:      True" & lf & lf
        Else
            b61_ans = "Consensus EPS_Next_3_Year > EPS_Trailing_12_Month:      False" & lf & lf
        End If

        If Val(ucb15x) > 15 Then
            point = point + 1
            b62_ans = "Sales_Q_G > 15 %:      True" & lf & lf
        Else
            b62_ans = "Sales_Q_G > 15 %:      False" & lf & lf
        End If

        If Val(ucb13x) > 15 Then
            point = point + 1
            p2 = "Sales_G_Y/Y > 15 %:      True" & lf & lf
        Else
            p2 = "Sales_G_Y/Y > 15 %:      False" & lf & lf
        End If

        If Val(ucb13x) > Val(ucb15y) Then
            point = point + 1
            p3 = "Sales_G_Y/Y > CAGR_Sales_5_Yr:      True" & lf & lf
        Else
            p3 = "Sales_G_Y/Y > CAGR_Sales_5_Yr:      False" & lf & lf
        End If


        If Val(ucb13x) > Val(ucb54) Then
            point = point + 1
            b12_ans_1 = "Sales_G_Y/Y > Sales_G_Sector_Y/Y:      True" & lf & lf
        Else
            b12_ans_1 = "Sales_G_Y/Y > Sales_G_Sector_Y/Y:      False" & lf & lf
        End If

        If Val(ucb15y) > Val(ucb55) Then
            point = point + 1
            b12_ans_2 = "CAGR_Sales_5_Yr > CAGR_Sales_5_Yr_Sector:      True" & lf & lf
        Else
            b12_ans_2 = "CAGR_Sales_5_Yr > CAGR_Sales_5_Yr_Sector:      False" & lf & lf
        End If

        If Val(ucb6x) > Val(ucb13x) Then
            point = point + 1
            b12_ans_3 = "EPS_G_Y/Y > Sales_G_Y/Y:      True" & lf & lf
        Else
            b12_ans_3 = "EPS_G_Y/Y > Sales_G_Y/Y:      False" & lf & lf
        End If

        If Val(ucb12) > Val(ucb15y) Then
            point = point + 1
            b12_ans_4 = "CAGR_EPS_5_Yr > CAGR_Sales_5_Yr:      True" & lf & lf
        Else
            b12_ans_4 = "CAGR_EPS_5_Yr > CAGR_Sales_5_Yr:      False" & lf & lf
        End If

        ' The threshold is scaled from another field. If ucb6 is "10", the bar is 12, so a ucb67
        ' of "12" fails because the test is strict, and "12.5" passes. A blank ucb6 makes the bar
        ' 0, so any positive ucb67 passes.
        If Val(ucb67) > (1.2 * Val(ucb6)) Then
            point = point + 1
            b12_ans_5 = "CPS > 1.2 * EPS:      True" & lf & lf
        Else
            b12_ans_5 = "CPS > 1.2 * EPS:      False" & lf & lf
        End If

        If Val(ucb4) > 15 Then
            point = point + 1
            b4_ans = "ROE > 15 %:      True" & lf & lf
        Else
            b4_ans = "ROE > 15 %:      False" & lf & lf
        End If

        ' This is the only check that passes on a non-positive value. A blank or non-numeric ucb33
        ' becomes 0 under Val and therefore earns the point.
        If Val(ucb33) <= 0 Then
            point = point + 1
            b13x_ans_1 = "Decrease in D/E Ratio Y/Y:      True" & lf & lf
        Else
            b13x_ans_1 = "Decrease in D/E Ratio Y/Y:      False" & lf & lf
        End If

        ' The five bands cover every possible count with no gaps or overlaps: 0–8 Poor, 9–10
        ' Average, 11–12 Good, 13–14 Very Good, 15–16 Excellent. So exactly one assignment to a1
        ' runs. For example, 11 passed checks fails the first two bands and sets "Good - Buy".
        If point <= 8 Then
            a1 = "Total Points out of 16 = " & point.ToString & "  Rating : Poor - Avoid." & lf
        End If
        If point > 8 And point <= 10 Then
            a1 = "Total Points out of 16 = " & point.ToString & "  Rating : Average - Hold." & lf
        End If
        If point > 10 And point <= 12 Then
            a1 = "Total Points out of 16 = " & point.ToString & "  Rating : Good - Buy." & lf
        End If
        If point > 12 And point <= 14 Then
            a1 = "Total Points out of 16 = " & point.ToString & "  Rating : Very Good - Buy." & lf
        End If

        If point > 14 Then
            a1 = "Total Points out of 16 = " & point.ToString & "  Rating : Excellent - Buy." & lf
        End If
        ' Result lines are appended in the same order the checks were evaluated. The second
        ' separator and the rating line a1 follow them, so the total appears after all sixteen
        ' results.
        zzz = zzz & b0 & b6_ans & p1 & b6x_ans & b6z_ans & b60_ans & b61_ans & b62_ans & p2 & p3 & b12_ans_1 & b12_ans_2 & b12_ans_3
        zzz = zzz & b12_ans_4 & b12_ans_5 & b4_ans & b13x_ans_1 & b0 & a1
        '-------------------------------------------
        'Note----------------------------------
        b10 = "Note :" & lf & lf
        b7 = "Read this Valuation Report in Conjunction with Technicals." & lf & lf
        b8 = "Buy only if Trend is Up." & lf & lf
        b1 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        b2 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        b3 = "Sell if 50 dma < 200 dma." & lf & lf
        b5 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        b51 = "This Criteria is suitably modified to suit available parameters." & lf
        ' The fixed advisory notes are appended after another separator and are the same for every
        ' record.
        zzz = zzz & lf & b0 & b10 & b7 & b8 & b1 & b2 & b3 & b5 & b51
        ' ShowDialog blocks this handler until the report form is closed. zzz is fully built
        ' before the form opens.
        Report_Form.ShowDialog()
    End Sub
    
    Private Sub tx_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        ' Setting the selection length to 0 at the current SelectionStart removes any highlighted
        ' text after a click while keeping the caret where it was.
        tx.Select(tx.SelectionStart, 0)

    End Sub
End Class
