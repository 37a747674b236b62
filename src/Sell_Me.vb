' Loads one company's figures from a comma-separated file into shared variables when the form
' opens, then scores the stock against 35 fixed sell criteria when Button2 is clicked.
' Sell_Me_Load must run before Button2_Click, because the scoring reads only the shared fields
' that the load fills (ucb1, ucb6, ura, uqr and the rest) and never reads that file itself.
' Button2_Click builds the whole report as text in the shared zzz and counts each TRUE criterion
' in smpt. It may also read two more files whose paths are held in ura and uqr. The percentage of
' criteria met ends the report, and then Report_Form is shown modally.
Option Explicit On

Imports System.IO

Public Class Sell_Me

    ''' <summary>
    ''' Closes the form and then disposes it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Dispose()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Fills the shared fields from file_name, one column per field in a fixed order: column 0 goes
    ''' to ucbw and column 137 to uxp4. Every row overwrites the same fields, so with several rows
    ''' only the last row's values remain, and an empty file leaves them unchanged.
    ''' </summary>
    Private Sub Sell_Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        Dim parser As FileIO.TextFieldParser

        ' The parser is opened before the Try, so a missing or unreadable file_name throws here
        ' and leaves nothing to close.
        parser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        ' The parser splits on commas only, so a field that contains a comma must be quoted; the
        ' parser removes those quotes.
        Dim delimiters As String() = New String() {","}
        parser.Delimiters = delimiters
        Dim Data As String()

        Try
        Do Until parser.EndOfData
            ' Each row must have at least 138 fields. A shorter row makes one of the Data indexes
            ' throw IndexOutOfRangeException, which passes through the Finally and out of the
            ' handler. Extra fields are ignored.
            Data = parser.ReadFields

            ' Values are kept as text; Button2_Click converts them with Val, so a blank or
            ' non-numeric field counts as 0 there.
            ucbw = Data(0)
            ucbx = Data(1)
            ucby = Data(2)

            ucb61 = Data(3)

            ucbz = Data(4)

            ucb2 = Data(5)
            ucb3 = Data(6)
            ucb11 = Data(7)

            ucb1 = Data(8)

            ucb29 = Data(9)

            ucb65 = Data(10)
            ucb66 = Data(11)

            ubs = Data(12)
            upl = Data(13)
            ucf = Data(14)

            ura = Data(15)

            uqr = Data(16)

            up1bs = Data(17)

            up1pl = Data(18)

            up1cf = Data(19)

            up1ra = Data(20)

            up1qr = Data(21)

            up2bs = Data(22)

            up2pl = Data(23)

            up2cf = Data(24)

            up2ra = Data(25)

            up2qr = Data(26)
            ucb36x = Data(27)
            ucb68 = Data(28)
            ucb1x = Data(29)
            ucb1y = Data(30)
            uhp1 = Data(31)
            ulp1 = Data(32)
            uhp2 = Data(33)

            ulp2 = Data(34)
            uhp3 = Data(35)
            ulp3 = Data(36)
            uhp4 = Data(37)

            ulp4 = Data(38)
            ut1 = Data(39)
            ut2 = Data(40)
            ut3 = Data(41)

            ut4 = Data(42)
            ut5 = Data(43)
            ut6 = Data(44)
            ut7 = Data(45)

            ut8 = Data(46)
            ut9 = Data(47)
            ucb60 = Data(48)

            ucb52 = Data(49)

            uxp1 = Data(50)
            uxp2 = Data(51)
            ucb10 = Data(52)

            ucb12 = Data(53)
            ucb13 = Data(54)
            ucb14 = Data(55)

            ucb15 = Data(56)
            ucb17 = Data(57)
            ucb18 = Data(58)

            ucb19 = Data(59)
            ucb20 = Data(60)
            ucb20x = Data(61)

            ucb20y = Data(62)
            ucb21 = Data(63)
            ucb21x = Data(64)

            ucb22 = Data(65)
            ucb6x = Data(66)
            ucb6y = Data(67)

            ucb36 = Data(68)
            ucb37 = Data(69)
            ucb38 = Data(70)

            ucb39 = Data(71)


            ucb30 = Data(72)
            ucb31 = Data(73)

            ucb32 = Data(74)


            ucb15x = Data(75)
            ucb13x = Data(76)
            ucb15y = Data(77)

            ucb33 = Data(78)
            ucb33x = Data(79)
            ucb34 = Data(80)

            ucb35 = Data(81)
            ucb40 = Data(82)
            ucb41 = Data(83)

            ucb42 = Data(84)
            ucb43 = Data(85)
            ucb43x = Data(86)

            ucb58 = Data(87)
            ucb44 = Data(88)
            ucb46 = Data(89)
            ucb47 = Data(90)

            ucb57 = Data(91)
            ucb48 = Data(92)
            ucb50 = Data(93)

            ucb49 = Data(94)
            ucb51 = Data(95)
            ucb67 = Data(96)

            ucb30x = Data(97)
            ucb15z = Data(98)
            ucb20z = Data(99)

            ucb69 = Data(100)
            ucb70 = Data(101)
            ucb8y = Data(102)

            ucb53 = Data(103)
            ucb21y = Data(104)
            ucb59 = Data(105)

            ucb73 = Data(106)
            ucb62 = Data(107)
            ucb63 = Data(108)

            ucb4 = Data(109)

            ucb5 = Data(110)

            ucb6 = Data(111)

            ucb7 = Data(112)

            ucb8 = Data(113)

            ucb8x = Data(114)

            ucb9 = Data(115)

            ucb64 = Data(116)

            ubva = Data(117)
            uitr = Data(118)
            ucb24 = Data(119)
            ucb56 = Data(120)

            ucb26 = Data(121)
            ucb27 = Data(122)
            ucb28 = Data(123)

            ucb45 = Data(124)
            ucb71 = Data(125)

            ucb54 = Data(126)
            ucb55 = Data(127)
            ucb25 = Data(128)

            ucb40x = Data(129)

            ucb72 = Data(130)

            ucb16 = Data(131)

            ucb23 = Data(132)

            ucb74 = Data(133)

            ucb75 = Data(134)
            ucb76 = Data(135)

            uxp3 = Data(136)
            uxp4 = Data(137)


        Loop
        Finally
            ' This runs both on a normal end and when a short row throws, so the file is released
            ' either way.
            parser.Close()
            parser.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Scores the loaded figures against 35 sell criteria in a fixed order. Each criterion writes
    ''' one TRUE : SELL or FALSE : HOLD line into its own sellN string and adds 1 to smpt when it is
    ''' true. The lines are joined in order 1 to 35 at the end.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()

        Dim f1, f2, marketCap, enterpriseValue As Double
        Dim title, zz, fileLine, dateLine, companyLine, stickLine, exchangeLine, referenceLine, cmpLine, s1 As String

        Dim s2, s3, s4, s5, s6, s7, s8 As String
        Dim n As Double

        Dim smpt As Integer


        Dim sell1, sell2, sell3, sell4, sell5, sell6, sell7, sell8, sell9, sell10, sell11, sell12, sell13, sell14, sell15, sell16, sell17, sell18, sell19, sell20, sell21, sell22, sell23, sell24, sell25, sell26, sell27, sell28, sell29, sell30, sell31, sell32, sell33, sell34, sell35 As String

        ' Every sellN starts empty, so a criterion that is never evaluated (22 and 27, when their
        ' file or row is missing) adds no line at all.
        sell1 = ""
        sell2 = ""
        sell3 = ""
        sell4 = ""

        sell5 = ""
        sell6 = ""
        sell7 = ""


        sell8 = ""
        sell9 = ""
        sell10 = ""


        sell11 = ""
        sell12 = ""
        sell13 = ""

        sell14 = ""
        sell15 = ""
        sell16 = ""

        sell17 = ""
        sell18 = ""
        sell19 = ""

        sell20 = ""
        sell21 = ""
        sell22 = ""

        sell23 = ""
        sell24 = ""
        sell25 = ""

        sell26 = ""
        sell27 = ""
        sell28 = ""
        sell29 = ""


        sell30 = ""
        sell31 = ""
        sell32 = ""
        sell33 = ""


        sell34 = ""
        sell35 = ""


        ' lf and zzz are shared rather than local. Clearing zzz here means a second click starts a
        ' fresh report instead of appending to the last one.
        lf = vbCrLf
        zzz = ""
        zz = "------------------------------------------------------------------" & lf & lf


        title = "                IS IT TIME TO SELL ?" & lf & lf
        fileLine = "File Name : " & file_name & lf & lf

        dateLine = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf

        companyLine = "Company:      " & ucbw & lf & lf
        stickLine = "Stick No.:      " & ucbx & lf & lf
        exchangeLine = "Stock Exchange:      " & ucby & lf & lf

        referenceLine = "Reference:      " & ucb61 & lf & lf

        cmpLine = "CMP:      " & ucb1 & lf & lf
        ' The header is built before the data checks, so an early Exit Sub below leaves zzz
        ' holding only this header.
        zzz = title & fileLine & dateLine & companyLine & stickLine & exchangeLine & referenceLine & cmpLine

        smpt = 0

        ' Val returns 0 for blank or non-numeric text, so a missing CMP, EPS or Sales field also
        ' stops here. CMP and EPS form the P/E used in criteria 1, 2, 3, 5 and 18, and Sales is a
        ' divisor in criteria 4 and 8. No report is shown when any of these checks fails.
        If Val(ucb1) <= 0 Then
            MsgBox("CMP cannot be < = 0.0", , "Data Error")
            Exit Sub
        End If
        If Val(ucb6) <= 0 Then
            MsgBox("EPS cannot be < = 0.0", , "Data Error")
            Exit Sub
        End If
        If Val(ucb13) <= 0 Then
            MsgBox("Sales cannot be < = 0.0", , "Data Error")
            Exit Sub
        End If


        ' P/E



        ' 1} P/E > 25

        If Val(ucb1) / Val(ucb6) > 25 Then
            ' CMP 500 and EPS 20 give a P/E of 25, which is not above 25, so this is HOLD; EPS 19
            ' gives about 26.3, which is SELL.
            smpt = smpt + 1
            sell1 = "P/E > 25:      TRUE : SELL" & lf & lf
        Else
            sell1 = "P/E > 25:      FALSE : HOLD" & lf & lf
        End If


        ' 2} P/E < 5

        If Val(ucb1) / Val(ucb6) < 5 Then
            smpt = smpt + 1
            sell2 = "P/E < 5:      TRUE : SELL" & lf & lf
        Else
            sell2 = "P/E < 5:      FALSE : HOLD" & lf & lf
        End If

        ' 3} P/E appreciates to more than 100 % in last 1 year

        f1 = (Val(uhp1) + Val(ulp1)) / 2

        ' f2 is twice the mean of uhp1 and ulp1, divided by ucb36. For example, uhp1 300, ulp1 200
        ' and ucb36 10 give f1 250 and f2 50, so a current P/E of 25 is HOLD. A ucb36 of 0 makes
        ' f2 infinite or NaN, and the test is then HOLD.
        f2 = 2 * f1 / (Val(ucb36))

        If Val(ucb1) / Val(ucb6) >= f2 Then
            smpt = smpt + 1
            sell3 = "P/E Appreciates by 100 %:      TRUE : SELL" & lf & lf
        Else
            sell3 = "P/E Appreciated by 100 %:      FALSE : HOLD" & lf & lf
        End If


        ' P/S

        ' 4} P/S > 2

        marketCap = Val(ucb1) * Val(ucb10)
        ' marketCap is CMP times ucb10. CMP 100 and ucb10 1000 give 100000, and with Sales of
        ' 40000 the ratio is 2.5, which is above 2, so SELL.
        If marketCap / (Val(ucb13)) > 2 Then
            smpt = smpt + 1
            sell4 = "P/S > 2:      TRUE : SELL" & lf & lf
        Else
            sell4 = "P/S > 2:      FALSE : HOLD" & lf & lf
        End If


        ' 5} Peg > 1.5

        If Val(ucb1) / Val(ucb6) / Val(ucb6x) > 1.5 Then
            smpt = smpt + 1
            sell5 = "PEG > 1.5:      TRUE : SELL" & lf & lf
        Else
            sell5 = "PEG > 1.5:      FALSE : HOLD" & lf & lf
        End If

        ' 6} ROE/(P/BV) < 8

        If Val(ucb4) / (Val(ucb1) / Val(ubva)) < 8 Then
            smpt = smpt + 1
            sell6 = "ROE / (P/BV) < 8:      TRUE : SELL" & lf & lf
        Else
            sell6 = "ROE / (P/BV) < 8:      FALSE : HOLD" & lf & lf
        End If

        ' 7} ROCE < GOI_Bond_Returns

        If Val(ucb22) < Val(ucbz) Then
            smpt = smpt + 1
            sell7 = "ROCE < GOI_Bond_Returns:      TRUE : SELL" & lf & lf
        Else
            sell7 = "ROCE < GOI_Bond_Returns:      FALSE : HOLD" & lf & lf
        End If

        ' 8} EV/EBITDA > 22 AND EV/EBITDA > 1.3*EV/EBITDA_Sector

        ' If EV/EBITDA is not available, it can be calculated as S1 = EX1* CB_10 + CB_8 + CB_8x - CB_7, 

        ' EV/EBITDA = S1/( CB_21 * CB_13/100 ).{Company_Enterprise_Value / EBITDA = Company_MarketCap + Company_Debt - Company_Cash }

        enterpriseValue = Val(ucb1) * Val(ucb10) + Val(ucb8) + Val(ucb8x) - Val(ucb7)

        ' VB And evaluates both sides, and each side recomputes the same ratio. Both limits must
        ' be exceeded: a ratio of 30 with ucb45 at 25 fails the second limit of 32.5 and is HOLD.
        If enterpriseValue / (Val(ucb21) * Val(ucb13) / 100) > 22 And enterpriseValue / (Val(ucb21) * Val(ucb13) / 100) > 1.3 * Val(ucb45) Then
            smpt = smpt + 1
            sell8 = "EV / EBITDA > 22 and EV / EBITDA  > 1.3 * EV / EBITDA_Sector:      TRUE : SELL" & lf & lf
        Else
            sell8 = "EV / EBITDA > 22 and EV / EBITDA  > 1.3 * EV / EBITDA_Sector:      FALSE : HOLD" & lf & lf
        End If


        ' 9} P/FCF > 20

        If Val(ucb29) > 20 Then
            smpt = smpt + 1
            sell9 = "P/FCF > 20:      TRUE : SELL" & lf & lf
        Else
            sell9 = "P/FCF > 20:      FALSE : HOLD" & lf & lf
        End If

        ' 10} If P/FCF < 0

        If Val(ucb29) < 0 Then
            ' Criteria 9 and 10 cannot both be true. A blank ucb29 reads as 0 and is HOLD for
            ' both.
            smpt = smpt + 1
            sell10 = "P/FCF < 0:      TRUE : SELL" & lf & lf
        Else
            sell10 = "P/FCF < 0:      FALSE : HOLD" & lf & lf
        End If

        ' 11} D/E_Growth > 50% and D/E > 0.30

        If Val(ucb33) > 50 And Val(ucb33x) > 0.3 Then
            smpt = smpt + 1
            sell11 = "D/E_G > 50 And D/E > 0.30:      TRUE : SELL" & lf & lf
        Else
            sell11 = "D/E_G > 50 And D/E > 0.30:      FALSE : HOLD" & lf & lf
        End If


        ' 12} D/E > 2 and IC < 5

        If Val(ucb33x) > 2 And Val(ucb44) < 5 Then
            ' Criteria 12 and 13 use the same D/E in ucb33x and the same IC in ucb44, with D/E
            ' bounds that do not overlap, so at most one of them is true.
            smpt = smpt + 1
            sell12 = "D/E > 2 And IC <  5:      TRUE : SELL" & lf & lf
        Else
            sell12 = "D/E > 2 And IC <  5:      FALSE : HOLD" & lf & lf
        End If

        ' 13} D/E < 0.6 and IC < 2

        If Val(ucb33x) < 0.6 And Val(ucb44) < 2 Then
            smpt = smpt + 1
            sell13 = "D/E < 0.6 And IC <  2:      TRUE : SELL" & lf & lf
        Else
            sell13 = "D/E < 0.6 And IC <  2:      FALSE : HOLD" & lf & lf
        End If


        ' 14} Beta < 0.5

        If Val(ucb3) < 0.5 Then
            smpt = smpt + 1
            sell14 = "Beta < 0.5:      TRUE : SELL" & lf & lf
        Else
            sell14 = "Beta < 0.5:      FALSE : HOLD" & lf & lf
        End If

        ' 15} Pledging of Shares

        If ucb30 = "Yes" Then
            ' This is an exact text comparison with Yes; any other value, including a blank field,
            ' falls to HOLD.
            smpt = smpt + 1
            sell15 = "Shares Pledged:      TRUE : SELL" & lf & lf
        Else
            sell15 = "No Shares Pledged:      FALSE : HOLD" & lf & lf
        End If


        ' 16} CR > 3 or QR > 2.5

        If Val(ucb43) > 3 Or Val(ucb58) > 2.5 Then
            ' Criteria 16 and 17 can both be true at once; for example, CR 3.5 with QR 0.5
            ' satisfies each.
            smpt = smpt + 1
            sell16 = "CR > 3 or QR > 2.5:      TRUE : SELL" & lf & lf
        Else
            sell16 = "CR > 3 or QR > 2.5:      FALSE : HOLD" & lf & lf
        End If

        ' 17} CR< 1 OR QR< 0.75

        If Val(ucb43) < 1 Or Val(ucb58) < 0.75 Then
            smpt = smpt + 1
            sell17 = "CR < 1 OR QR < 0.75:      TRUE : SELL" & lf & lf
        Else
            sell17 = "CR < 1 OR QR < 0.75:      FALSE : HOLD" & lf & lf
        End If


        ' 18} P/E < 1/2 * P/E_Sector And  P/BV < 1/2 * P/BV_Sector

        If Val(ucb1) / Val(ucb6) < 0.5 * Val(ucb23) And Val(ucb1) / Val(ubva) < 0.5 * Val(ucb25) Then
            ' Both halves compare against half of the sector figures. CMP 100, EPS 10 and ucb23 30
            ' give a P/E of 10, under 15, but the P/BV half must also hold for SELL.
            smpt = smpt + 1
            sell18 = "P/E < 0.5 * P/E_Sector & P/BV < 0.5 * P/BV_Sector:      TRUE : SELL" & lf & lf
        Else
            sell18 = "P/E < 0.5 * P/E_Sector & P/BV < 0.5 * P/BV_Sector:      FALSE : HOLD" & lf & lf
        End If

        ' 19} Prom_Stake < 30

        If Val(ucb30x) < 30 Then
            smpt = smpt + 1
            sell19 = "Prom_Stake < 30 %:      TRUE : SELL" & lf & lf
        Else
            sell19 = "Prom_Stake < 30 %:      FALSE : HOLD" & lf & lf
        End If


        ' 20} CAGR_ROA_5_Year < = 0%

        If Val(ucb34) <= 0 Then
            smpt = smpt + 1
            sell20 = "CAGR_ROA_5_Year < = 0:      TRUE : SELL" & lf & lf
        Else
            sell20 = "CAGR_ROA_5_Year < = 0:      FALSE : HOLD" & lf & lf
        End If

        ' 21} CAGR_ATR_5_Year < = 0

        If Val(ucb35) <= 0 Then
            smpt = smpt + 1
            sell21 = "CAGR_ATR_5_Year < = 0:      TRUE : SELL" & lf & lf
        Else
            sell21 = "CAGR_ATR_5_Year < = 0:      FALSE : HOLD" & lf & lf
        End If


        ' 22} Ratio Analysis WC Days > = 170 Days

        If ura <> "" And File.Exists(ura) Then

            parser = My.Computer.FileSystem.OpenTextFieldParser(ura)
            parser.Delimiters = delimiters
            Try

            Do Until parser.EndOfData
                Data = parser.ReadFields
                ' Each row needs at least six fields. Any comma left after splitting can only come
                ' from inside a quoted field, so removing it turns a quoted 1,234 into 1234;
                ' otherwise Val would stop at the comma and read 1.
                a1 = Data(0)
                a2 = Data(1)
                a3 = Data(2)

                a4 = Data(3)
                a5 = Data(4)
                a6 = Data(5)

                a2 = a2.Replace(",", "")
                a3 = a3.Replace(",", "")
                a4 = a4.Replace(",", "")
                a5 = a5.Replace(",", "")
                a6 = a6.Replace(",", "")


                ' Only the first row whose first column exactly matches this label decides
                ' criterion 22, using its second column, and Exit Do skips the rest of the file.
                ' If no row matches, sell22 stays empty and smpt is unchanged, while the total is
                ' still counted out of 35.
                If a1 = "Number of Days In Working Capital" Then
                    If Val(a2) >= 170 Then
                        smpt = smpt + 1
                        sell22 = "WC Days > = 170 Days:      TRUE : SELL" & lf & lf
                    Else
                        sell22 = "WC Days > = 170 Days:      FALSE : HOLD" & lf & lf
                    End If


                    Exit Do

                End If
            Loop

            Finally
                ' This also runs after Exit Do, so the parser is closed whether or not the label
                ' was found.
                parser.Close()
                parser.Dispose()
            End Try

        Else
            ' A missing file only produces a warning; criterion 22 is then left out of the report
            ' and adds nothing to smpt.
            MsgBox("Ratio Ana File not Found", , "However Program will Continue.")
        End If


        ' 23} Net_Profit > OP. Cash Flow

        If Val(ucb13) * Val(ucb20) / 100 > Val(ucb9) Then
            smpt = smpt + 1
            sell23 = "NP > OP. Cash Flow:      TRUE : SELL" & lf & lf
        Else
            sell23 = "NP > OP. Cash Flow:      FALSE : HOLD" & lf & lf
        End If


        ' 24} Dep_G_Y/Y < 0 and Interest_G_Y/Y < 0 and Sales_G_Y/Y > 0

        If Val(ucb50) < 0 And Val(ucb51) < 0 And Val(ucb13x) > 0 Then
            smpt = smpt + 1
            sell24 = "Dep_G_Y/Y < 0 & Interest_G_Y/Y <  0 & Sales_G_Y/Y > 0:      TRUE : SELL" & lf & lf
        Else
            sell24 = "Dep_G_Y/Y < 0 & Interest_G_Y/Y <  0 & Sales_G_Y/Y > 0:      FALSE : HOLD" & lf & lf
        End If


        ' 25} SHR_HLDS < = 5000

        If Val(ucb52) <= 5000 Then
            smpt = smpt + 1
            sell25 = "# of Share Holders < = 5000:      TRUE : SELL" & lf & lf
        Else
            sell25 = "# of Share Holders < = 5000:      FALSE : HOLD" & lf & lf

        End If

        ' 26} CAGR_CR_5_Year < 0%

        If Val(ucb43x) < 0 Then
            smpt = smpt + 1
            sell26 = "CAGR_CR_5_Year < 0:      TRUE : SELL" & lf & lf
        Else
            sell26 = "CAGR_CR_5_Year < 0:      FALSE : HOLD" & lf & lf
        End If


        ' 27} Dilution of stock

        If uqr <> "" And File.Exists(uqr) Then

            parser = My.Computer.FileSystem.OpenTextFieldParser(uqr)
            parser.Delimiters = delimiters
            Try

            Do Until parser.EndOfData
                Data = parser.ReadFields
                a1 = Data(0)
                a2 = Data(1)
                a3 = Data(2)

                a4 = Data(3)
                a5 = Data(4)
                a6 = Data(5)

                a2 = a2.Replace(",", "")
                a3 = a3.Replace(",", "")
                a4 = a4.Replace(",", "")
                a5 = a5.Replace(",", "")
                a6 = a6.Replace(",", "")


                If a1 = "No Of Shares (Crores)" Then
                    ' Compares the second column of the matched row with its third: 52.5 against
                    ' 50 is SELL, while equal values are HOLD.
                    If Val(a2) > Val(a3) Then
                        smpt = smpt + 1
                        sell27 = "Dilution of Stock:      TRUE : SELL" & lf & lf
                    Else
                        sell27 = "Dilution of Stock:      FALSE : HOLD" & lf & lf
                    End If


                    Exit Do

                End If
            Loop


            Finally
                parser.Close()
                parser.Dispose()
            End Try

        Else
            ' As with criterion 22, a missing file leaves criterion 27 out of the report and the
            ' run continues.
            MsgBox("QTR Result File not Found", , "However Program will Continue.")
        End If


        ' 28} Div_G_Y/Y <0

        If Val(ucb57) < 0 Then
            smpt = smpt + 1
            sell28 = "Div_G_Y/Y < 0:      TRUE : SELL" & lf & lf
        Else
            sell28 = "Div_G_Y/Y < 0:      FALSE : HOLD" & lf & lf
        End If

        '  29} Volume < 100000

        If Val(ut5) < 100000 Then
            smpt = smpt + 1
            sell29 = "Volume < 100000.0:      TRUE : SELL" & lf & lf
        Else
            sell29 = "Volume < 100000.0:      FALSE : HOLD" & lf & lf
        End If

        ' 30} CAGR_Loans+Advances_5_Year > 30

        If Val(ucb59) > 30 Then
            smpt = smpt + 1
            sell30 = "CAGR_Loans + Advances_5_Year > 30 %:      TRUE : SELL" & lf & lf
        Else
            sell30 = "CAGR_Loans + Advances_5_Year > 30 %:      FALSE : HOLD" & lf & lf

        End If


        ' 31} NPM < 5%

        If Val(ucb20) < 5 Then
            smpt = smpt + 1
            sell31 = "NPM < 5 %:      TRUE : SELL" & lf & lf
        Else
            sell31 = "NPM < 5 %:      FALSE : HOLD" & lf & lf

        End If


        ' 32}  WC < = 1/2*BV

        If Val(ucb48) / Val(ucb10) <= 0.5 * Val(ubva) Then
            smpt = smpt + 1
            sell32 = "WC < = 0.5 * BV:      TRUE : SELL" & lf & lf
        Else
            sell32 = "WC < = 0.5 * BV:      FALSE : HOLD" & lf & lf
        End If

        ' 33} Sales_G_Y/Y < Inflation

        If Val(ucb13x) < Val(ucb11) Then
            smpt = smpt + 1
            sell33 = "Sales_G_Y/Y < Inflation:      TRUE : SELL" & lf & lf
        Else
            sell33 = "Sales_G_Y/Y < Inflation:      FALSE : HOLD" & lf & lf

        End If


        ' 34} BV_G_Y/Y > EPS_G_Y/Y

        If Val(ucb63) > Val(ucb6x) Then
            smpt = smpt + 1
            sell34 = "BV_G_Y/Y > EPS_G_Y/Y:      TRUE : SELL" & lf & lf
        Else
            sell34 = "BV_G_Y/Y > EPS_G_Y/Y:      FALSE : HOLD" & lf & lf
        End If

        ' 35} CAGR_Contingent_Liability_5_Year > 0

        If Val(ucb8y) > 0 Then
            smpt = smpt + 1
            sell35 = "CAGR_Contingent_Liability_5_Year > 0:      TRUE : SELL" & lf & lf
        Else
            sell35 = "CAGR_Contingent_Liability_5_Year > 0:      FALSE : HOLD" & lf & lf
        End If

        ' smpt is an Integer, but / is floating-point division in VB, so 12 points give
        ' 34.2857..., which rounds to 34.29. Criteria 22 and 27 still count in the 35 even when
        ' they are skipped.
        n = smpt / 35 * 100
        n = Math.Round(n, 2)
        ' a1 is reused here for the total line after its use as a row label above.
        a1 = "Total " & "SELL" & " Points out of 35 = " & smpt.ToString() & "  :  % SELL  = " & n.ToString() & lf
        ' The report order is the header, a dashed rule, the 35 criterion lines, another rule and
        ' then the total.
        zzz = zzz & zz & sell1 & sell2 & sell3 & sell4 & sell5 & sell6 & sell7 & sell8 _
            & sell9 & sell10 & sell11 & sell12 & sell13 & sell14
        zzz = zzz & sell15 & sell16 & sell17 & sell18 & sell19 & sell20 & sell21 & sell22 & sell23 & sell24 _
            & sell25 & sell26

        zzz = zzz & sell27 & sell28 & sell29 & sell30 & sell31 & sell32 & sell33 & sell34 & sell35 & zz & a1

        s1 = "Note :" & lf & lf

        s2 = "Read this Valuation Report in Conjunction with Technicals." & lf & lf
        s3 = "Sell if Stock is not Outperforming Sensex/Nifty." & lf & lf
        s4 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        s5 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        s6 = "Sell if 50 dma < 200 dma." & lf & lf
        s7 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        s8 = "This Criteria is suitably modified to suit available parameters." & lf

        ' The fixed notes go after one more rule, so the finished zzz reads header, criteria,
        ' total and notes.
        zzz = zzz & lf & zz & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8

        ' The dialog is modal: the handler returns only after Report_Form closes, and zzz holds
        ' the finished report while it is shown.
        Report_Form.ShowDialog()


    End Sub


End Class
