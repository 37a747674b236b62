''' <summary>
''' Reads one comma-delimited record from file_name into shared fields when the form loads, and on
''' Button2 scores four value criteria from some of those fields and builds a text report in zzz
''' before opening Report_Form modally. Load has to run before Button2, because the scoring reads
''' the fields that Load fills. The file path, the u-prefixed fields, zzz, lf and a1 are all
''' declared outside this class, so other forms can see and change them. Button1 only closes and
''' disposes the form.
''' </summary>
Public Class SP_V

    ''' <summary>
    ''' Closes the form and disposes it, and saves nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Refresh()
        Me.Close()
        Dispose()
        Refresh()
    End Sub

    Private Sub SP_V_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Refresh()

        Dim strLine As String()
        Dim f As Microsoft.VisualBasic.FileIO.TextFieldParser
        ' The parser is opened before Try, so if file_name is wrong or unreadable the exception
        ' leaves Load before the Finally block is set up.
        f = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        Dim delimiters As String() = New String() {","}
        f.Delimiters = delimiters
        ' Each record overwrites the same fields, so after the loop they hold the last line of the
        ' file. An empty file leaves them unchanged.
        While f.EndOfData = False
            ' A row needs at least 138 fields (indexes 0 to 137). A shorter row throws
            ' IndexOutOfRangeException partway through, after some fields have already been
            ' overwritten.
            strLine = f.ReadFields
            ' The column order is fixed. Button2 reads positions 0 to 3, 8, 28, 52, 54, 111, 117,
            ' 122, 128 and 132, so moving a column changes the report.
            ucbw = strLine(0)
            ucbx = strLine(1)
            ucby = strLine(2)
            ucb61 = strLine(3)
            ucbz = strLine(4)
            ucb2 = strLine(5)
            ucb3 = strLine(6)
            ucb11 = strLine(7)
            ucb1 = strLine(8)
            ucb29 = strLine(9)
            ucb65 = strLine(10)
            ucb66 = strLine(11)
            ubs = strLine(12)
            upl = strLine(13)
            ucf = strLine(14)
            ura = strLine(15)
            uqr = strLine(16)
            up1bs = strLine(17)
            up1pl = strLine(18)
            up1cf = strLine(19)
            up1ra = strLine(20)
            up1qr = strLine(21)
            up2bs = strLine(22)
            up2pl = strLine(23)
            up2cf = strLine(24)
            up2ra = strLine(25)
            up2qr = strLine(26)
            ucb36x = strLine(27)
            ucb68 = strLine(28)
            ucb1x = strLine(29)
            ucb1y = strLine(30)
            uhp1 = strLine(31)
            ulp1 = strLine(32)
            uhp2 = strLine(33)
            ulp2 = strLine(34)
            uhp3 = strLine(35)
            ulp3 = strLine(36)
            uhp4 = strLine(37)
            ulp4 = strLine(38)
            ut1 = strLine(39)
            ut2 = strLine(40)
            ut3 = strLine(41)
            ut4 = strLine(42)
            ut5 = strLine(43)
            ut6 = strLine(44)
            ut7 = strLine(45)
            ut8 = strLine(46)
            ut9 = strLine(47)
            ucb60 = strLine(48)
            ucb52 = strLine(49)
            uxp1 = strLine(50)
            uxp2 = strLine(51)
            ucb10 = strLine(52)
            ucb12 = strLine(53)
            ucb13 = strLine(54)
            ucb14 = strLine(55)
            ucb15 = strLine(56)
            ucb17 = strLine(57)
            ucb18 = strLine(58)
            ucb19 = strLine(59)
            ucb20 = strLine(60)
            ucb20x = strLine(61)
            ucb20y = strLine(62)
            ucb21 = strLine(63)
            ucb21x = strLine(64)
            ucb22 = strLine(65)
            ucb6x = strLine(66)
            ucb6y = strLine(67)
            ucb36 = strLine(68)
            ucb37 = strLine(69)
            ucb38 = strLine(70)
            ucb39 = strLine(71)
            ucb30 = strLine(72)
            ucb31 = strLine(73)
            ucb32 = strLine(74)
            ucb15x = strLine(75)
            ucb13x = strLine(76)
            ucb15y = strLine(77)
            ucb33 = strLine(78)
            ucb33x = strLine(79)
            ucb34 = strLine(80)
            ucb35 = strLine(81)
            ucb40 = strLine(82)
            ucb41 = strLine(83)
            ucb42 = strLine(84)
            ucb43 = strLine(85)
            ucb43x = strLine(86)
            ucb58 = strLine(87)
            ucb44 = strLine(88)
            ucb46 = strLine(89)
            ucb47 = strLine(90)
            ucb57 = strLine(91)
            ucb48 = strLine(92)
            ucb50 = strLine(93)
            ucb49 = strLine(94)
            ucb51 = strLine(95)
            ucb67 = strLine(96)
            ucb30x = strLine(97)
            ucb15z = strLine(98)
            ucb20z = strLine(99)
            ucb69 = strLine(100)
            ucb70 = strLine(101)
            ucb8y = strLine(102)
            ucb53 = strLine(103)
            ucb21y = strLine(104)
            ucb59 = strLine(105)
            ucb73 = strLine(106)
            ucb62 = strLine(107)
            ucb63 = strLine(108)
            ucb4 = strLine(109)
            ucb5 = strLine(110)
            ucb6 = strLine(111)
            ucb7 = strLine(112)
            ucb8 = strLine(113)
            ucb8x = strLine(114)
            ucb9 = strLine(115)
            ucb64 = strLine(116)
            ubva = strLine(117)
            uitr = strLine(118)
            ucb24 = strLine(119)
            ucb56 = strLine(120)
            ucb26 = strLine(121)
            ucb27 = strLine(122)
            ucb28 = strLine(123)
            ucb45 = strLine(124)
            ucb71 = strLine(125)
            ucb54 = strLine(126)
            ucb55 = strLine(127)
            ucb25 = strLine(128)
            ucb40x = strLine(129)
            ucb72 = strLine(130)
            ucb16 = strLine(131)
            ucb23 = strLine(132)
            ucb74 = strLine(133)
            ucb75 = strLine(134)
            ucb76 = strLine(135)
            uxp3 = strLine(136)
            uxp4 = strLine(137)
        End While
        Finally
        ' Close and Dispose run whether the loop finishes or an exception above ends it.
        f.Close()
        f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Resets zzz and builds the whole report into it, so pressing the button again repeats the
    ''' report rather than adding to it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Refresh()
        lf = vbCrLf
        zzz = ""
        Dim rty, sv, qtr, wer, stf, peg, sgr, pec, noro, t9, str1_1, str1_2, str1_3, str1_4, str1_5, str1_6, str1_7, str1_8 As String
        Dim sep As String = "------------------------------------------------------------------" & lf & lf
        Dim b1 As String = "                S and P GUIDE FOR VALUE STOCK" & lf & lf
        Dim c1 As String = "File Name : " & file_name & lf & lf
        ' The date uses a two-digit day, the full month name and a four-digit year. The month name
        ' depends on the current culture.
        Dim d1 As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        Dim e1 As String = "Company:      " & ucbw & lf & lf
        Dim f1 As String = "Stick No.:      " & ucbx & lf & lf
        Dim g1 As String = "Stock Exchange:      " & ucby & lf & lf
        Dim i1 As String = "Reference:      " & ucb61 & lf & lf
        Dim j1 As String = "CMP:      " & ucb1 & lf & lf
        zzz = b1 & c1 & d1 & e1 & f1 & g1 & i1 & j1
        rty = ""
        sv = ""
        peg = ""
        sgr = ""
        stf = ""
        qtr = ""
        wer = ""
        t9 = ""
        pec = ""
        noro = ""
        ' tot counts how many of the four criteria pass, from 0 to 4.
        Dim tot As Integer = 0
        ' Val gives 0 for text that is not a number, and AndAlso skips the division when ubva is 0
        ' or negative, which counts as False. For example, with ucb1 = 150, ubva = 100 and ucb25 =
        ' 2.2, the ratio is 1.5, which is at most 1.65, so the criterion passes.
        If Val(ubva) > 0 AndAlso Val(ucb1) / Val(ubva) <= 0.75 * Val(ucb25) Then
            tot = tot + 1
            rty = " P/BV < = 0.75 * P/BV_Sector:      True" & lf & lf
        Else
            rty = " P/BV < = 0.75 * P/BV_Sector:      False" & lf & lf
        End If
        ' Uses the same guard as above. A zero or negative ucb6 fails the criterion without
        ' dividing.
        If Val(ucb6) > 0 AndAlso Val(ucb1) / Val(ucb6) <= 0.75 * Val(ucb23) Then
            tot = tot + 1
            sv = "P/E < = 0.75 * P/E_Sector:      True" & lf & lf
        Else
            sv = "P/E < = 0.75 * P/E_Sector:      False" & lf & lf
        End If
        ' There is no guard here, but Val returns Double. A zero ucb13 gives Infinity or NaN
        ' instead of an exception, and either one makes the comparison False. For example, with
        ' ucb1 = 50, ucb10 = 2, ucb13 = 20 and ucb27 = 8, the value 5 is at most 6, so it passes.
        If Val(ucb1) * Val(ucb10) / Val(ucb13) <= 0.75 * Val(ucb27) Then
            tot = tot + 1
            peg = "PSR < = 0.75 * PSR_Sector:      True" & lf & lf
        Else
            peg = "PSR < = 0.75 * PSR_Sector:      False" & lf & lf
        End If
        ' Only the exact text Buy scores. An empty or different value counts as False.
        If ucb68 = "Buy" Then
            tot = tot + 1
            sgr = "Consensus Buy Rating by 3 Analysists:      True" & lf & lf
        Else
            sgr = "Consensus Buy Rating by 3 Analysists:      False" & lf & lf
        End If
        ' The BUY verdict needs all four criteria. Any lower total gives the negative line.
        If tot = 4 Then
            a1 = "Total Points out of 4 = " & tot.ToString & "  S & P Value Stock : BUY" & lf
        Else
            a1 = "Total Points out of 4 = " & tot.ToString & "  Not A  S & P Value Stock." & lf
        End If
        ' Adds the four criterion lines between separators, then the verdict held in a1.
        zzz = zzz & sep & rty & sv & peg & sgr & sep & a1
        str1_1 = "Note :" & lf & lf
        str1_2 = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        str1_3 = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        str1_4 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        str1_5 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        str1_6 = "Sell if 50 dma < 200 dma." & lf & lf
        str1_7 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        str1_8 = "This Criteria is suitably modified to suit available parameters." & lf
        zzz = zzz & lf & sep & str1_1 & str1_2 & str1_3 & str1_4 & str1_5 & str1_6 & str1_7 & str1_8
        ' Shown modally, so this handler waits here until the report form closes. zzz is complete
        ' before the dialog opens.
        Report_Form.ShowDialog()
    End Sub
End Class
