' Shows a stock valuation form that reads a comma-separated file named by file_name when it loads,
' copies its columns into shared variables, and builds a scored text report when the value button
' is pressed. Each column lands in its own string variable, so data moves from the file into those
' variables and later into the report string zzz. The load step must run before the report button,
' or the checks run on whatever those variables already hold. The report is left in zzz and a1
' before Report_Form is shown as a dialog.
Imports Microsoft.VisualBasic.FileIO

Public Class Strong

    ''' <summary>
    ''' Exit button: closes this window and disposes it; the Refresh calls only repaint it around
    ''' that.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'this is exit button
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
        'use this to close one window with another
    End Sub

    ''' <summary>
    ''' Reads the file row by row into the same variables, so after the loop only the last row's
    ''' values remain. A row with fewer than 138 fields makes a field index go out of range and
    ''' throws, and the Finally block still closes the parser.
    ''' </summary>
    Private Sub Strong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Refresh()

        ' The parser is opened before the Try, so if opening fails no cleanup runs and nothing is
        ' left open.
        Dim parser As FileIO.TextFieldParser = _
          My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try

        Dim delimeter As String() = New String() {","} ' it will help us to find the fields and values in various lines of the .csv file

        ' Only commas split fields; every value is kept as a string and converted with Val later
        ' when the report is built.
        parser.Delimiters = delimeter

        Dim line_fields() As String ' we will have array line_fields having its items as comma separated values

        ' An empty file never enters the loop, so every variable keeps its earlier value.
        While Not parser.EndOfData
            ' ReadFields returns the next row's fields and skips blank lines.
            line_fields = parser.ReadFields()

            ucbw = line_fields(0)  'company name
            ucbx = line_fields(1)  ' stock elx NSE
            ucby = line_fields(2)  ' stock exchange BSE or NSE
            ucb61 = line_fields(3) ' reference
            ucbz = line_fields(4) ' gsec bond
            ucb2 = line_fields(5)  ' cmp 
            ucb3 = line_fields(6) ' 52 week high low
            ucb11 = line_fields(7) 'paidupshares
            ucb1 = line_fields(8)  ' share price
            ucb29 = line_fields(9) ' p/FCF ratio
            ucb65 = line_fields(10) 'BS date
            ucb66 = line_fields(11)  'PL date

            ' Columns 12 to 26 come in three groups of five with the same pattern, read in order
            ' without the prefix, then with up1, then with up2.
            ubs = line_fields(12)
            upl = line_fields(13)
            ucf = line_fields(14)
            ura = line_fields(15)
            uqr = line_fields(16)
            up1bs = line_fields(17)
            up1pl = line_fields(18)
            up1cf = line_fields(19)
            up1ra = line_fields(20)
            up1qr = line_fields(21)
            up2bs = line_fields(22)
            up2pl = line_fields(23)
            up2cf = line_fields(24)
            up2ra = line_fields(25)
            up2qr = line_fields(26)

            ucb36x = line_fields(27) 'CR RC Ratio
            ucb68 = line_fields(28) 'Consensus Buy 
            ucb1x = line_fields(29) 'Consensus Hold
            ucb1y = line_fields(30) ' consensus no buy

            ' High and low PE values come in four pairs, columns 31 to 38.
            uhp1 = line_fields(31) 'historical high PE
            ulp1 = line_fields(32) ' low pe

            uhp2 = line_fields(33)
            ulp2 = line_fields(34)
            uhp3 = line_fields(35)
            ulp3 = line_fields(36)
            uhp4 = line_fields(37)
            ulp4 = line_fields(38)

            ut1 = line_fields(39) 'T+1 sales Growth %
            ut2 = line_fields(40) ' T+1 PAT Growth  %
            ut3 = line_fields(41)
            ut4 = line_fields(42)
            ut5 = line_fields(43)
            ut6 = line_fields(44)
            ut7 = line_fields(45)
            ut8 = line_fields(46)
            ut9 = line_fields(47)

            ucb60 = line_fields(48) ' NPM
            ucb52 = line_fields(49) ' Price /BV Ratio

            uxp1 = line_fields(50)
            uxp2 = line_fields(51)

            ucb10 = line_fields(52)  ' T+1 sales value
            ucb12 = line_fields(53)  ' T+1 EPS

            ucb13 = line_fields(54) ' Sales T
            ucb14 = line_fields(55) ' Sales T-1
            ucb15 = line_fields(56) ' sales T-2
            ucb17 = line_fields(57)
            ucb18 = line_fields(58) ' pat t-1
            ucb19 = line_fields(59) ' pat t-2

            ucb20 = line_fields(60) ' eps t
            ucb20x = line_fields(61) ' eps t-1
            ucb20y = line_fields(62) ' eps t-2

            ucb21 = line_fields(63) ' roce t
            ucb21x = line_fields(64) ' roce t-1
            ucb22 = line_fields(65) ' roce t-2

            ucb6x = line_fields(66) ' cash realisation ratio
            ucb6y = line_fields(67) ' cash conversion ratio

            ucb36 = line_fields(68) ' gross DR
            ucb37 = line_fields(69) ' net dr
            ucb38 = line_fields(70)
            ucb39 = line_fields(71)
            ucb30 = line_fields(72) 'networth t
            ucb31 = line_fields(73) ' networth t-1
            ucb32 = line_fields(74)

            ucb15x = line_fields(75) ' SALES T-3
            ucb13x = line_fields(76) 'sales t+1
            ucb15y = line_fields(77) ' sales t-0

            ucb33 = line_fields(78) 'total debt
            ucb33x = line_fields(79) ' debt/equity

            ucb34 = line_fields(80) ' capital employed
            ucb35 = line_fields(81)

            ucb40 = line_fields(82) ' roe
            ucb41 = line_fields(83) ' pat t-2
            ucb42 = line_fields(84)
            ucb43 = line_fields(85) ' CR
            ucb43x = line_fields(86) 'ca-ct
            ucb58 = line_fields(87) 'current activities ?
            ucb44 = line_fields(88) 'ic
            ucb46 = line_fields(89)
            ucb47 = line_fields(90)
            ucb57 = line_fields(91)
            ucb48 = line_fields(92)
            ucb50 = line_fields(93) 'ebit t
            ucb49 = line_fields(94) 'EBIT t-1
            ucb51 = line_fields(95) 'EBIT t-3
            ucb67 = line_fields(96)
            ucb30x = line_fields(97) 'networth t
            ucb15z = line_fields(98) ' sales t-2
            ucb20z = line_fields(99)
            ucb69 = line_fields(100)
            ucb70 = line_fields(101)
            ucb8y = line_fields(102)
            ucb53 = line_fields(103)
            ucb21y = line_fields(104)
            ucb59 = line_fields(105)
            ucb73 = line_fields(106)
            ucb62 = line_fields(107)
            ucb63 = line_fields(108)
            ucb4 = line_fields(109)
            ucb5 = line_fields(110)
            ucb6 = line_fields(111)
            ucb7 = line_fields(112)
            ucb8 = line_fields(113)
            ucb8x = line_fields(114)
            ucb9 = line_fields(115)
            ucb64 = line_fields(116)
            ubva = line_fields(117)
            uitr = line_fields(118)
            ucb24 = line_fields(119)
            ucb56 = line_fields(120)
            ucb26 = line_fields(121)
            ucb27 = line_fields(122)
            ucb28 = line_fields(123)
            ucb45 = line_fields(124)
            ucb71 = line_fields(125)
            ucb54 = line_fields(126)
            ucb55 = line_fields(127)
            ucb25 = line_fields(128)
            ucb40x = line_fields(129)
            ucb72 = line_fields(130)
            ucb16 = line_fields(131)
            ucb23 = line_fields(132)
            ucb74 = line_fields(133)
            ucb75 = line_fields(134)
            ucb76 = line_fields(135)
            ' Column 137 is the highest index read, so each row needs at least 138 fields.
            uxp3 = line_fields(136)
            uxp4 = line_fields(137)

        End While

        Finally
            ' Runs whether the loop ends normally or throws, so the file is always released.
            parser.Close()
            parser.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Value button: builds a header, scores eight checks at one point each, appends a verdict and
    ''' notes into zzz, then opens the report.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        'this is VALUE button


        Me.Refresh()
        ' Carriage return plus line feed, used as the line break throughout the report.
        lf = Chr(13) & Chr(10)
        ' Clearing zzz first stops an earlier report from being added to again when the button is
        ' pressed more than once.
        zzz = ""
        Dim del As String = "------------------------------------------------------------------" & lf & lf
        Dim tp As String = "                FUNDAMENTALLY STRONG VALUE STOCK" & lf & lf
        Dim fn As String = "File Name : " & file_name & lf & lf
        ' Prints today as a two-digit day, the full month name and a four-digit year.
        Dim td As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        Dim cm As String = "Company:      " & ucbw & lf & lf
        Dim sn As String = "Stick No.:      " & ucbx & lf & lf
        Dim se As String = "Stock Exchange:      " & ucby & lf & lf
        Dim re As String = "Reference:      " & ucb61 & lf & lf

        Dim cmp As String = "CMP:      " & ucb1 & lf & lf

        zzz = tp & fn & td & cm & sn & se & re & cmp
        Dim c1 As String = ""
        Dim c2 As String = ""
        Dim c3 As String = ""
        Dim c4 As String = ""
        Dim c5 As String = ""
        Dim c6 As String = ""
        Dim c7 As String = ""
        Dim c8 As String = ""
        Dim c9 As String = ""
        Dim c10 As String = ""
        Dim cc As Integer = 0

        ' Val reads the leading number of a string and gives 0 for text or an empty field. An
        ' empty P/FCF therefore passes this at-most test. For example "8.5" gives 8.5, which is at
        ' most 10 and scores a point.
        If Val(ucb29) <= 10 Then
            cc += 1
            c1 = "P/FCF < = 10:      True" & lf & lf
        Else
            c1 = "P/FCF < = 10:      False" & lf & lf
        End If
        ' A missing CR becomes 0 with Val and fails the at-least test.
        If Val(ucb43) >= 2 Then
            cc += 1
            c2 = "CR > = 2:      True" & lf & lf
        Else
            c2 = "CR > = 2:      False" & lf & lf
        End If

        If Val(ucb4) >= 25 Then
            cc += 1
            c3 = "ROE > = 25:      True" & lf & lf
        Else
            c3 = "ROE > = 25:      False" & lf & lf
        End If


        ' Price to sales is price times the T+1 sales value divided by Sales T. For example 100 *
        ' 50 / 5000 = 1, which passes. Val returns Double, so a zero divisor gives Infinity or NaN
        ' instead of throwing, and both fail the comparison.
        If (Val(ucb1) * Val(ucb10) / Val(ucb13)) <= 1.15 Then
            cc += 1
            c4 = "PSR < = 1.15:      True" & lf & lf
        Else
            c4 = "PSR < = 1.15:      False" & lf & lf
        End If

        ' ROCE from ucb22 must be at least twice the bond yield in ucbz. For example a yield of
        ' 7.5 needs 15 or more.
        If Val(ucb22) >= 2 * Val(ucbz) Then
            cc += 1
            c5 = "ROCE > =  2 * GOI_Bond:      True" & lf & lf
        Else
            c5 = "ROCE > =  2 * GOI_Bond:      False" & lf & lf
        End If

        ' Debt to equity must not exceed 0.6; an empty field reads as 0 and passes.
        If Val(ucb33x) <= 0.6 Then
            cc += 1
            c6 = "D/E < = 0.6:      True" & lf & lf
        Else
            c6 = "D/E < = 0.6:      False" & lf & lf
        End If
        ' IC must be at least 2 to score.
        If Val(ucb44) >= 2 Then
            cc += 1
            c7 = " IC > = 2:      True" & lf & lf
        Else
            c7 = " IC > = 2:      False" & lf & lf
        End If

        ' The comparison is exact and case-sensitive, so "buy" or "BUY" scores no point.
        If ucb68 = "Buy" Then
            cc += 1
            c8 = "Consensus Buy Rating by 3 Analysists:      True" & lf & lf
        Else
            c8 = "Consensus Buy Rating by 3 Analysists:      False" & lf & lf
        End If

        ' Only a full score of 8 gives the BUY verdict; 7 or less prints the not-strong line with
        ' the count.
        If cc = 8 Then
            a1 = "Total Points out of 8 = " & cc.ToString & "  Strong Value Stock : BUY" & lf
        Else
            a1 = "Total Points out of 8 = " & cc.ToString & "  Not A  Strong Value Stock." & lf
        End If

        ' The dashed line del brackets the eight check lines, with the verdict after it.
        zzz = zzz & del & c1 & c2 & c3 & c4 & c5 & c6 & c7 & c8 & del & a1

        Dim a8 As String = "Note :" & lf & lf
        Dim a2 As String = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        Dim a3 As String = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        Dim a4 As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        Dim a5 As String = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        Dim a6 As String = "Sell if 50 dma < 200 dma." & lf & lf
        Dim a7 As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        Dim b7 As String = "This Criteria is suitably modified to suit available parameters." & lf

        'this is for report -------------------

        zzz = zzz & lf & del & a8 & a2 & a3 & a4 & a5 & a6 & a7 & b7
        ' ShowDialog blocks until Report_Form is closed, and zzz is already complete at that
        ' point.
        Report_Form.ShowDialog()
    End Sub

End Class
