''' <summary>
''' Loads rows of comma-separated stock figures into shared variables when the form opens, then on
''' request scores them against eight value checks and assembles a plain-text report. Load must run
''' before Button2, because the scoring reads only the shared fields that Load fills from the file
''' named by file_name. Every check reads those strings through Val, so text that does not start
''' with a number counts as zero. The report text accumulates in zzz, and the report form is then
''' opened modally. Button1 closes this form, and a click in tx collapses any text selection.
''' </summary>
Public Class Templeton

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Reads the file named by file_name, splitting on commas. Every row overwrites the same shared
    ''' fields, so after the loop they hold the last row's values, and an empty file leaves them as
    ''' they were.
    ''' </summary>
    Private Sub Templeton_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        '-------------------------------------------------------------

        Dim parser As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Dim currentRow As String()
        parser.Delimiters = New String() {","}
        Try

        ' Each row must have at least 138 fields, indexes 0 to 137. A shorter row throws
        ' IndexOutOfRangeException part way through, leaving that row's earlier fields already
        ' assigned, and the exception leaves the handler.
        While Not parser.EndOfData
            currentRow = parser.ReadFields
            ' Fields are taken by position, not by header, so inserting or reordering a column in
            ' the file shifts every later assignment; from index 27 on, the mapping to names does
            ' not follow their numbering.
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
        End While

        Finally
        ' Runs even when a row throws, so the file handle is released; the parser is opened before
        ' Try, so a failure to open never reaches this block.
        parser.Close()
        parser.Dispose()
        End Try

        '-------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Scores the loaded figures on eight checks, one point per pass, and builds the report text in
    ''' zzz before opening the report form with ShowDialog, which blocks until that form closes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim st1, st2, st3, st4, st5, st6, st7, st8, st9, st10, st11, st12, st13, st14, st15, st16 As String
        Dim an1, an2, an3, an4, an5, an6, an7, an8, an9, an10 As Double
        Dim n1 As Integer
        Dim n2 As Double

        Dim c1, c2, c3, c4, c5, c6, c7, c8 As String

        Dim d1, d2, d3, d4, d5, d6, d7, d8 As String
        Dim e1, e2, e3, e4, e5, e6, e7, e8 As String
        Dim f1, f2, f3, f4, f5, f6, f7, f8 As String
        Dim g1, g2, g3, g4, g5, g6, g7, g8 As String
        Dim h1, h2, h3, h4, h5, h6, h7, h8 As String
        Dim h9, h10, h11, h12, h13, h14, h15, h16 As String
        Dim i1, i2, i3, i4, i5, i6, i7, i8 As String
        Dim j1, j2, j3 As String
        '--------------------
        lf = vbNewLine
        ' Cleared so each click starts a fresh report instead of appending to the previous one.
        zzz = ""

        st1 = "------------------------------------------------------------------" & lf & lf
        st2 = "                JOHN TEMPLETON - BARGAIN SCRIPT" & lf & lf
        st3 = "File Name : " & file_name & lf & lf
        ' Formatted as a two-digit day, full month name and four-digit year in the current
        ' culture.
        st4 = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        st5 = "Company:      " & ucbw & lf & lf

        st6 = "Stick No.:      " & ucbx & lf & lf
        st7 = "Stock Exchange:      " & ucby & lf & lf
        st8 = "Reference:      " & ucb61 & lf & lf
        st9 = "CMP:      " & ucb1 & lf & lf
        ' The header leaves out the divider st1; the score block that follows is framed by st1
        ' before c1 and again before the total.
        zzz = st2 & st3 & st4 & st5 & st6 & st7 & st8 & st9

        '----------------------
        n1 = 0

        '1
        ' P / B < 0.6
        '-------------------------------------------------------------------
        an1 = Val(ucb1) / Val(ubva)
        ' Price-to-book check: ucb1 = 30 and ubva = 60 give 0.5, which scores. If ubva is zero or
        ' blank, Val gives 0 and the Double division yields Infinity, or NaN when ucb1 is also
        ' zero; neither compares as below 0.6, so no point is given.
        If (an1 < 0.6) Then
            n1 = n1 + 1
            c1 = " P / B < 0.6:      True" & lf & lf
        Else
            c1 = " P / B < 0.6:      False" & lf & lf
        End If
        '-------------------------------------------------------------------

        '------------------------------------------------------------
        ' 2 : P_E < 5_Year_Average_P_E
        an2 = 0.5 * (Val(ucb1x) + Val(ucb1y)) / Val(ucb6)
        ' Each of the five terms is the midpoint of two values, the mean of ucb1x and ucb1y or of
        ' a uhp/ulp pair, divided by its own divisor; high 110 and low 90 over 10 give 10. The
        ' five terms are then averaged with equal weight.
        an3 = 0.5 * (Val(uhp1) + Val(ulp1)) / Val(ucb36)
        an4 = 0.5 * (Val(uhp2) + Val(ulp2)) / Val(ucb37)
        an5 = 0.5 * (Val(uhp3) + Val(ulp3)) / Val(ucb38)
        an6 = 0.5 * (Val(uhp4) + Val(ulp4)) / Val(ucb39)
        n2 = (an2 + an3 + an4 + an5 + an6) / 5D

        ' Only the average is rounded to two decimals; the current ratio below is compared
        ' unrounded. For example, terms of 10, 12, 8, 9 and 11 give 10.00, and ucb1 = 95 over ucb6
        ' = 10 gives 9.5, which scores.
        n2 = Math.Round(n2, 2)
        'Averaging
        an1 = Val(ucb1) / Val(ucb6)     'cmp / last yr eps
        ' ucb6 is the divisor both here and in the first averaged term, so a zero there makes both
        ' sides Infinity or NaN and the comparison is False.
        If (an1 < n2) Then
            n1 = n1 + 1
            c2 = " P/E < P/E_5_Year_Average:      True" & lf & lf
        Else
            c2 = " P/E < P/E_5_Year_Average:      False" & lf & lf
        End If
        '--------------------------------------------------------------------

        '3 : EPS_G_Y / Y > 0
        If (Val(ucb6x) > 0) Then
            ' Checks three to eight are plain sign or threshold tests on single fields; zero
            ' counts as a fail in all of them except check seven.
            n1 = n1 + 1
            c3 = " EPS_G_Y/Y > 0:      True" & lf & lf
        Else
            c3 = " EPS_G_Y/Y > 0:      False" & lf & lf
        End If

        '4 :CAGR_EPS_5_year > 0
        If (Val(ucb12) > 0) Then
            n1 = n1 + 1
            c4 = " CAGR_EPS_5_year > 0:      True" & lf & lf
        Else
            c4 = " CAGR_EPS_5_year > 0:      False" & lf & lf
        End If
        '5 : OPM > 0
        If (Val(ucb21) > 0) Then
            n1 = n1 + 1
            c5 = " OPM > 0:      True" & lf & lf
        Else
            c5 = " OPM > 0:      False" & lf & lf
        End If
        '6 :OPM > OPM_Sector
        If (Val(ucb21) > Val(ucb74)) Then
            ' Strict greater-than: a value equal to the sector figure in ucb74 earns no point.
            n1 = n1 + 1
            c6 = " OPM > OPM_Sector:      True" & lf & lf
        Else
            c6 = " OPM > OPM_Sector:      False" & lf & lf
        End If

        '7 : D_E_Growth < = 0 
        If (Val(ucb33) <= 0) Then
            ' The only check that scores on a non-positive value, so blank or non-numeric text in
            ' ucb33, read as 0 by Val, earns the point.
            n1 = n1 + 1
            c7 = " D/E_Growth < =  0:      True" & lf & lf
        Else
            c7 = " D/E_Growth < =  0:      False" & lf & lf
        End If

        '8 :CAGR_ROA_5_year > 0
        If (Val(ucb34) > 0) Then
            n1 = n1 + 1
            c8 = " CAGR_ROA_5_year > 0:      True" & lf & lf
        Else
            c8 = " CAGR_ROA_5_year > 0:      False" & lf & lf
        End If

        'End Result
        If (n1 = 8) Then
            ' Only a full eight out of eight earns the buy label; seven or fewer all get the same
            ' not-a-bargain line, with the count shown either way.
            a1 = "Total Points out of 8 = " & n1.ToString & "  Excellent Bargain Stock : BUY" & lf
        Else
            a1 = "Total Points out of 8 = " & n1.ToString & "  Not A John Templeton Bargain Stock." & lf
        End If

        '------------------------------------------
        zzz = zzz & st1 & c1 & c2 & c3 & c4 & c5 & c6 & c7 & c8 & st1 & a1
        '------------------------------------------
        st10 = "Note :" & lf & lf
        st13 = "Read this Valuation Report in Conjunction with Technicals." & lf & lf
        st14 = "Buy only if Trend is Up." & lf & lf
        st11 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        st12 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        j1 = "Sell if 50 dma < 200 dma." & lf & lf
        j2 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        j3 = "This Criteria is suitably modified to suit available parameters." & lf

        ' Appended after a blank line and a divider; the notes follow the order written here, so
        ' st13 and st14 come before st11 and st12.
        zzz = zzz & lf & st1 & st10 & st13 & st14 & st11 & st12 & j1 & j2 & j3
        '---------------------------

        Report_Form.ShowDialog()

    End Sub

    Private Sub tx_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        ' Sets the selection length to zero at its current start, leaving the caret where the
        ' selection began, so a click does not leave text highlighted.
        tx.Select(tx.SelectionStart, 0)
    End Sub

End Class
