''' <summary>
''' Screens a stock as a turn-around candidate from one comma-separated file. On load, each row of
''' the file named by file_name is read into variables not declared in this class, so the report
''' works from whatever the last row left there. Clicking Button2 scores six tests on those values
''' and builds the report text in zzz, with a verdict line in a1, before Report_Form opens modally.
''' Load must run before Button2 is used, because the report reads only the values it leaves behind.
''' Button1 closes and disposes the form.
''' </summary>
Public Class Turn_Around

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Invalidate()
        ' Closing and then disposing ends this form instance, so showing the screen again needs a
        ' new instance, whose Load handler reads the file again.
        Me.Close()
        Me.Dispose()
        Me.Refresh()

    End Sub

    Private Sub Turn_Around_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Refresh()
        Me.Invalidate()

        ' With Delimiters set to a comma, TextFieldParser splits each line into fields and by
        ' default treats double-quoted fields as one value, so a quoted comma does not shift the
        ' columns.
        Dim MyReader As New Microsoft.VisualBasic.FileIO.
        TextFieldParser(file_name)
        Dim currentRow As String()
        Dim delimitersToUse As String() = New String() {","}
        MyReader.Delimiters = delimitersToUse
        Try
        ' Each pass overwrites every variable, so after the loop they hold only the last row. An
        ' empty file skips the loop and leaves them with their earlier values. A row with fewer
        ' than 138 fields throws IndexOutOfRangeException at the first missing index, and the
        ' assignments made before it stay in place.
        Do While Not MyReader.EndOfData
            currentRow = MyReader.ReadFields()
            ' Column positions are fixed, with indexes 0 to 137 mapped one-to-one onto the
            ' variables below. Reordering the file's columns or these lines changes what the
            ' report shows and tests.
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
            uxp4 = currentRow(137)
        Loop
        Finally
        ' Finally runs on both normal completion and an exception, so the file is released either
        ' way; an exception still propagates out of Load.
        MyReader.Close()
        MyReader.Dispose()
        End Try

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Refresh()
        Me.Invalidate()

        ' zzz is cleared so that a second click builds a fresh report instead of appending to the
        ' previous one.
        lf = ControlChars.NewLine
        zzz = ""

        Dim xyz As String
        Dim qqq As String
        Dim ppp As String
        Dim ttt As String
        Dim jjj As String
        Dim hhh As String
        Dim aaa As String
        Dim bbb As String
        Dim ccc As String

        Dim Int_Line As String = "------------------------------------------------------------------" + lf + lf
        xyz = "                TURN AROUND STOCKS" + lf + lf
        qqq = "File Name : " + file_name + lf + lf
        ' The "dd MMMM yyyy" pattern gives a two-digit day, the full month name in the current
        ' culture and a four-digit year.
        ppp = "Date : " + Format(DateTime.Today, "dd MMMM yyyy") + lf + lf
        ttt = "Company:      " + ucbw + lf + lf
        jjj = "Stick No.:      " + ucbx + lf + lf
        hhh = "Stock Exchange:      " + ucby + lf + lf
        aaa = "Reference:      " + ucb61 + lf + lf
        bbb = "CMP:      " + ucb1 + lf + lf

        zzz = xyz + qqq + ppp + ttt + jjj + hhh + aaa + bbb


        Dim mmm As String = ""
        Dim nnn As String = ""
        Dim ooo As String = ""
        Dim ppx As String = ""
        Dim pqq As String = ""
        Dim prr As String = ""
        Dim pss As String = ""
        Dim ptt As String = ""
        Dim puu As String = ""
        Dim paa As String = ""
        ' rpt counts how many of the six tests below pass, from 0 to 6.
        Dim rpt As Integer = 0


        ' Val reads the leading number of a string and returns 0 for empty or non-numeric text, so
        ' a missing value compares as 0. For example, "12", "10" and "8" give 12 > 10 and 10 > 8,
        ' so this is True. Equal values fail, because both comparisons are strict.
        If (Val(ucb6) > Val(ucb36)) And (Val(ucb36) > Val(ucb37)) Then
            rpt = rpt + 1
            mmm = "EPS Increase Over Past 2 Years.:      True" + lf + lf
        Else
            mmm = "EPS Increase Over Past 2 Years.:      False" + lf + lf
        End If

        If Val(ucb67) > 0 Then
            rpt = rpt + 1
            nnn = "Cash EPS (CPS) > 0:      True" + lf + lf
        Else
            nnn = "Cash EPS (CPS) > 0:      False" + lf + lf
        End If

        ' This and the Buy test below compare text, not numbers, so any value other than the exact
        ' word, including an empty field, fails.
        If ut3 = "Yes" Then
            rpt = rpt + 1
            ooo = "Stock in Uptrend:      True" + lf + lf
        Else
            ooo = "Stock in Uptrend:      False" + lf + lf
        End If
        If ucb68 = "Buy" Then
            rpt = rpt + 1
            ppx = "Buy Rating by 3 Analysist:      True" + lf + lf
        Else
            ppx = "Buy Rating by 3 Analysist:      False" + lf + lf
        End If
        ' The product of the two values must exceed 500. For example, 250 * 3 = 750 passes, while
        ' 100 * 4 = 400 fails.
        If Val(ucb1) * Val(ucb10) > 500 Then
            rpt = rpt + 1
            pqq = "Mkt Cap. > 500 Crores:      True" + lf + lf
        Else
            pqq = "Mkt Cap. > 500 Crores:      False" + lf + lf
        End If
        ' The comparison is strictly greater, so equal values, or two empty fields that Val turns
        ' into 0 and 0, score nothing.
        If Val(ut5) > Val(ut6) Then
            rpt = rpt + 1
            prr = "Current Volumn > Ave. Volume:      True" + lf + lf
        Else
            prr = "Current Volumn > Ave. Volume:      False" + lf + lf
        End If

        ' Only a perfect score gives the BUY verdict. For example, five passes produce "Total
        ' Points out of 6 = 5  Not A Turn Around Stock."
        If rpt = 6 Then
            a1 = "Total Points out of 6 = " & rpt.ToString & "  Turn Around Stock : BUY" & lf
        Else
            a1 = "Total Points out of 6 = " & rpt.ToString & "  Not A Turn Around Stock." & lf
        End If


        ' The report order is header, separator, the six test lines, separator and then the
        ' verdict line.
        zzz = zzz & Int_Line + mmm + nnn + ooo + ppx + pqq + prr + Int_Line + a1




        Dim nt1 As String
        Dim nt2 As String
        Dim nt3 As String
        Dim nt4 As String
        Dim nt5 As String
        Dim nt6 As String
        Dim nt7 As String
        Dim nt8 As String


        nt1 = "Note :" + lf + lf
        nt2 = "Read this Valuation Report in Conjunction with Technicals." + lf + lf
        nt3 = "If Buy, then Hold the Stock Till Value Comes Out." + lf + lf
        nt4 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        nt5 = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        nt6 = "Sell if 50 dma < 200 dma." + lf + lf
        nt7 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        nt8 = "This Criteria is suitably modified to suit available parameters." + lf

        ' The notes are fixed text that does not depend on the file's values. They are appended
        ' after a blank line and a separator.
        zzz = zzz & lf & Int_Line & nt1 & nt2 & nt3 & nt4 & nt5 & nt6 & nt7 & nt8

        ' ShowDialog blocks this handler until the report form closes, and zzz and a1 are fully
        ' built before it opens.
        Report_Form.ShowDialog()

    End Sub
End Class
