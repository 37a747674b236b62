' Reads one comma-separated row of stock figures into shared variables when the form opens, then
' scores that stock on thirteen pass/fail checks when Button2 is clicked. Josephy_Load must run
' before Button2_Click, because the scoring reads only the values it stores. If the file has
' several rows, each row overwrites the one before, so the last row is the one that gets scored.
' The click builds a plain-text report in zzz: a header, one line per check, a points total with a
' rating, and a closing note. It then opens Report_Form as a modal dialog. One check reads a
' second CSV file whose path comes from the loaded row.
Imports Microsoft.VisualBasic.FileIO

Public Class Josephy

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()

        ' Closes the form and releases its resources.
        Me.Close()
        Me.Dispose()

        Me.Refresh()

    End Sub


    Private Sub Josephy_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        Dim fld As String()

        ' TextFieldParser keeps quoted fields intact by default, so a quoted value that contains
        ' commas stays one field.
        Dim reader As TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        reader.Delimiters = New String() {","}
        Try

        While reader.EndOfData = False

            ' Each row needs at least 138 fields (indexes 0 to 137). A shorter row raises
            ' IndexOutOfRangeException, and the Finally block still closes the file.
            fld = reader.ReadFields()

            Dim dat As String() = fld
            ' Columns are mapped by fixed position, not by header name, so inserting or reordering
            ' a column in the file shifts every later value.
            ucbw = dat(0)
            ucbx = dat(1)
            ucby = dat(2)
            ucb61 = dat(3)
            ucbz = dat(4)
            ucb2 = dat(5)
            ucb3 = dat(6)
            ucb11 = dat(7)
            ucb1 = dat(8)
            ucb29 = dat(9)
            ucb65 = dat(10)
            ucb66 = dat(11)
            ubs = dat(12)
            upl = dat(13)
            ucf = dat(14)
            ura = dat(15)
            ' Button2_Click later uses uqr as the path of the file it reads for the dilution
            ' check.
            uqr = dat(16)
            up1bs = dat(17)
            up1pl = dat(18)
            up1cf = dat(19)
            up1ra = dat(20)
            up1qr = dat(21)
            up2bs = dat(22)
            up2pl = dat(23)
            up2cf = dat(24)
            up2ra = dat(25)
            up2qr = dat(26)
            ucb36x = dat(27)
            ucb68 = dat(28)
            ucb1x = dat(29)
            ucb1y = dat(30)
            uhp1 = dat(31)
            ulp1 = dat(32)
            uhp2 = dat(33)
            ulp2 = dat(34)
            uhp3 = dat(35)
            ulp3 = dat(36)
            uhp4 = dat(37)
            ulp4 = dat(38)
            ut1 = dat(39)
            ut2 = dat(40)
            ut3 = dat(41)
            ut4 = dat(42)
            ut5 = dat(43)
            ut6 = dat(44)
            ut7 = dat(45)
            ut8 = dat(46)
            ut9 = dat(47)
            ucb60 = dat(48)
            ucb52 = dat(49)
            uxp1 = dat(50)
            uxp2 = dat(51)
            ucb10 = dat(52)
            ucb12 = dat(53)
            ucb13 = dat(54)
            ucb14 = dat(55)
            ucb15 = dat(56)
            ucb17 = dat(57)
            ucb18 = dat(58)
            ucb19 = dat(59)
            ucb20 = dat(60)
            ucb20x = dat(61)
            ucb20y = dat(62)
            ucb21 = dat(63)
            ucb21x = dat(64)
            ucb22 = dat(65)
            ucb6x = dat(66)
            ucb6y = dat(67)
            ucb36 = dat(68)
            ucb37 = dat(69)
            ucb38 = dat(70)
            ucb39 = dat(71)
            ucb30 = dat(72)
            ucb31 = dat(73)
            ucb32 = dat(74)
            ucb15x = dat(75)
            ucb13x = dat(76)
            ucb15y = dat(77)
            ucb33 = dat(78)
            ucb33x = dat(79)
            ucb34 = dat(80)
            ucb35 = dat(81)
            ucb40 = dat(82)
            ucb41 = dat(83)
            ucb42 = dat(84)
            ucb43 = dat(85)
            ucb43x = dat(86)
            ucb58 = dat(87)
            ucb44 = dat(88)
            ucb46 = dat(89)
            ucb47 = dat(90)
            ucb57 = dat(91)
            ucb48 = dat(92)
            ucb50 = dat(93)
            ucb49 = dat(94)
            ucb51 = dat(95)
            ucb67 = dat(96)
            ucb30x = dat(97)
            ucb15z = dat(98)
            ucb20z = dat(99)
            ucb69 = dat(100)
            ucb70 = dat(101)
            ucb8y = dat(102)
            ucb53 = dat(103)
            ucb21y = dat(104)
            ucb59 = dat(105)
            ucb73 = dat(106)
            ucb62 = dat(107)
            ucb63 = dat(108)
            ucb4 = dat(109)
            ucb5 = dat(110)
            ucb6 = dat(111)
            ucb7 = dat(112)
            ucb8 = dat(113)
            ucb8x = dat(114)
            ucb9 = dat(115)
            ucb64 = dat(116)
            ubva = dat(117)
            uitr = dat(118)
            ucb24 = dat(119)
            ucb56 = dat(120)
            ucb26 = dat(121)
            ucb27 = dat(122)
            ucb28 = dat(123)
            ucb45 = dat(124)
            ucb71 = dat(125)
            ucb54 = dat(126)
            ucb55 = dat(127)
            ucb25 = dat(128)
            ucb40x = dat(129)
            ucb72 = dat(130)
            ucb16 = dat(131)
            ucb23 = dat(132)
            ucb74 = dat(133)
            ucb75 = dat(134)
            ucb76 = dat(135)
            uxp3 = dat(136)
            uxp4 = dat(137)

        End While


        Finally
            ' This runs whether or not the read loop threw, so the file is not left open.
            reader.Close()
            reader.Dispose()
        End Try

    End Sub

    'JOSEPH PITROSKI-SELF COMPARISON'

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        lf = vbCrLf

        zzz = ""

        ' aa1 to aa14 hold header lines first, then check results, then parts of the closing note.
        ' aa17 counts the checks that pass.
        Dim aa1, aa2, aa3, aa4, aa5, aa6, aa7, aa9, aa10, aa11 As String
        Dim aa12, aa13, aa14, aa15, aa16 As String
        Dim aa17 As Integer
        Dim aa18, aa19, aa20 As String
        Dim aa0a, aa0b As String

        aa17 = 0

        aa0a = ""
        aa0b = ""

        aa1 = "" ' EPS Gr Y/Y > 0
        aa2 = "" ' 5 year CAGR ROA > 0
        aa3 = "" ' OP Cash Flow > Net Profit
        aa4 = "" ' Debt/ Equity Gr Y/Y < 0
        aa5 = "" ' 5 year CAGR CR > 0
        aa6 = "" ' 5 year CAGR Asset Turn Over > 0
        aa7 = "" ' No Stock Dilution
        aa9 = "" ' 5 year CAGR OPM > 0
        aa10 = "" '  No Dip in EPS for Last 3 Years
        aa11 = "" ' ROE > 15%
        aa12 = "" ' Debt/Equity less < than 0.35
        aa13 = "" '  5 years CAGR OP Cash Flows > 0
        aa14 = "" ' ROE > ROE Last Year
        aa15 = ""
        aa16 = ""
        aa18 = ""
        aa19 = ""
        aa20 = ""

        '  ------------------  File  --------------------------

        aa0a = "------------------------------------------------------------------" + lf + lf

        aa0b = "                JOSEPH PITROSKI - SELF STOCK COMPARISON" + lf + lf

        ' file name
        aa1 = "File Name : " + file_name + lf + lf
        ' file date
        aa2 = "Date : " + Format(Date.Today, "dd MMMM yyyy") + lf + lf
        ' company name
        aa3 = "Company:      " + ucbw + lf + lf
        ' stick no
        aa4 = "Stick No.:      " + ucbx + lf + lf
        ' stock exchange
        aa5 = "Stock Exchange:      " + ucby + lf + lf
        ' reference
        aa6 = "Reference:      " + ucb61 + lf + lf
        ' cmp
        aa7 = "CMP:      " + ucb1 + lf + lf


        ' Assigning here instead of appending starts a new report on each click. The header text
        ' is copied into zzz now, which is why aa1 to aa7 can be reused below for the check lines.
        zzz = aa0b + aa1 + aa2 + aa3 + aa4 + aa5 + aa6 + aa7

        '  ------------------------------------------------------------

        aa17 = 0


        ' --------  EPS Gr Y/Y > 0'
        If Val(ucb6x) > 0.0 Then       ' eps growth y/y > 0
            ' Val reads the leading number in the text and returns 0 for empty or non-numeric
            ' text, so a blank field fails every "> 0" check here.
            aa17 = aa17 + 1
            aa1 = " EPS_G_Y/Y > 0:      True" + lf + lf
        Else
            aa1 = " EPS_G_Y/Y > 0:      False" + lf + lf
        End If

        '   -----------   5 year CAGR ROA > 0'
        If Val(ucb34) > 0.0 Then       ' cagr roa 5 year > 0
            aa17 = aa17 + 1
            aa2 = " CAGR_ROA_5_Year > 0:      True" + lf + lf
        Else
            aa2 = " CAGR_ROA_5_Year > 0:      False" + lf + lf
        End If


        '   -------      OP Cash Flow > Net Profit
        If Val(ucb9) > (Val(ucb20) * Val(ucb13) / 100.0) Then
            ' The threshold is ucb20 times ucb13 percent. With ucb20 = 1000 and ucb13 = 10 it is
            ' 100, so ucb9 = 120 passes and ucb9 = 100 fails because the comparison is strict.
            aa17 = aa17 + 1
            aa3 = " OP_Cash_Flow > Net Profit:      True" + lf + lf
        Else
            aa3 = " OP_Cash_Flow > Net Profit:      False" + lf + lf
        End If


        '   -------  Debt/ Equity Gr Y/Y < 0'
        If Val(ucb33) < 0.0 Then
            ' Only a strictly negative value passes; 0 fails.
            aa17 = aa17 + 1
            aa4 = " D/E_G_Y/Y < 0:      True" + lf + lf
        Else
            aa4 = " D/E_G_Y/Y < 0:      False" + lf + lf
        End If

        '   -------  5 year CAGR CR > 0'
        If Val(ucb43x) > 0.0 Then
            aa17 = aa17 + 1
            aa5 = " CAGR_CR_5_year > 0:      True" + lf + lf
        Else
            aa5 = " CAGR_CR_5_year > 0:      False" + lf + lf
        End If


        '    --------     5 year CAGR Asset Turn Over > 0'
        If Val(ucb35) > 0.0 Then         ' 5 yea cagr ATO > 0
            aa17 = aa17 + 1
            aa6 = " CAGR_Asset_Turn_Over_5_Year > 0:      True" + lf + lf
        Else
            aa6 = " CAGR_Asset_Turn_Over_5_Year > 0:      False" + lf + lf
        End If

        '    ----------   No Stock Dilution'
        aa7 = ""
        ' uqr must be non-empty and name an existing file. Otherwise a message box is shown, aa7
        ' stays empty, no point is added and the report leaves this line out, so at most 12 points
        ' can be reached.
        If uqr <> "" And System.IO.File.Exists(uqr) Then
            parser = My.Computer.FileSystem.OpenTextFieldParser(uqr)
            parser.Delimiters = delimiters
            Try

            While Not parser.EndOfData
                Data = parser.ReadFields()
                ' Each row is split into six fields before its label is checked, so any row with
                ' fewer than six fields raises IndexOutOfRangeException. Data, parser and a1 to a6
                ' are shared variables.
                a1 = Data(0)
                a2 = Data(1)
                a3 = Data(2)
                a4 = Data(3)
                a5 = Data(4)
                a6 = Data(5)

                ' Removing thousands separators makes "1,000" and "1000" compare equal. The
                ' comparison below is still on text, so "1000.0" and "1000" count as different.
                a2 = a2.Replace(",", "")
                a3 = a3.Replace(",", "")
                a4 = a4.Replace(",", "")
                a5 = a5.Replace(",", "")
                a6 = a6.Replace(",", "")

                ' Only the first row whose first field matches this label exactly is scored, and
                ' Exit While stops reading there. If no row matches, aa7 stays empty and no point
                ' is added.
                If a1 = "No Of Shares (Crores)" Then
                    If a2 = a3 Then
                        aa17 = aa17 + 1
                        aa7 = " No Stock Dilution.:      True" + lf + lf
                    Else
                        aa7 = " No Stock Dilution.:      False" + lf + lf
                    End If
                    Exit While
                End If
            End While

            Finally
                ' The parser is closed after Exit While, after the last row, or after an
                ' exception.
                parser.Close()
                parser.Dispose()
            End Try
        Else
            MsgBox("QTR Result File not Found, Parameters Skiped", MsgBoxStyle.OkOnly, "However Program will Continue.")
        End If

        '    ----------   5 year CAGR OPM > 0'
        If Val(ucb21y) > 0.0 Then        '   cagr opm > 0
            aa17 = aa17 + 1
            aa9 = " CAGR_OPM_5_year > 0:      True" + lf + lf
        Else
            aa9 = " CAGR_OPM_5_year > 0:      False" + lf + lf
        End If


        '   ------------     No Dip in EPS for Last 3 Years'
        If Val(ucb6) > Val(ucb36) And Val(ucb36) > Val(ucb37) Then
            ' The chain is strict: 12, 10, 8 passes, while 12, 12, 8 fails because equal values
            ' break it.
            aa17 = aa17 + 1
            aa10 = " No Dip in EPS_Last_3_Year:      True" + lf + lf
        Else
            aa10 = " No Dip in EPS_Last_3_Year:      False" + lf + lf
        End If


        '   ------------  ROE > 15%'
        If Val(ucb4) > 15.0 Then         '  roe > 15%
            ' Only a value strictly above 15 passes, so exactly 15 fails.
            aa17 = aa17 + 1
            aa11 = " ROE > 15:      True" + lf + lf
        Else
            aa11 = " ROE > 15:      False" + lf + lf
        End If


        '   ------  Debt/Equity less < than 0.35'
        If Val(ucb33x) < 0.35 Then          '  debot < 0.35
            ' Val turns a blank or non-numeric field into 0, so such a field passes this check.
            aa17 = aa17 + 1
            aa12 = " D/E < 0.35:      True" + lf + lf
        Else
            aa12 = " D/E < 0.35:      False" + lf + lf
        End If

        '   --------    5 years CAGR OP Cash Flows > 0'
        If Val(ucb73) > 0.0 Then     '  cagr of op cash flow > 0
            aa17 = aa17 + 1
            aa13 = " CAGR_OP_Cash_Flow_5_year > 0:      True" + lf + lf
        Else
            aa13 = " CAGR_OP_Cash_Flow_5_year > 0:      False" + lf + lf
        End If


        '   --------         ROE > ROE Last Year'
        If Val(ucb53) > 0.0 Then          '  roe > last
            ' The point depends only on ucb53 being positive; no two ROE values are compared here.
            aa17 = aa17 + 1
            aa14 = " ROE > ROE_Last_Year:      True" + lf + lf
        Else
            aa14 = " ROE > ROE_Last_Year:      False" + lf + lf
        End If

        '   ----------    for sub total of all variables financial health

        If aa17 <= 8 Then
            ' Nine or more points rate Good and eight or fewer rate Poor: 9 gives "Good - Buy" and
            ' 8 gives "Poor - Avoid". a1 is reused for this text, replacing whatever the dilution
            ' loop left in it.
            a1 = "Total Points out of 13 = " + aa17.ToString() + "  Rating : Poor - Avoid." + lf
        End If

        If aa17 > 8 Then
            a1 = "Total Points out of 13 = " + aa17.ToString() + "  Rating : Good - Buy." + lf
        End If


        ' The aa0a separator sits on both sides of the check lines. There is no aa8, because the
        ' thirteen checks use aa1 to aa7 and aa9 to aa14.
        zzz = zzz + aa0a + aa1 + aa2 + aa3 + aa4 + aa5 + aa6 + aa7 + aa9 + aa10 + aa11 + aa12 + aa13 + aa14 + aa0a + a1

        ' Note

        aa18 = "Note :" + lf + lf
        aa16 = "Read this Valuation Report in Conjunction with Technicals." + lf + lf
        ' aa12 to aa14 are reused for note text. Their check lines are already copied into zzz, so
        ' overwriting them leaves the report above unchanged.
        aa12 = "If Buy, then Hold the Stock Till Value Comes Out." + lf + lf
        aa13 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        aa14 = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        aa15 = "Sell if 50 dma < 200 dma." + lf + lf
        aa19 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        aa20 = "This Criteria is suitably modified to suit available parameters." + lf

        ' The note lines are appended in this order, which need not match their variable numbers.
        zzz = zzz + lf + aa0a + aa18 + aa16 + aa12 + aa13 + aa14 + aa15 + aa19 + aa20

        ' The dialog is modal, so this handler waits until the report window closes. zzz is
        ' complete before the dialog opens.
        Report_Form.ShowDialog()

    End Sub
End Class
