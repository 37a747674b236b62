''' <summary>
''' Loads the values of one comma-separated file, named by file_name, into shared fields when the
''' form opens, then builds a plain-text scoring report from them on request. Super_Load runs first
''' and fills the fields by column position, so Button2_Click only sees data once loading has
''' finished without error. Button2_Click tests six conditions against those fields and counts how
''' many hold. It then writes a header, one True/False line per test, the total and a block of fixed
''' notes into zzz before opening Report_Form as a modal dialog.
''' </summary>
Public Class Super

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Close ends the form's display and Dispose then releases its resources; none of the
        ' loaded values are written back anywhere.
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub Super_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        ' The parser opens file_name during Load, so file_name must already name a readable file
        ' by the time the form is first shown.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Dim currentRow As String()
        Try
        ' Fields are split on commas only.
        MyReader.Delimiters = New String() {","}
        ' Each row overwrites the same fields, so after the loop they hold the last row's values;
        ' an empty file leaves them as they were before loading.
        While Not MyReader.EndOfData
            currentRow = MyReader.ReadFields()
            ' Columns map to fields by fixed position, 0 through 137, so every row needs at least
            ' 138 fields; a shorter row raises IndexOutOfRangeException at the first missing
            ' index, after the earlier columns have already been assigned.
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
            ' Any columns after index 137 are read by ReadFields but not kept.
            uxp4 = currentRow(137)
        End While
        Finally
        ' The Finally block closes the parser whether the loop ends normally or a short row
        ' throws, and the exception then leaves Super_Load.
        MyReader.Close()
        MyReader.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' lf ends every report line, and zzz is cleared first so a second click rebuilds the
        ' report instead of appending to the previous one.
        lf = vbCrLf
        zzz = ""
        Dim x1, x2, x3, x4, x5, x6, x7, x8, x9, x10, x11, x12, x13, x14, x15, x16, x17 As String
        Dim str1 As String = ""
        Dim tot As Integer
        Dim daa As String
        '
        Dim str2, str3, str4, str5, str6, str7 As String
        Dim str8 As String = ""
        '
        Dim str9, str10, str11, str12, str13, str14, str15, str16, str17, str18, str19 As String
        Dim str20 As String = ""
        Dim str21 As String = ""
        Dim str22 As String = ""
        Dim str23 As String = ""
        '
        Dim str24, str25, str26, str27, str28, str29, str30, str31, str32, str33, str34, str35, str36, str37, str38, str39, str40 As String
        str33 = ""
        str34 = ""
        Dim str41 As String = ""
        Dim str42 As String = ""
        Dim str43 As String = ""
        Dim str44, str45, str46 As String
        str24 = ""
        str25 = ""
        str26 = ""
        str27 = ""
        str28 = ""
        str29 = ""
        str30 = ""
        str31 = ""
        str32 = ""
        str33 = ""
        str34 = ""
        str35 = ""
        str36 = ""
        str37 = ""
        str38 = ""
        str39 = ""
        str40 = ""
        str44 = ""
        str45 = ""
        str46 = ""



        ' x17 is the dashed separator placed before and after the six test lines and again before
        ' the notes.
        x17 = "------------------------------------------------------------------" + lf + lf
        x1 = "                KENNETH FISHER - LONG TERM SUPER STOCKS" + lf + lf
        x2 = "File Name : " + file_name + lf + lf
        ' The format string asks for MMMM, so the month appears as its full name in the current
        ' culture.
        x3 = "Date : " + Format(Date.Today, "dd MMMM yyyy") + lf + lf
        x4 = "Company:      " + ucbw + lf + lf
        x5 = "Stick No.:      " + ucbx + lf + lf
        x6 = "Stock Exchange:      " + ucby + lf + lf
        x7 = "Reference:      " + ucb61 + lf + lf
        ' Header fields go into the report as raw text from the file, without any Val conversion.
        x8 = "CMP:      " + ucb1 + lf + lf
        '
        zzz = x1 + x2 + x3 + x4 + x5 + x6 + x7 + x8
        '
        tot = 0
        '
        If Val(ucb1) * Val(ucb10) / Val(ucb13) <= 0.75 Then
            ' Val turns each text field into a Double, reading only its leading number and giving
            ' 0 for blank text. The product of ucb1 and ucb10 is divided by ucb13: with 120, 50
            ' and 10000 the ratio is 0.6 and scores a point. If ucb13 is 0, a positive product
            ' gives Infinity and an all-zero case gives NaN, and both fail the test.
            tot += 1
            str1 = " P/S < = 0.75:      True" + lf + lf
        Else
            str1 = " P/S < = 0.75:      False" + lf + lf
        End If
        '
        If Val(ucb20) > Val(ucb20x) Then
            ' ucb20 must be strictly greater than ucb20x; equal values such as 12 and 12 score
            ' nothing, while 12.5 against 12 scores.
            tot += 1
            str2 = " NPM > NPM_Last_year:      True" + lf + lf
        Else
            str2 = " NPM > NPM_Last_year:      False" + lf + lf
        End If
        '
        If Val(ucb20) > Val(ucb20y) Then
            ' Same strict comparison as the previous test, this time against ucb20y.
            tot += 1
            str3 = " NPM > NPM_Last_2_year:      True" + lf + lf
        Else
            str3 = " NPM > NPM_Last_2_year:      False" + lf + lf
        End If
        '
        If Val(ucb33x) <= 0.4 Then
            ' The limit is inclusive, so 0.4 itself scores; blank or non-numeric text reads as 0
            ' and also scores.
            tot += 1
            str4 = " D/E < = 0.4:      True" + lf + lf
        Else
            str4 = " D/E < = 0.4:      False" + lf + lf
        End If
        '
        If Val(ucb12) > 15 Then
            ' Strictly above 15: a value of 15 scores nothing, while 15.1 scores.
            tot += 1
            str5 = " CAGR_EPS_5_year > 15:      True" + lf + lf
        Else
            str5 = " CAGR_EPS_5_year > 15:      False" + lf + lf
        End If
        '
        If ucb68 = "Buy" Then
            ' ucb68 is compared as text with no Val conversion, so only the value Buy in that
            ' column adds a point.
            tot += 1
            str6 = " Consensus BUY Rating by 3 Brokers:      True" + lf + lf
        Else
            str6 = " Consensus BUY Rating by 3 Brokers:      False" + lf + lf
        End If
        '
        If tot = 6 Then
            ' Only a full score of 6 gives the BUY line; for example, five passing tests produce
            ' "Total Points out of 6 = 5  Not A Super Stock.".
            a1 = "Total Points out of 6 = " + tot.ToString + "  Super Stock : BUY" + lf
        Else
            a1 = "Total Points out of 6 = " + tot.ToString + "  Not A Super Stock." + lf
        End If
        '
        zzz = zzz + x17 + str1 + str2 + str3 + str4 + str5 + str6 + x17 + a1
        ' At this point zzz holds the header, the first separator, the six test lines in test
        ' order, the second separator and the a1 total line.
        Dim x18, x19, x20, x21, x22, x23 As String
        Dim x24 As String
        x24 = "Note :" + lf + lf
        x20 = "Read this Valuation Report in Conjunction with Technicals." + lf + lf
        x21 = "If Buy, then Hold the Stock Till Value Comes Out." + lf + lf
        x18 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        x19 = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        x22 = "Sell if 50 dma < 200 dma." + lf + lf
        x23 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        x9 = "This Criteria is suitably modified to suit available parameters." + lf

        ' The notes follow after an extra blank line and a third separator; their order in zzz is
        ' x24, x20, x21, x18, x19, x22, x23 and then x9, which differs from the order they were
        ' assigned in.
        zzz = zzz + lf + x17 + x24 + x20 + x21 + x18 + x19 + x22 + x23 + x9
        ' ShowDialog blocks here until Report_Form is closed; zzz is not cleared afterwards, so it
        ' keeps the last report until the next click.
        Report_Form.ShowDialog()
    End Sub


End Class
