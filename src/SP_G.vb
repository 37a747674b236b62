''' <summary>
''' Loads one record of comma-separated values from the file named by file_name into a large set of
''' string fields when the form opens. On Button2 it builds a text report from a few of those
''' fields. The report tests three price ratios against 1.5 times a sector value and checks a rating
''' field for "Buy", scoring one point per passing test out of four. The assembled text is kept in
''' zzz, with the verdict line in a1, before Report_Form is shown as a modal dialog. Button2 relies
''' on the values Load stored, and Button1 closes and disposes the form.
''' </summary>
Public Class SP_G

    ''' <summary>
    ''' Close followed by Dispose ends the form and releases its controls; the Refresh and
    ''' Invalidate calls only repaint.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Refresh()
        Invalidate()
        Close()
        Dispose()
        Refresh()
    End Sub

    Private Sub SP_G_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Refresh()
        Invalidate()
        Dim MyReader As FileIO.TextFieldParser
        'Open the file specified into the TextFieldParser...Do not attempt to open a OpenTextFileReader on that file
        MyReader = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        'retrieve a collections of strings uUsing the etreived delimiter information. A string array is required to do this
        MyReader.Delimiters = New String() {","}
        'Read from the file Until empty
        While Not MyReader.EndOfData
            ' ReadFields splits one line on commas and honours quoted fields. Each row needs at
            ' least 138 fields (indexes 0 to 137), or an IndexOutOfRangeException stops the loop
            ' and leaves the remaining fields unassigned.
            Dim strFields() As String = MyReader.ReadFields()
            ' Each pass overwrites the same fields, so with several rows only the last row's
            ' values survive, and an empty file leaves every field unchanged.
            ucbw = strFields(0)
            ucbx = strFields(1)
            ucby = strFields(2)
            ucb61 = strFields(3)
            ucbz = strFields(4)
            ucb2 = strFields(5)
            ucb3 = strFields(6)
            ucb11 = strFields(7)
            ucb1 = strFields(8)
            ucb29 = strFields(9)
            ucb65 = strFields(10)
            ucb66 = strFields(11)
            ubs = strFields(12)
            upl = strFields(13)
            ucf = strFields(14)
            ura = strFields(15)
            uqr = strFields(16)
            up1bs = strFields(17)
            up1pl = strFields(18)
            up1cf = strFields(19)
            up1ra = strFields(20)
            up1qr = strFields(21)
            up2bs = strFields(22)
            up2pl = strFields(23)
            up2cf = strFields(24)
            up2ra = strFields(25)
            up2qr = strFields(26)
            ucb36x = strFields(27)
            ucb68 = strFields(28)
            ucb1x = strFields(29)
            ucb1y = strFields(30)
            uhp1 = strFields(31)
            ulp1 = strFields(32)
            uhp2 = strFields(33)
            ulp2 = strFields(34)
            uhp3 = strFields(35)
            ulp3 = strFields(36)
            uhp4 = strFields(37)
            ulp4 = strFields(38)
            ut1 = strFields(39)
            ut2 = strFields(40)
            ut3 = strFields(41)
            ut4 = strFields(42)
            ut5 = strFields(43)
            ut6 = strFields(44)
            ut7 = strFields(45)
            ut8 = strFields(46)
            ut9 = strFields(47)
            ucb60 = strFields(48)
            ucb52 = strFields(49)
            uxp1 = strFields(50)
            uxp2 = strFields(51)
            ucb10 = strFields(52)
            ucb12 = strFields(53)
            ucb13 = strFields(54)
            ucb14 = strFields(55)
            ucb15 = strFields(56)
            ucb17 = strFields(57)
            ucb18 = strFields(58)
            ucb19 = strFields(59)
            ucb20 = strFields(60)
            ucb20x = strFields(61)
            ucb20y = strFields(62)
            ucb21 = strFields(63)
            ucb21x = strFields(64)
            ucb22 = strFields(65)
            ucb6x = strFields(66)
            ucb6y = strFields(67)
            ucb36 = strFields(68)
            ucb37 = strFields(69)
            ucb38 = strFields(70)
            ucb39 = strFields(71)
            ucb30 = strFields(72)
            ucb31 = strFields(73)
            ucb32 = strFields(74)
            ucb15x = strFields(75)
            ucb13x = strFields(76)
            ucb15y = strFields(77)
            ucb33 = strFields(78)
            ucb33x = strFields(79)
            ucb34 = strFields(80)
            ucb35 = strFields(81)
            ucb40 = strFields(82)
            ucb41 = strFields(83)
            ucb42 = strFields(84)
            ucb43 = strFields(85)
            ucb43x = strFields(86)
            ucb58 = strFields(87)
            ucb44 = strFields(88)
            ucb46 = strFields(89)
            ucb47 = strFields(90)
            ucb57 = strFields(91)
            ucb48 = strFields(92)
            ucb50 = strFields(93)
            ucb49 = strFields(94)
            ucb51 = strFields(95)
            ucb67 = strFields(96)
            ucb30x = strFields(97)
            ucb15z = strFields(98)
            ucb20z = strFields(99)
            ucb69 = strFields(100)
            ucb70 = strFields(101)
            ucb8y = strFields(102)
            ucb53 = strFields(103)
            ucb21y = strFields(104)
            ucb59 = strFields(105)
            ucb73 = strFields(106)
            ucb62 = strFields(107)
            ucb63 = strFields(108)
            ucb4 = strFields(109)
            ucb5 = strFields(110)
            ucb6 = strFields(111)
            ucb7 = strFields(112)
            ucb8 = strFields(113)
            ucb8x = strFields(114)
            ucb9 = strFields(115)
            ucb64 = strFields(116)
            ubva = strFields(117)
            uitr = strFields(118)
            ucb24 = strFields(119)
            ucb56 = strFields(120)
            ucb26 = strFields(121)
            ucb27 = strFields(122)
            ucb28 = strFields(123)
            ucb45 = strFields(124)
            ucb71 = strFields(125)
            ucb54 = strFields(126)
            ucb55 = strFields(127)
            ucb25 = strFields(128)
            ucb40x = strFields(129)
            ucb72 = strFields(130)
            ucb16 = strFields(131)
            ucb23 = strFields(132)
            ucb74 = strFields(133)
            ucb75 = strFields(134)
            ucb76 = strFields(135)
            uxp3 = strFields(136)
            uxp4 = strFields(137)
        End While
        Finally
        ' Runs whether the loop finishes or throws, so the file is released even when a row is too
        ' short.
        MyReader.Close()
        MyReader.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Refresh()
        Invalidate()
        ' Every report line below ends with lf, so it must be set before any of them is built.
        lf = Constants.vbNewLine
        ' Clearing zzz makes a second click rebuild the report instead of appending to the
        ' previous text.
        zzz = ""
        Dim aaa As String = "------------------------------------------------------------------" & lf & lf
        Dim bbb As String = "                S and P GUIDE FOR SUPER GROWTH" & lf & lf
        Dim bb As String = "File Name : " & file_name & lf & lf
        ' The month name follows the current culture, for example "05 March 2024" under English
        ' settings.
        Dim bbc As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        Dim b1 As String = "Company:      " & ucbw & lf & lf
        Dim b2 As String = "Stick No.:      " & ucbx & lf & lf
        Dim b3 As String = "Stock Exchange:      " & ucby & lf & lf
        Dim b4 As String = "Reference:      " & ucb61 & lf & lf
        Dim b5 As String = "CMP:      " & ucb1 & lf & lf

        zzz = bbb + bb + bbc + b1 + b2 + b3 + b4 + b5

        Dim lll1 As String = ""
        Dim lll2 As String = ""
        Dim lll3 As String = ""
        Dim lll4 As String = ""
        Dim lll5 As String = ""
        Dim lll6 As String = ""
        Dim lll7 As String = ""
        Dim lll8 As String = ""
        Dim lll9 As String = ""
        Dim lll0 As String = ""
        Dim total As Integer = 0

        ' Val reads leading numeric text and returns 0 for anything it cannot parse, so a blank or
        ' non-numeric divisor fails the zero guard and the test counts False instead of dividing.
        ' Example: ucb1 = 150 and ubva = 50 give 3; with ucb25 = 2 the threshold is 3, so 3 >= 3
        ' passes and scores a point.
        If Val(ubva) <> 0 AndAlso Val(ucb1) / Val(ubva) >= 1.5 * Val(ucb25) Then
            total += 1
            lll1 = " P/BV > = 1.5 * P/BV_Sector:      True" & lf & lf
        Else
            lll1 = " P/BV > = 1.5 * P/BV_Sector:      False" & lf & lf
        End If
        ' Uses the same pattern with ucb6 as divisor and ucb23 as the sector value; 200 / 10 = 20
        ' against 1.5 * 12 = 18 passes.
        If Val(ucb6) <> 0 AndAlso Val(ucb1) / Val(ucb6) >= 1.5 * Val(ucb23) Then
            total += 1
            lll2 = "P/E > = 1.5 * P/E_Sector:      True" & lf & lf
        Else
            lll2 = "P/E > = 1.5 * P/E_Sector:      False" & lf & lf
        End If
        ' Multiplies before dividing. With ucb1 = 100, ucb10 = 2 and ucb13 = 50 the ratio is 4,
        ' which passes against ucb27 = 2 (threshold 3) but fails against ucb27 = 3 (threshold
        ' 4.5).
        If Val(ucb13) <> 0 AndAlso Val(ucb1) * Val(ucb10) / Val(ucb13) >= 1.5 * Val(ucb27) Then
            total += 1
            lll3 = "PSR > = 1.5 * PSR_Sector:      True" & lf & lf
        Else
            lll3 = "PSR > = 1.5 * PSR_Sector:      False" & lf & lf
        End If
        ' Only a field equal to "Buy" scores; any other value, including an empty field, counts
        ' False.
        If ucb68 = "Buy" Then
            total += 1
            lll4 = "Consensus Buy Rating by 3 Analysists:      True" & lf & lf
        Else
            lll4 = "Consensus Buy Rating by 3 Analysists:      False" & lf & lf
        End If
        ' The BUY verdict needs all four tests to pass; any score from 0 to 3 gives the negative
        ' line.
        If total = 4 Then
            a1 = "Total Points out of 4 = " + total.ToString + "  S & P Growth Stock : BUY" + lf
        Else
            a1 = "Total Points out of 4 = " + total.ToString + "  Not A  S & P Growth Stock." + lf
        End If
        ' Separator lines bracket the four test results, and a1 closes the scored section ahead of
        ' the notes.
        zzz = zzz + aaa + lll1 + lll2 + lll3 + lll4 + aaa + a1

        Dim notef As String = "Note :" & lf & lf
        Dim note1 As String = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        Dim note2 As String = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        Dim note3 As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        Dim note4 As String = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        Dim note5 As String = "Sell if 50 dma < 200 dma." & lf & lf
        Dim note6 As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        Dim note7 As String = "This Criteria is suitably modified to suit available parameters." & lf
        zzz = zzz + lf + aaa + notef + note1 + note2 + note3 + note4 + note5 + note6 + note7
        ' ShowDialog blocks this handler until Report_Form closes; zzz and a1 are already complete
        ' when it opens.
        Report_Form.ShowDialog()

    End Sub
End Class
