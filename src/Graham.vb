' Reads a comma-separated file named by file_name into a long set of variables when the form
' loads, then on request scores the stock against eight numeric tests and builds a text report.
' The report reads the variables the load step fills, and nothing here resets them, so a file with
' no rows leaves their earlier values in place. Button2_Click puts the finished text in zzz and
' the verdict line in a1, then opens Report_Form modally. The other handlers close the form and
' stop clicks in tx from leaving text highlighted.
Option Strict On
Imports System.IO.Stream
Imports Microsoft.VisualBasic.FileIO
Public Class Graham
    ''' <summary>
    ''' Closes and disposes this form; the Refresh calls only repaint around that.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub Graham_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        'Open the CSV file
        '====================================================================================================================================================================
        Dim objReader As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        ' Only the comma splits fields; TextFieldParser by default still keeps a quoted field that
        ' contains commas as one value.
        objReader.Delimiters = New String() {","}
        ' The Finally block closes and disposes the reader even when reading a row throws.
        Try

        ' Every row overwrites the same variables, so after the loop they hold the last row's
        ' values.
        Do While Not objReader.EndOfData
            ' Each row needs at least 138 fields (indexes 0 to 137). A shorter row throws
            ' IndexOutOfRangeException at the first missing index, which leaves the earlier
            ' assignments from that row in place and ends the load.
            Dim fields() As String = objReader.ReadFields
            ' Fields 0 to 3 become the Company, Stick No., Stock Exchange and Reference lines of
            ' the report.
            ucbw = fields(0)
            ucbx = fields(1)
            ucby = fields(2)
            ucb61 = fields(3)
            ucbz = fields(4)
            ucb2 = fields(5)
            ucb3 = fields(6)

            ucb11 = fields(7)
            ' ucb1 is the CMP value and the numerator of every price ratio tested in
            ' Button2_Click.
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
        Loop
        Finally
        objReader.Close()
        objReader.Dispose()
        End Try
        '==================================================================================================================================================================
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()
        ' lf is ControlChars.NewLine, a carriage return plus line feed, so each "& lf & lf" leaves
        ' a blank line after its text.
        lf = ControlChars.NewLine
        zzz = ""
        Dim zz, zzza, zzzb, zzzc, zzzd, zzze, zzzf, zzzg, zzzh As String

        zz = "------------------------------------------------------------------" & lf & lf
        zzza = "                GRHAM TYPE VALUE STOCK CRITERIA" & lf & lf
        zzzb = "File Name : " & file_name & lf & lf
        ' The date is written as a two-digit day, the full month name and a four-digit year.
        zzzc = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf

        zzzd = "Company:      " & ucbw & lf & lf
        zzze = "Stick No.:      " & ucbx & lf & lf
        zzzf = "Stock Exchange:      " & ucby & lf & lf
        zzzg = "Reference:      " & ucb61 & lf & lf

        zzzh = "CMP:      " & ucb1 & lf & lf

        ' The header starts with the title; the dashed separator zz is first added only before the
        ' test results.
        zzz = zzza & zzzb & zzzc & zzzd & zzze & zzzf & zzzg & zzzh

        Dim s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11, s12, s13, s14, s15 As String
        Dim c1 As Integer
        Dim s16, s17 As String

        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""
        s8 = ""
        s9 = ""
        s10 = ""
        s11 = ""
        s12 = ""
        s13 = ""
        s14 = ""
        s15 = ""
        ' c1 counts passed tests, from 0 to 8, and decides the verdict below.
        c1 = 0

        ' Val reads the leading number in the text, so Val("1.8") is 1.8 and passes, while empty
        ' or non-numeric text gives 0 and fails.
        If Val(ucb43) >= 1.5 Then
            c1 = c1 + 1
            s1 = " CR > = 1.5:      True" & lf & lf
        Else
            s1 = " CR > = 1.5:      False" & lf & lf
        End If

        ' VB's And evaluates both sides, so the division runs even when ucb6 is 0. Val returns
        ' Double, so that yields Infinity or NaN instead of throwing, and the first test still
        ' makes the condition False. Example: ucb1 = 100 and ucb6 = 8 give 12.5, which passes.
        If Val(ucb6) > 0 And (Val(ucb1) / Val(ucb6)) <= 15 Then
            c1 = c1 + 1
            s2 = " P/ E < = 15:      True" & lf & lf
        Else
            s2 = " P/ E < = 15:      False" & lf & lf
        End If

        ' Example: ucb1 = 100 and ubva = 90 give about 1.11, which passes; ubva = 80 gives 1.25,
        ' which fails.
        If Val(ubva) > 0 And (Val(ucb1) / Val(ubva)) <= 1.2 Then
            c1 = c1 + 1
            s3 = " P/BV < = 1.2:      True" & lf & lf
        Else
            s3 = " P/BV < = 1.2:      False" & lf & lf
        End If

        ' Both divisors must be positive. With the numbers above, 12.5 * 1.11 is about 13.9, which
        ' passes; 15 * 1.5 = 22.5 fails even though each ratio passes its own test.
        If Val(ucb6) > 0 And Val(ubva) > 0 And ((Val(ucb1) / Val(ucb6)) * (Val(ucb1) / Val(ubva))) <= 22 Then
            c1 = c1 + 1
            s4 = " P/E * P/BV < = 22:      True" & lf & lf
        Else
            s4 = " P/E * P/BV < = 22:      False" & lf & lf
        End If

        ' ucb48 must cover the sum of ucb8 and ucb8x; with 500 against 300 + 150 = 450 it passes.
        If (Val(ucb48) >= (Val(ucb8) + Val(ucb8x))) Then
            c1 = c1 + 1
            s5 = " WC > = Debt + Contingent Liabilities:      True" & lf & lf
        Else
            s5 = " WC > = Debt + Contingent Liabilities:      False" & lf & lf
        End If

        If Val(ucb12) >= 10 Then
            c1 = c1 + 1
            s6 = " CAGR_EPS_5_Year > = 10:      True" & lf & lf
        Else
            s6 = " CAGR_EPS_5_Year > = 10:      False" & lf & lf
        End If

        ' All five values must be positive; a zero counts as a failure just like a negative.
        If Val(ucb6) > 0 And Val(ucb36) > 0 And Val(ucb37) > 0 And Val(ucb38) > 0 And Val(ucb39) > 0 Then
            c1 = c1 + 1
            s7 = " No -ve EPS in Last 5 Years:      True" & lf & lf
        Else
            s7 = " No -ve EPS in Last 5 Years:      False" & lf & lf
        End If

        ' Both ucb47 and ucb46 must be above 0.
        If Val(ucb47) > 0 And Val(ucb46) > 0 Then
            c1 = c1 + 1
            s8 = " Div > 0 and Ave. of Last 5 Years Div > 0:      True" & lf & lf
        Else
            s8 = " Div > 0 and Ave. of Last 5 Years Div > 0:      False" & lf & lf
        End If

        ' Only a full 8 of 8 gives the BUY line; 7 points is reported the same way as 0.
        If c1 = 8 Then
            a1 = "Total Points out of 8 = " & c1.ToString & "  It is a Garaham Type Value Stock : BUY" & lf
        Else
            a1 = "Total Points out of 8 = " & c1.ToString & "  It is not a Garaham Type Value Stock." & lf
        End If

        ' The results keep the fixed order s1 to s8 between two separators, followed by the
        ' verdict.
        zzz = zzz & zz & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & zz & a1


        s10 = "Note :" & lf & lf
        s14 = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        s15 = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        s11 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        s12 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        s13 = "Sell if 50 dma < 200 dma." & lf & lf
        s16 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        s17 = "This Criteria is suitably modified to suit available parameters." & lf

        ' The notes are fixed text and do not depend on the scores.
        zzz = zzz & lf & zz & s10 & s14 & s15 & s11 & s12 & s13 & s16 & s17

        ' ShowDialog blocks this handler until Report_Form is closed.
        Report_Form.ShowDialog()
    End Sub

    Private Sub tx_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        ' Sets the selection length to zero at the current start, so a click only places the caret
        ' and leaves nothing highlighted.
        tx.Select(tx.SelectionStart, 0)
    End Sub
End Class
