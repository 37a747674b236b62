''' <summary>
''' A form that loads one comma-delimited file into named variables when it opens, then on request
''' scores them against six growth tests and builds a text report. Load must run before Button2,
''' because the report reads only the values the loop stored. Each row overwrites the same
''' variables, so with several rows the report uses the last row. Button2 gathers the whole report
''' into zzz and then opens Report_Form as a modal dialog. Button1 closes the form, and clicking in
''' tx clears any text selection.
''' </summary>
Public Class Philip

    ''' <summary>
    ''' Closes the form and releases its resources. The Refresh calls only repaint and do not affect
    ''' any stored values.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Refresh()
        Close()
        Dispose()
        Refresh()
    End Sub

    ''' <summary>
    ''' Fills 138 variables from columns 0 to 137 of each row. An empty file skips the loop, so the
    ''' variables keep whatever values they held before.
    ''' </summary>
    Private Sub Philip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Refresh()
        Dim currentrow As String()

        ' file_name must name an existing comma-delimited file. The parser is closed when the
        ' loop ends, whether it reaches the end of the data or a row fails.
        Dim parser As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try

        ' Only the comma splits fields. TextFieldParser treats quoted fields as enclosed by
        ' default, so a comma inside quotes stays within its field.
        parser.Delimiters = New String() {","}
        While Not (parser.EndOfData)

            ' Each call returns the next row's fields as an array of strings, in file order.
            currentrow = parser.ReadFields()

            ' Columns map to variables by position alone, so the file's column order must match
            ' this sequence. A row with fewer than 138 fields throws IndexOutOfRangeException when
            ' a missing index is read, and the load stops there. Fields past index 137 are
            ' ignored.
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
        parser.Close()
        parser.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the whole report as text from the variables filled by Load. Resetting zzz first means
    ''' a second click starts a fresh report instead of adding to the old one.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        lf = vbNewLine
        zzz = ""
        Dim a, b, c, d, f, g, h, i, j, k, l, m, n, o, p, q, z, z1, z2, z3, z4, z5, z6, z7, z8, z9, a2, a3, a4, a5, a6, a7, a8, a9, npm, pgro, sgyy, cagr, peg, total_points, v, w, x As String
        npm = ""
        pgro = ""
        sgyy = ""
        peg = ""
        cagr = ""
        total_points = ""
        v = ""
        w = ""
        x = ""
        Dim y As Integer

        z = ""
        z1 = ""
        z2 = ""
        z3 = ""
        z4 = ""
        z5 = ""
        z6 = ""
        z7 = ""
        z8 = ""
        z9 = ""
        a2 = ""
        a3 = ""
        a4 = ""
        a5 = ""
        a6 = ""
        a7 = ""
        a8 = ""
        a9 = ""

        Dim peg1 As Double


        ' Separator line placed between the header, the tests, the total and the notes.
        b = "------------------------------------------------------------------" & lf & lf
        c = "                PHILIP FISHER GROWTH STOCK" & lf & lf

        d = "File Name : " & file_name & lf & lf

        ' Produces a two-digit day, the full month name and a four-digit year.
        f = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf

        g = "Company:      " & ucbw & lf & lf
        h = "Stick No.:      " & ucbx & lf & lf
        i = "Stock Exchange:      " & ucby & lf & lf
        j = "Reference:      " & ucb61 & lf & lf
        k = "CMP:      " & ucb1 & lf & lf

        ' The header is complete at this point and holds no separator line.
        zzz = c & d & f & g & h & i & j & k

        ' y counts the tests that pass, from 0 to 6.
        y = 0

        ' Val reads the leading number of the text and gives 0 when there is none, so "12.5%"
        ' becomes 12.5 and "abc" becomes 0. Every comparison is strictly greater, so equal values
        ' fail: ucb20 = 15 and ucb20x = 15 gives False.
        If Val(ucb20) > Val(ucb20x) Then
            y = y + 1
            npm = " NPM > NPM_Last_Year:      True" & lf & lf
        Else
            npm = " NPM > NPM_Last_Year:      False" & lf & lf
        End If

        If Val(ucb20) > Val(ucb20y) Then
            y = y + 1
            pgro = " NPM > NPM_Last_2_Year:      True" & lf & lf
        Else
            pgro = " NPM > NPM_Last_2_Year:      False" & lf & lf
        End If

        ' Sales growth must be strictly positive. A blank or non-numeric field reads as 0 and
        ' fails.
        If Val(ucb13x) > 0 Then
            y = y + 1
            sgyy = " Sales_G_Y/Y > 0:      True" & lf & lf
        Else
            sgyy = " Sales_G_Y/Y > 0:      False" & lf & lf
        End If

        If Val(ucb15y) > 0 Then
            y = y + 1
            cagr = " CAGR_Sales_5_Year > 0:      True" & lf & lf
        Else
            cagr = " CAGR_Sales_5_Year > 0:      False" & lf & lf
        End If

        ' Growth must beat the five-year rate. For example, ucb13x = 20 and ucb15y = 12 passes,
        ' while 12 against 12 fails.
        If Val(ucb13x) > Val(ucb15y) Then
            y = y + 1
            v = " Sales_G_Y/Y  > CAGR_Sales_5_Year:      True" & lf & lf
        Else
            v = " Sales_G_Y/Y  > CAGR_Sales_5_Year:      False" & lf & lf
        End If

        ' Price is divided by ucb6, then by ucb6x. For example, 100 / 10 = 10, then 10 / 25 = 0.4,
        ' which passes. These are Double divisions, so a zero divisor gives Infinity or NaN
        ' instead of an exception, and both fail the test. A negative divisor gives a
        ' negative ratio, which fails.
        peg1 = Val(ucb1) / Val(ucb6)
        peg1 = peg1 / Val(ucb6x)
        ' Both bounds are strict. 100 / 10 / 20 = 0.5 fails, and a ratio of exactly 0 fails as
        ' well.
        If peg1 > 0 AndAlso peg1 < 0.5 Then
            y = y + 1
            peg = " PEG < 0.5:      True" & lf & lf
        Else
            peg = " PEG < 0.5:      False" & lf & lf
        End If

        ' BUY appears only when all six tests pass. A score of 5 still reports "Not A Growth
        ' Stock".
        If y = 6 Then
            a1 = "Total Points out of 6 = " & y.ToString & "  Fisher Growth Stock : BUY" & lf
        Else
            a1 = "Total Points out of 6 = " & y.ToString & "  Not A Growth Stock." & lf
        End If

        ' The report reads in this order: header, separator, the six test lines, separator, then
        ' the total line.
        zzz = zzz & b & npm & pgro & sgyy & cagr & v & peg & b & a1

        a2 = "Note :" & lf & lf

        a3 = "Read this Valuation Report in Conjunction with Technicals." & lf & lf
        a4 = "Buy only if Trend is Up." & lf & lf
        a5 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        a6 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        a7 = "Sell if 50 dma < 200 dma." & lf & lf
        a8 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        a9 = "This Criteria is suitably modified to suit available parameters." & lf

        ' The notes are fixed text, added after a blank line and a separator whatever the score.
        zzz = zzz & lf & b & a2 & a3 & a4 & a5 & a6 & a7 & a8 & a9

        ' The dialog is modal, so this handler waits until Report_Form closes. zzz is fully built
        ' before the dialog opens.
        Report_Form.ShowDialog()

    End Sub

    ''' <summary>
    ''' Sets the selection length to zero at the current caret position, so a click leaves no text
    ''' highlighted in tx.
    ''' </summary>
    Private Sub tx_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        tx.Select(tx.SelectionStart, 0)
    End Sub
End Class
