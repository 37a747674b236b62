' Loads one company's figures from a comma-separated file into shared variables when the form
' opens, then builds a plain-text net cash selection report from them on request. Net_Cash_Load
' must run first, because Button2_Click scores six tests using the values it reads. The report is
' built up in the shared zzz, and the verdict line in a1, before Report_Form is shown modally.
' Button1 closes and disposes the form.
Imports Microsoft.VisualBasic.FileIO
Public Class Net_Cash

    ''' <summary>
    ''' Close followed by Dispose releases the form and its controls, so no reference to this
    ''' instance should be used after the click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Runs before either button can be clicked, so the report always sees the values read here.
    ''' </summary>
    Private Sub Net_Cash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        ' The parser is opened outside the Try, so if the file cannot be opened the exception
        ' leaves Load and the Finally block never runs.
        Dim parser As TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        ' With a comma as the only delimiter, TextFieldParser by default keeps a quoted field that
        ' contains commas as one field.
        parser.Delimiters = New String() {","}
        ' Every row overwrites the same shared variables, so after the loop they hold only the
        ' last row's fields; an empty file leaves them as they were.
        While Not parser.EndOfData
            ' A row needs at least 138 fields, indexes 0 to 137, and any extra fields are ignored.
            ' A shorter row raises IndexOutOfRangeException, which leaves Load after the Finally
            ' block closes the parser.
            Dim currentRow As String() = parser.ReadFields
            ucbw = currentRow(0) 'Name
            ucbx = currentRow(1) 'Stk Nu
            ucby = currentRow(2)
            ucb61 = currentRow(3) 'Ref no.
            ucbz = currentRow(4) ' Date
            ucb2 = currentRow(5) ' PE
            ucb3 = currentRow(6) 'Target PE
            ucb11 = currentRow(7) 'Graham No
            ucb1 = currentRow(8) ' Cmp
            ucb29 = currentRow(9) ' BV 
            ucb65 = currentRow(10) 'Target PB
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

            ucb36x = currentRow(27) ' 1 yr agao DE

            ucb68 = currentRow(28) ' 1 yr before latest year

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

            ucb52 = currentRow(49) ' 52 week high low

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
        'END Of READING CROSS REFERENCED DATA

        Finally
        ' Close and Dispose run whether the loop finishes or throws.
        parser.Close()
        parser.Dispose()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()

        lf = vbCrLf   ' Line Feed = 13 +10  = chr(13) & chr(10) = vbCrLf
        ' Clearing zzz first keeps a second click from appending a second report to the first.
        zzz = ""

        Dim st3, dstar, company, stick, exchange, ref_no, cmp As String

        st3 = "------------------------------------------------------------------" & lf & lf
        company = "Company:      " & ucbw & lf & lf
        stick = "Stick No.:      " & ucbx & lf & lf
        exchange = "Stock Exchange:      " & ucby & lf & lf

        ref_no = "Reference:      " & ucb61 & lf & lf
        cmp = "CMP:      " & ucb1 & lf & lf

        dstar = "                NET CASH SELECTION CRITERIA" & lf & lf
        Dim ffebu As String = "File Name : " & file_name & lf & lf
        Dim gmarch As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf

        ' The header shows the file name, today's date as day, full month name and four-digit
        ' year, and the company fields read at load.
        zzz = dstar & ffebu & gmarch & company & stick & exchange & ref_no & cmp

        Dim d1, d2, d3, d4, d5, d6, ds As String
        d1 = ""
        d2 = ""
        d3 = ""
        d4 = ""
        d5 = ""
        d6 = ""
        ds = ""
        Dim total_points As Integer

        ' Each of the six tests below adds one point and sets its own True or False line. Val
        ' reads only the leading number of a field and gives 0 for text without one, so a blank
        ' field counts as zero.
        total_points = 0
        ' Val returns Double, so the ratio is floating-point. For example, 50 / (10 * 20) * 100 =
        ' 25 passes. If the divisor is zero, a positive numerator gives Infinity and passes, while
        ' 0 / 0 gives NaN and fails.
        If Val(ucb7) / (Val(ucb1) * Val(ucb10)) * 100 >= 20 Then total_points = total_points + 1 : d1 = "Net Cash / Mkt Cap > = 20 %:      True" & lf & lf Else d1 = "Net Cash / Mkt Cap > = 20 %:      False" & lf & lf
        ' Passes at 0.1 exactly, and also when the field is blank or non-numeric, because Val then
        ' returns 0.
        If Val(ucb33x) <= 0.1 Then total_points = total_points + 1 : d2 = "D/E <= 0.1:      True" & lf & lf Else d2 = "D/E <= 0.1:      False" & lf & lf
        ' The comparison is strict. For example, 2 / 100 * 100 = 2 passes, but exactly 1 fails.
        If Val(ucb47) / Val(ucb1) * 100 > 1 Then total_points = total_points + 1 : d3 = "Yield > 1 %:      True" & lf & lf Else d3 = "Yield > 1 %:      False" & lf & lf
        ' Zero fails; only a positive value scores.
        If Val(ucb6) > 0 Then total_points = total_points + 1 : d4 = "EPS > 0:      True" & lf & lf Else d4 = "EPS > 0:      False" & lf & lf
        ' Strict comparison, so a value of exactly 15 fails.
        If Val(ucb12) > 15 Then total_points = total_points + 1 : d5 = "CAGR_EPS_5_Year > 15:      True" & lf & lf Else d5 = "CAGR_EPS_5_Year > 15:      False" & lf & lf
        ' Same strict threshold as the previous test; 15.5 passes and 15 fails.
        If Val(ucb15y) > 15 Then total_points = total_points + 1 : d6 = "CAGR_Sales_5_Year > 15:      True" & lf & lf Else d6 = "CAGR_Sales_5_Year > 15:      False" & lf & lf

        ' Only a full score of 6 gives the BUY verdict; 5 or fewer gives the not-satisfied line
        ' with the same count.
        If total_points = 6 Then a1 = "Total Points out of 6 = " & total_points.ToString & "  Cash Selection Criteria Satisfied : BUY" & lf Else a1 = "Total Points out of 6 = " & total_points.ToString & "  Cash Selection Criteria Not Satisfied." & lf

        ' Separator lines frame the six criterion lines, and the verdict line follows them.
        zzz = zzz & st3 & d1 & d2 & d3 & d4 & d5 & d6 & st3 & a1
        ds = "Note :" & lf & lf
        Dim dn1, dn2, dn3, dn4, dn5, dn6, dn7 As String
        dn1 = "Read this Valuation Report in Conjunction with Technicals." + lf + lf
        dn2 = "If Buy, then Hold the Stock Till Value Comes Out." + lf + lf

        dn3 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        dn4 = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        dn5 = "Sell if 50 dma < 200 dma." + lf + lf
        dn6 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        dn7 = "This Criteria is suitably modified to suit available parameters." + lf

        ' Appends fixed advisory notes after another separator; they do not depend on the loaded
        ' data.
        zzz = zzz & lf & st3 & ds & dn1 & dn2 & dn3 & dn4 & dn5 & dn6 & dn7
        ' ShowDialog blocks this handler until the report form closes, while zzz still holds the
        ' full text built above.
        Report_Form.ShowDialog()

    End Sub
End Class
