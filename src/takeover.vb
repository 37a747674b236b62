Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms
''' <summary>
''' Form that loads one comma-separated record of figures from the file named by file_name and, on
''' request, scores the company against four valuation tests and builds a text report from the
''' results.
''' </summary>
Public Class takeover

    ''' <summary>
    ''' Closes and disposes this form; the Refresh calls only repaint it around the close.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Fills the shared u-prefixed variables from the file before either button is used, so Button2
    ''' scores whatever these variables hold at that point.
    ''' </summary>
    Private Sub takeover_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Refresh()

        ' The parser is opened before the Try, so the Finally block only runs once the file has
        ' opened.
        Dim parser As TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        ' A single comma delimiter; TextFieldParser also handles quoted fields, so a quoted value
        ' may contain commas.
        Dim delimeters As String() = New String(0) {","}

        parser.Delimiters = delimeters

        Dim fields As String()

        ' Each record overwrites every variable, so only the last record in the file survives. An
        ' empty file leaves all the variables unchanged.
        While Not parser.EndOfData
            ' Each record must have at least 138 fields (indices 0 to 137). A shorter record
            ' throws IndexOutOfRangeException partway through, leaving earlier variables updated
            ' and later ones not.
            fields = parser.ReadFields()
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
        End While
        Finally
        ' Runs on success and on any exception, so the file is released even when a record is too
        ' short.
        parser.Close()
        parser.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the report text in zzz from the loaded variables, records the verdict in Module1.a1
    ''' and then opens Report_Form modally.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Refresh()

        lf = vbNewLine
        Dim underline = "------------------------------------------------------------------" + lf + lf
        zzz = ""

        Dim heading = "                TAKE OVER TARGET CRITERIA" + lf + lf
        Dim line0 = "File Name : " + (file_name) + lf + lf
        ' The "dd MMMM yyyy" format gives a two-digit day, the full month name and a four-digit
        ' year, using the current culture's month names.
        Dim line00 = "Date : " + Microsoft.VisualBasic.Format(Date.Today, "dd MMMM yyyy") + lf + lf
        Dim line1 = "Company:      " + ucbw + lf + lf
        Dim line2 = "Stick No.:      " + ucbx + lf + lf
        Dim line3 = "Stock Exchange:      " + ucby + lf + lf
        Dim line4 = "Reference:      " + ucb61 + lf + lf
        Dim line8 = "CMP:      " + ucb1 + lf + lf
        zzz = heading + line0 + line00 + line1 + line2 + line3 + line4 + line8

        ' These locals shadow Module1.a1, which is why the verdict further down must name Module1
        ' explicitly.
        Dim a1, a2, a3, a4, a5, a6, a7, a8, a9 As String
        a1 = ""
        a2 = ""
        a3 = ""
        a4 = ""
        a5 = ""
        a6 = ""
        a7 = ""
        a8 = ""
        a9 = ""

        Dim line30 As String = ""
        Dim points As Integer = 0

        Dim temp1, temp2 As Double

        ' Val turns text into a Double, giving 0 when no leading number is found. For example,
        ' ucb1=100, ucb10=10, ucb8=200, ucb8x=50 and ucb7=150 give 100*10+200+50-150 = 1100.
        temp1 = Val(ucb1) * Val(ucb10) + Val(ucb8) + Val(ucb8x) - Val(ucb7)
        ' With ucb13=500 and ucb21=40 this is 200, so the ratio on the next line is 1100/200 =
        ' 5.5, which scores a point. If temp2 is 0, Double division yields Infinity or NaN, and
        ' both make the test False.
        temp2 = Val(ucb13) * Val(ucb21) / 100
        If (temp1 / temp2 <= 6) Then
            points += 1
            a1 = " EV / EBITDA < = 6:      True" + lf + lf
        Else
            a1 = " EV / EBITDA < = 6:      False" + lf + lf
        End If

        ' AndAlso skips the division unless ucb6 is positive, so zero or negative values score
        ' False. For example, 100/8 = 12.5 passes.
        If (Val(ucb6) > 0 AndAlso Val(ucb1) / Val(ucb6) <= 15) Then
            points += 1
            a2 = " P/E < = 15:      True" + lf + lf
        Else
            a2 = " P/E < = 15:      False" + lf + lf
        End If

        ' Compares ucb7/ucb10 against 1.25 times ucb1. With the numbers above, 150/10 = 15 is far
        ' below 125, so this test is False.
        If (Val(ucb7) / Val(ucb10) >= 1.25 * Val(ucb1)) Then
            points += 1
            a3 = " Cash Per Share  > = 1.25 * CMP:      True" + lf + lf
        Else
            a3 = " Cash Per Share  > = 1.25 * CMP:      False" + lf + lf
        End If

        ' The value is read directly as a ratio, with no division done here.
        If (Val(ucb33x) <= 1) Then
            points += 1
            a4 = " D/E < = 1.0:      True" + lf + lf
        Else
            a4 = " D/E < = 1.0:      False" + lf + lf
        End If

        ' Only a full score of 4 of 4 gives the BUY verdict; any lower count gives the "not a
        ' target" line.
        If (points = 4) Then
            Module1.a1 = "Total Points out of 4 = " + points.ToString + "  Company May be a Take Over Target : BUY" + lf
        Else
            Module1.a1 = "Total Points out of 4 = " + points.ToString + "  Company is not a Take Over Target." + lf
        End If
        ' Appends the four test lines between separators, followed by the verdict.
        zzz = zzz + underline + a1 + a2 + a3 + a4 + underline + Module1.a1
        Dim z1, z2, z3, z4, z5, z6, z7 As String

        z1 = "Note :" + lf + lf
        z2 = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." + lf + lf
        z3 = "If Buy, then Hold the Stock Till Value Comes Out." + lf + lf
        z4 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        z5 = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        z6 = "Sell if 50 dma < 200 dma." + lf + lf
        z7 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        Dim d14 = "This Criteria is suitably modified to suit available parameters." + lf
        zzz = zzz + lf + underline + z1 + z2 + z3 + z4 + z5 + z6 + z7 + d14

        ' ShowDialog blocks until the report form closes; zzz has been fully rebuilt by this point
        ' on every click.
        Report_Form.ShowDialog()
    End Sub
End Class
