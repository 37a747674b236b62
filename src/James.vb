' Lets the user view a scored stock report for the company described in a comma-separated file. On
' load, the form reads the file named by file_name and copies fixed columns of each row into
' shared variables. Button2 checks six numeric and text criteria against those variables, builds
' the report text in zzz and opens Report_Form as a modal dialog. Button2 therefore relies on the
' load having already filled the variables. Button1 closes the form.
Imports Microsoft.VisualBasic.FileIO

Public Class James
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh() : Me.Close() : Me.Dispose() : Me.Refresh()
    End Sub

    Private Sub James_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        ' The parser is opened before the Try, so if opening fails there is nothing for the
        ' Finally block to close.
        Dim parser As TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try

        'Make sure to set delimiters before trying to read the file
        parser.Delimiters = New String() {","}
        ' Each row overwrites the same variables, so with several rows only the last row's values
        ' reach the report.
        While Not parser.EndOfData
            Dim currentRow As String() = parser.ReadFields()
            ' Columns are mapped by fixed position from 0 to 137, so every row needs at least 138
            ' fields. A shorter row throws at its first missing index, and the Finally block still
            ' closes the parser.
            ucbw = currentRow(0) : ucbx = currentRow(1) : ucby = currentRow(2)
            ucb61 = currentRow(3) : ucbz = currentRow(4) : ucb2 = currentRow(5)
            ucb3 = currentRow(6) : ucb11 = currentRow(7) : ucb1 = currentRow(8)
            ucb29 = currentRow(9) : ucb65 = currentRow(10) : ucb66 = currentRow(11)
            ubs = currentRow(12) : upl = currentRow(13) : ucf = currentRow(14) : ura = currentRow(15) : uqr = currentRow(16)
            up1bs = currentRow(17) : up1pl = currentRow(18) : up1cf = currentRow(19) : up1ra = currentRow(20) : up1qr = currentRow(21)
            up2bs = currentRow(22) : up2pl = currentRow(23) : up2cf = currentRow(24) : up2ra = currentRow(25) : up2qr = currentRow(26)
            ucb36x = currentRow(27) : ucb68 = currentRow(28) : ucb1x = currentRow(29) : ucb1y = currentRow(30)
            uhp1 = currentRow(31) : ulp1 = currentRow(32) : uhp2 = currentRow(33) : ulp2 = currentRow(34)
            uhp3 = currentRow(35) : ulp3 = currentRow(36) : uhp4 = currentRow(37) : ulp4 = currentRow(38)
            ut1 = currentRow(39) : ut2 = currentRow(40) : ut3 = currentRow(41) : ut4 = currentRow(42) : ut5 = currentRow(43)
            ut6 = currentRow(44) : ut7 = currentRow(45) : ut8 = currentRow(46) : ut9 = currentRow(47) : ucb60 = currentRow(48)
            ucb52 = currentRow(49) : uxp1 = currentRow(50) : uxp2 = currentRow(51) : ucb10 = currentRow(52)
            ucb12 = currentRow(53) : ucb13 = currentRow(54) : ucb14 = currentRow(55) : ucb15 = currentRow(56)
            ucb17 = currentRow(57) : ucb18 = currentRow(58) : ucb19 = currentRow(59) : ucb20 = currentRow(60) : ucb20x = currentRow(61)
            ucb20y = currentRow(62) : ucb21 = currentRow(63) : ucb21x = currentRow(64) : ucb22 = currentRow(65) : ucb6x = currentRow(66)
            ucb6y = currentRow(67) : ucb36 = currentRow(68) : ucb37 = currentRow(69) : ucb38 = currentRow(70) : ucb39 = currentRow(71)
            ucb30 = currentRow(72) : ucb31 = currentRow(73) : ucb32 = currentRow(74) : ucb15x = currentRow(75) : ucb13x = currentRow(76)
            ucb15y = currentRow(77) : ucb33 = currentRow(78) : ucb33x = currentRow(79) : ucb34 = currentRow(80) : ucb35 = currentRow(81)
            ucb40 = currentRow(82) : ucb41 = currentRow(83) : ucb42 = currentRow(84) : ucb43 = currentRow(85)
            ucb43x = currentRow(86) : ucb58 = currentRow(87) : ucb44 = currentRow(88) : ucb46 = currentRow(89)
            ucb47 = currentRow(90) : ucb57 = currentRow(91) : ucb48 = currentRow(92) : ucb50 = currentRow(93)
            ucb49 = currentRow(94) : ucb51 = currentRow(95) : ucb67 = currentRow(96) : ucb30x = currentRow(97)
            ucb15z = currentRow(98) : ucb20z = currentRow(99) : ucb69 = currentRow(100) : ucb70 = currentRow(101)
            ucb8y = currentRow(102) : ucb53 = currentRow(103) : ucb21y = currentRow(104) : ucb59 = currentRow(105)
            ucb73 = currentRow(106) : ucb62 = currentRow(107) : ucb63 = currentRow(108) : ucb4 = currentRow(109)
            ucb5 = currentRow(110) : ucb6 = currentRow(111) : ucb7 = currentRow(112) : ucb8 = currentRow(113)
            ucb8x = currentRow(114) : ucb9 = currentRow(115) : ucb64 = currentRow(116) : ubva = currentRow(117)
            uitr = currentRow(118) : ucb24 = currentRow(119) : ucb56 = currentRow(120) : ucb26 = currentRow(121)
            ucb27 = currentRow(122) : ucb28 = currentRow(123) : ucb45 = currentRow(124) : ucb71 = currentRow(125)
            ucb54 = currentRow(126) : ucb55 = currentRow(127) : ucb25 = currentRow(128) : ucb40x = currentRow(129)
            ucb72 = currentRow(130) : ucb16 = currentRow(131) : ucb23 = currentRow(132) : ucb74 = currentRow(133)
            ucb75 = currentRow(134) : ucb76 = currentRow(135) : uxp3 = currentRow(136) : uxp4 = currentRow(137)
        End While
        Finally
        ' This runs on both normal and failed reads, so the file handle is released either way.
        parser.Close()
        parser.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Resetting zzz means repeated clicks rebuild the report instead of appending to the
        ' previous text.
        Me.Refresh() : Me.Invalidate()
        lf = vbCrLf
        zzz = ""
        Dim _a As String = "" : Dim _b As String = "" : Dim _c As String = ""
        Dim _d As String = "" : Dim _f As String = "" : Dim _g As String = "" : Dim _h As String = "" : Dim _i As String = ""
        Dim _j As String = "" : Dim _k As String = "" : Dim _l As String = "" : Dim _m As String = "" : Dim _n As String = ""
        Dim _o As String = "" : Dim _p As String = "" : Dim _q As String = "" : Dim _r As Integer : Dim _s As String
        Dim z11 As String = "" : Dim z12 As String = "" : Dim z13 As String = ""
        Dim z14 As String = "" : Dim z15 As String = "" : Dim z16 As String = "" : Dim z17 As String = ""
        Dim z21 As String = "" : Dim z22 As String = "" : Dim z23 As String = ""
        Dim z24 As String = "" : Dim z25 As String = "" : Dim z26 As String = "" : Dim z27 As String = ""
        Dim z31 As String = "" : Dim z32 As String = "" : Dim z33 As String = ""
        Dim z34 As String = "" : Dim z35 As String = "" : Dim z36 As String = "" : Dim z37 As String = ""
        Dim z41 As String = "" : Dim z42 As String = "" : Dim z43 As String = ""
        Dim z44 As String = "" : Dim z45 As String = "" : Dim z46 As String = "" : Dim z47 As String = "" : Dim z48 As String = ""
        Dim z51 As String = "" : Dim z52 As String = ""
        Dim z53 As String = "" : Dim z54 As String = ""
        ' This separator line is placed between the header, the criteria and the notes.
        _s = "------------------------------------------------------------------" + lf + lf
        _a = "                JAMES ALTUCHER - BARGAIN STOCKS" + lf + lf
        _b = "File Name : " + file_name + lf + lf
        ' The date is written as a two-digit day, the full month name and a four-digit year.
        _c = "Date : " + Format(Date.Today, "dd MMMM yyyy") + lf + lf
        _d = "Company:      " + ucbw + lf + lf
        _f = "Stick No.:      " + ucbx + lf + lf
        _g = "Stock Exchange:      " + ucby + lf + lf
        _h = "Reference:      " + ucb61 + lf + lf
        _i = "CMP:      " + ucb1 + lf + lf
        zzz = _a + _b + _c + _d + _f + _g + _h + _i
        ' _r counts how many of the six criteria pass, so it ranges from 0 to 6.
        _r = 0
        ' Val reads leading numeric text and returns 0 for blank or non-numeric fields. For
        ' example, ucb1 "50" and ucb10 "1000" give 50000, which passes only if ucb7 is at least
        ' 50000.
        If Val(ucb1) * Val(ucb10) <= Val(ucb7) Then
            _r = _r + 1
            z11 = " Mkt Cap < = Cash:      True" + lf + lf
        Else
            z11 = " Mkt Cap < = Cash:      False" + lf + lf
        End If
        ' The test is inclusive, so "0.2" passes and "0.25" fails. A blank field gives 0 and
        ' passes.
        If Val(ucb33x) <= 0.2 Then
            _r = _r + 1
            z12 = " D/E <  = 0.2:      True" + lf + lf
        Else
            z12 = " D/E <  = 0.2:      False" + lf + lf
        End If
        ' Equal values count as a pass. If both fields are blank, both give 0, so this criterion
        ' passes.
        If Val(ucb9) >= Val(ucb7) Then
            _r = _r + 1
            z13 = " Operating Cash Flow > = Cash:      True" + lf + lf
        Else
            z13 = " Operating Cash Flow > = Cash:      False" + lf + lf
        End If

        ' The threshold is inclusive: "10" passes and "9.9" fails.
        If Val(ucb13x) >= 10 Then
            _r = _r + 1
            z14 = " Sales_G_Y/Y > = 10:      True" + lf + lf
        Else
            z14 = " Sales_G_Y/Y > = 10:      False" + lf + lf
        End If
        ' This uses the same inclusive threshold of 10 as the previous criterion, applied to
        ' ucb6x.
        If Val(ucb6x) >= 10 Then
            _r = _r + 1
            z15 = " EPS_G_Y/Y > = 10:      True" + lf + lf
        Else
            z15 = " EPS_G_Y/Y > = 10:      False" + lf + lf
        End If
        ' This is an exact string comparison, so any value other than "Buy", including a blank
        ' one, scores nothing.
        If ucb68 = "Buy" Then
            _r = _r + 1
            z16 = " Consensus Rating by 3 Brokers = Buy:      True" + lf + lf
        Else
            z16 = " Consensus Rating by 3 Brokers = Buy:      False" + lf + lf
        End If
        ' Only a full score earns the BUY line. For example, a score of 5 produces "Total Points
        ' out of 6 = 5  Not A Bargain Stock."
        If _r = 6 Then
            a1 = "Total Points out of 6 = " + _r.ToString + _
                  "  Bargain Stock : BUY" + lf
        Else
            a1 = "Total Points out of 6 = " + _r.ToString + _
                 "  Not A Bargain Stock." + lf
        End If
        ' The criteria block is framed by separators and followed by the score line, after the
        ' header already stored in zzz.
        zzz = zzz + _s + z11 + z12 + z13 + z14 + z15 + z16 + _
                  _s + a1
        _p = "Note :" + lf + lf
        _n = "Read this Valuation Report in Conjunction with Technicals." + lf + lf
        _o = "If Buy, then Hold the Stock Till Value Comes Out." + lf + lf
        _j = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        _k = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        _l = "Sell if 50 dma < 200 dma." + lf + lf
        _m = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        _q = "This Criteria is suitably modified to suit available parameters." + lf
        ' The fixed notes follow after a blank line and another separator. They do not depend on
        ' the score.
        zzz = zzz + lf + _s + _p + _n + _o + _j + _k + _l + _m + _q
        ' ShowDialog blocks this handler until the report window is closed, and zzz already holds
        ' the finished text when it opens.
        Report_Form.ShowDialog()
    End Sub

End Class
