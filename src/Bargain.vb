''' <summary>
''' A form that loads one stock's figures from the comma-separated file named by file_name into
''' shared variables, then scores the stock against five value tests and shows a text report. The
''' load handler runs first and fills the variables; Button2 reads only a handful of them, builds
''' the whole report into zzz, and only then opens Report_Form as a modal dialog. Each file row
''' overwrites the same variables, so the last row read is the one scored. Button1 closes and
''' disposes the form.
''' </summary>
Public Class Bargain

    ''' <summary>
    ''' Closes and disposes this form; nothing read from the file is cleared, because the values
    ''' live in shared variables outside this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Refresh()
        Me.Close()
        Me.Dispose()
        Refresh()
    End Sub

    ''' <summary>
    ''' Reads the whole file when the form opens, so the variables are filled before Button2 can be
    ''' clicked.
    ''' </summary>
    Private Sub Bargain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Refresh()

        'This is code for FILE READ and COMMA SEPARATED string PARSE

        Dim myreader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name) 'reads input file

        Dim currentRow As String() 'temporary string() for parsing

        ' The delimiter has to be set before the first ReadFields call, which is why it comes
        ' ahead of the loop.
        myreader.Delimiters = New String() {","} '---specifies delimiter in input data file as ","---

        ' Try starts after the parser opens, so Finally only runs once there is a parser to close.
        Try
        ' With an empty file the loop body never runs, and the shared variables keep whatever
        ' values they held before.
        Do Until myreader.EndOfData 'data file is read till end

            ' Each row must hold at least 138 fields (indexes 0 to 137); a shorter row throws on
            ' the first missing index, leaving earlier assignments in place.
            currentRow = myreader.ReadFields 'declares & read each line of data in a temporary string 
            ' Column positions are fixed: for example, column 8 goes to ucb1, printed as CMP, and
            ' column 117 goes to ubva, the divisor in the P/BV test.
            ucbw = currentRow(0) 'this loads the data into final string array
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

            ' Indexes carry on from 52 without a gap up to 137.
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
            ' Column 109 lands in ucb4, the value checked against 10 in the ROE test.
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
        Loop
        Finally
        ' Closing here releases the input file once reading ends, even if a row fails to read.
        myreader.Close()
        myreader.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The report is rebuilt in full on every click.
        Refresh()

        ' zzz is emptied first so a second click does not append a second report to the first.
        lf = vbCrLf
        zzz = ""

        Dim s As String = "------------------------------------------------------------------" & lf & lf
        Dim scr As String = "                BARGAIN VALUE STOCK" & lf & lf
        ' file_name is the same path the load handler read from.
        Dim fln As String = "File Name : " & file_name & lf & lf
        Dim dat As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        ' These lines print raw text fields exactly as read, with no conversion.
        Dim stk As String = "Company:      " & ucbw & lf & lf
        Dim sti As String = "Stick No.:      " & ucbx & lf & lf
        Dim sec As String = "Stock Exchange:      " & ucby & lf & lf
        Dim ref As String = "Reference:      " & ucb61 & lf & lf
        Dim cmp As String = "CMP:      " & ucb1 & lf & lf

        zzz = scr & fln & dat & stk & sti & sec & ref & cmp

        Dim sut As String = ""
        Dim suc As String = ""
        Dim sud As String = ""
        Dim sue As String = ""
        Dim suf As String = ""

        ' y counts how many of the five tests pass, from 0 to 5.
        Dim y As Integer = 0

        ' Val turns text into a Double, reading 0 when no leading number is found. Example: ucb1
        ' "120" and ubva "200" give 0.6, which passes. With ubva at 0, Double division gives
        ' Infinity or NaN instead of an error, and both fail. The > 0 check also fails a negative
        ' ratio. On one line, both statements after Then run only when the test is true.
        If (Val(ucb1) / Val(ubva)) > 0 AndAlso (Val(ucb1) / Val(ubva)) <= 0.8 Then y = y + 1 : sut = " P/BV < = 0.8:      True" & lf & lf Else sut = " P/BV < = 0.8:      False" & lf & lf
        ' These four tests compare single fields against fixed limits, each adding one point and
        ' writing a True or False line.
        If (Val(ucb4)) >= 10 Then y = y + 1 : suc = " ROE > = 10:      True" & lf & lf Else suc = " ROE > = 10:      False" & lf & lf
        If (Val(ucb33x)) <= 2 Then y = y + 1 : sud = " D/E < = 2:      True" & lf & lf Else sud = " D/E < = 2:      False" & lf & lf
        If (Val(ucb44)) >= 5 Then y = y + 1 : sue = " IC > = 5:      True" & lf & lf Else sue = " IC > = 5:      False" & lf & lf
        If (Val(ucb12)) >= 10 Then y = y + 1 : suf = " CAGR_EPS_5_Year > = 10:      True" & lf & lf Else suf = " CAGR_EPS_5_Year > = 10:      False" & lf & lf

        ' Only a full score of 5 gives the BUY line; for example, y = 4 prints "Total Points out
        ' of 5 = 4  Not a Bargain Value Stock."
        If y = 5 Then a1 = "Total Points out of 5 = " & y.ToString & "  Bargain Value Stock : BUY" & lf Else a1 = "Total Points out of 5 = " & y.ToString & "  Not a Bargain Value Stock." & lf

        ' The s separator goes above and below the five result lines, with the verdict a1 after
        ' the second one.
        zzz = zzz & s & sut & suc & sud & sue & suf & s & a1

        Dim q As String = "Note :" & lf & lf
        Dim w As String = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        Dim hold As String = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        Dim a As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        Dim b As String = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        Dim c As String = "Sell if 50 dma < 200 dma." & lf & lf
        Dim d As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        Dim f As String = "This Criteria is suitably modified to suit available parameters." & lf
        ' The notes are fixed text appended after another separator, so they are the same for
        ' every stock.
        zzz = zzz & lf & s & q & w & hold & a & b & c & d & f

        ' ShowDialog blocks until the report window closes, and zzz is complete before it opens.
        Report_Form.ShowDialog()

    End Sub


End Class
