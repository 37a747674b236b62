''' <summary>
''' Scores one stock record from a comma-separated file against nine value and profitability checks
''' and builds a plain-text report from the result. On load, each record of the file named by
''' file_name is split into fields and copied by position into variables declared outside this
''' class, so a file with several rows leaves the last row's values in place. Button2 reads those
''' variables, counts the checks that pass and writes the whole report into the outside zzz string
''' before Report_Form is shown modally. Button1 closes the form.
''' </summary>
Public Class High_ROE


    ''' <summary>
    ''' Closes and disposes the form; the loaded values stay in the outside variables, and a new
    ''' High_ROE form reads the file again in its own Load.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub High_ROE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        ' The parser is opened before the Try, so a failure to open file_name throws out of Load
        ' without reaching the Finally; once it is open, the Finally closes it even if a row is
        ' too short.
        Dim parser As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        parser.Delimiters = New String() {","}

        Dim csvData() As String

        ' Every record overwrites the same variables, so only the values of the last row read
        ' remain after the loop.
        While Not parser.EndOfData
            ' ReadFields splits on commas and returns one string per field; each row needs at
            ' least 138 fields (indices 0 to 137), or an index past the end throws and ends the
            ' loop with that row only partly copied.
            csvData = parser.ReadFields


            ' Fields are mapped purely by column position, so inserting, removing or reordering a
            ' column in the file shifts every later variable; this order must match the file's
            ' column order exactly.
            ucbw = csvData(0)
            ucbx = csvData(1)
            ucby = csvData(2)
            ucb61 = csvData(3)
            ucbz = csvData(4)
            ucb2 = csvData(5)
            ucb3 = csvData(6)
            ucb11 = csvData(7)
            ucb1 = csvData(8)
            ucb29 = csvData(9)
            ucb65 = csvData(10)
            ucb66 = csvData(11)
            ubs = csvData(12)
            upl = csvData(13)
            ucf = csvData(14)
            ura = csvData(15)
            uqr = csvData(16)
            up1bs = csvData(17)
            up1pl = csvData(18)
            up1cf = csvData(19)
            up1ra = csvData(20)
            up1qr = csvData(21)
            up2bs = csvData(22)
            up2pl = csvData(23)
            up2cf = csvData(24)
            up2ra = csvData(25)
            up2qr = csvData(26)
            ucb36x = csvData(27)
            ucb68 = csvData(28)
            ucb1x = csvData(29)
            ucb1y = csvData(30)
            uhp1 = csvData(31)
            ulp1 = csvData(32)
            uhp2 = csvData(33)
            ulp2 = csvData(34)
            uhp3 = csvData(35)
            ulp3 = csvData(36)
            uhp4 = csvData(37)
            ulp4 = csvData(38)
            ut1 = csvData(39)
            ut2 = csvData(40)
            ut3 = csvData(41)
            ut4 = csvData(42)
            ut5 = csvData(43)
            ut6 = csvData(44)
            ut7 = csvData(45)
            ut8 = csvData(46)
            ut9 = csvData(47)
            ucb60 = csvData(48)
            ucb52 = csvData(49)
            uxp1 = csvData(50)
            uxp2 = csvData(51)
            ucb10 = csvData(52)
            ucb12 = csvData(53)
            ucb13 = csvData(54)
            ucb14 = csvData(55)
            ucb15 = csvData(56)
            ucb17 = csvData(57)
            ucb18 = csvData(58)
            ucb19 = csvData(59)
            ucb20 = csvData(60)
            ucb20x = csvData(61)
            ucb20y = csvData(62)
            ucb21 = csvData(63)
            ucb21x = csvData(64)
            ucb22 = csvData(65)
            ucb6x = csvData(66)
            ucb6y = csvData(67)
            ucb36 = csvData(68)
            ucb37 = csvData(69)
            ucb38 = csvData(70)
            ucb39 = csvData(71)
            ucb30 = csvData(72)
            ucb31 = csvData(73)
            ucb32 = csvData(74)
            ucb15x = csvData(75)
            ucb13x = csvData(76)
            ucb15y = csvData(77)
            ucb33 = csvData(78)
            ucb33x = csvData(79)
            ucb34 = csvData(80)
            ucb35 = csvData(81)
            ucb40 = csvData(82)
            ucb41 = csvData(83)
            ucb42 = csvData(84)
            ucb43 = csvData(85)
            ucb43x = csvData(86)
            ucb58 = csvData(87)
            ucb44 = csvData(88)
            ucb46 = csvData(89)
            ucb47 = csvData(90)
            ucb57 = csvData(91)
            ucb48 = csvData(92)
            ucb50 = csvData(93)
            ucb49 = csvData(94)
            ucb51 = csvData(95)
            ucb67 = csvData(96)
            ucb30x = csvData(97)
            ucb15z = csvData(98)
            ucb20z = csvData(99)
            ucb69 = csvData(100)
            ucb70 = csvData(101)
            ucb8y = csvData(102)
            ucb53 = csvData(103)
            ucb21y = csvData(104)
            ucb59 = csvData(105)
            ucb73 = csvData(106)
            ucb62 = csvData(107)
            ucb63 = csvData(108)
            ucb4 = csvData(109)
            ucb5 = csvData(110)
            ucb6 = csvData(111)
            ucb7 = csvData(112)
            ucb8 = csvData(113)
            ucb8x = csvData(114)
            ucb9 = csvData(115)
            ucb64 = csvData(116)
            ubva = csvData(117)
            uitr = csvData(118)
            ucb24 = csvData(119)
            ucb56 = csvData(120)
            ucb26 = csvData(121)
            ucb27 = csvData(122)
            ucb28 = csvData(123)
            ucb45 = csvData(124)
            ucb71 = csvData(125)
            ucb54 = csvData(126)
            ucb55 = csvData(127)
            ucb25 = csvData(128)
            ucb40x = csvData(129)
            ucb72 = csvData(130)
            ucb16 = csvData(131)
            ucb23 = csvData(132)

            ' Columns 133 to 137 come last, so a row with exactly 133 fields fails here, after
            ' ucb23 and all earlier values from that row have already been set.
            ucb74 = csvData(133)
            ucb75 = csvData(134)
            ucb76 = csvData(135)

            uxp3 = csvData(136)
            uxp4 = csvData(137)
        End While

        Finally
        parser.Close()
        parser.Dispose()
        End Try



    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' lf is a carriage return plus line feed pair, and zzz is emptied so repeated clicks build
        ' one fresh report instead of appending to the previous one.
        lf = Chr(13) + Chr(10)
        zzz = ""

        Dim headr, h1, h2, h3, h4, h5, h6, h7, h8 As String
        Dim h9, h10, h11, h12, h13, h14 As String
        Dim p1 As String = ""
        Dim p1_2, p1_3, p1_4, p1_5, p1_6, p1_7, p1_8 As String
        Dim p1_9, p1_10, p1_11 As String
        Dim p1_12 As String = ""
        Dim p1_13, p1_14, p1_15 As String
        Dim p1_16 As String = ""
        Dim p1_17 As String = ""
        Dim p1_18 As String = ""
        Dim uub1_9 As String = ""
        Dim uub1_10 As String = ""
        Dim uub1_11 As String = ""
        Dim uub1_12 As String = ""
        Dim uub1_13 As String = ""
        Dim uub1_14 As String = ""
        Dim uub1_15 As String = ""
        Dim uub1_16 As String = ""
        Dim uub1_17 As String = ""
        Dim uub1_18 As String = ""
        Dim p1_19 As String = ""
        Dim p1_20 As String = ""
        Dim p1_21 As String = ""
        Dim p1_22 As String = ""
        Dim p1_23 As String = ""
        Dim p1_24 As String = ""
        Dim p1_25 As String = ""
        Dim p1_26 As String = ""
        Dim p1_27 As String = ""
        Dim p1_28 As String = ""
        Dim p1_29 As String = ""
        Dim p1_30 As String = ""
        Dim p1_31 As String = ""
        Dim p1_32 As String = ""
        Dim p1_33 As String = ""
        Dim p1_34 As String = ""

        ' headr is a dashed rule used as a separator before the checks, before the verdict and
        ' before the notes.
        headr = "------------------------------------------------------------------" + lf + lf
        h1 = "                HIGH ROE AT RESONABLE PRICE" + lf + lf
        h2 = "File Name : " + file_name + lf + lf
        ' Today's date is formatted as a two-digit day, the full month name and a four-digit year.
        h3 = ("Date : ") + Format(Date.Today, "dd MMMM yyyy") + lf + lf
        h4 = ("Company:      ") + ucbw + lf + lf
        h5 = ("Stick No.:      ") + ucbx + lf + lf
        h6 = ("Stock Exchange:      ") + ucby + lf + lf
        h7 = ("Reference:      ") + ucb61 + lf + lf
        ' The price printed as CMP is ucb1, the same value used as the numerator of both ratio
        ' checks below.
        h8 = ("CMP:      ") + ucb1 + lf + lf
        zzz = h1 + h2 + h3 + h4 + h5 + h6 + h7 + h8

        ' Each of the nine checks adds one point and sets one True or False line; Val reads only
        ' the leading numeric part of the stored text, so a blank or non-numeric field counts as
        ' 0.
        Dim pts As Integer
        pts = 0
        If Val(ucb4) > 15 Then
            pts = pts + 1
            p1 = " ROE > 15:      True" + lf + lf
        Else
            p1 = " ROE > 15:      False" + lf + lf
        End If

        ' With both fields blank, 0 > 0 is False, so missing data fails this comparison instead of
        ' passing it.
        If Val(ucb4) > Val(ucb26) Then
            pts = pts + 1
            p1_2 = " ROE > ROE_Sector:      True" + lf + lf
        Else
            p1_2 = " ROE > ROE_Sector:      False" + lf + lf
        End If

        If Val(ucb12) > 0 Then
            pts = pts + 1
            p1_5 = " CAGR_EPS_5_Year > 0:      True" + lf + lf
        Else
            p1_5 = " CAGR_EPS_5_Year > 0:      False" + lf + lf
        End If

        If Val(ucb6x) > Val(ucb24) Then
            pts = pts + 1
            p1_7 = " EPS_G_Y/Y > EPS_G_Y/Y_Sector:      True" + lf + lf
        Else
            p1_7 = " EPS_G_Y/Y > EPS_G_Y/Y_Sector:      False" + lf + lf
        End If

        ' The ratio is computed only when ucb6 is positive, which avoids dividing by zero and
        ' stops a negative divisor from producing a negative ratio that would pass; for example,
        ' ucb1 of 200 and ucb6 of 10 give 20, which passes against a ucb23 of 25.
        If Val(ucb6) > 0 AndAlso Val(ucb1) / Val(ucb6) < Val(ucb23) Then
            pts = pts + 1
            p1_10 = " P/E < P/E_Sector:      True" + lf + lf
        Else
            p1_10 = " P/E < P/E_Sector:      False" + lf + lf
        End If

        ' Uses the same guard with a fixed limit of 2: ucb1 of 150 over ubva of 100 gives 1.5 and
        ' passes, while 250 over 100 gives 2.5 and fails.
        If Val(ubva) > 0 AndAlso Val(ucb1) / Val(ubva) < 2 Then
            pts = pts + 1
            p1_11 = " P/B < 2:      True" + lf + lf
        Else
            p1_11 = " P/B < 2:      False" + lf + lf
        End If

        If Val(ucb20) > Val(ucb28) Then
            pts = pts + 1
            uub1_9 = " NPM > NPM_Sector:      True" + lf + lf
        Else
            uub1_9 = " NPM > NPM_Sector:      False" + lf + lf
        End If

        ' Unlike the other checks this one passes at zero or below, so a blank or non-numeric
        ' ucb33 earns a point.
        If Val(ucb33) <= 0 Then
            pts = pts + 1
            uub1_10 = " D/E_G < =  0:      True" + lf + lf
        Else
            uub1_10 = " D/E_G < =  0:      False" + lf + lf
        End If

        If Val(ucb29) > 0 Then
            pts = pts + 1
            uub1_11 = " P/FCF > 0:      True" + lf + lf
        Else
            uub1_11 = " P/FCF > 0:      False" + lf + lf
        End If


        ' Only a full score qualifies, so 8 out of 9 still prints the not-reasonably-priced
        ' verdict; a1 lives outside this method and keeps the last verdict after the report is
        ' shown.
        If pts = 9 Then

            a1 = "Total Points out of 9 = " + pts.ToString + "  Resonably Priced ROE : BUY" + lf
        Else
            a1 = "Total Points out of 9 = " + pts.ToString + "  Not A Resonably Priced ROE." + lf
        End If

        ' The checks are listed in the order they were scored, between two headr rules, with the
        ' verdict last.
        zzz = zzz + headr + p1 _
        + p1_2 + p1_5 + p1_7 _
        + p1_10 + p1_11 + uub1_9 _
        + uub1_10 + uub1_11 + headr _
        + a1


        ' The notes are fixed text that does not depend on the score, appended after a blank line
        ' and a further rule.
        p1_13 = "Note :" + lf + lf
        p1_9 = "Read this Valuation Report in Conjunction with Technicals." + lf + lf
        p1_12 = "Buy only if Trend is Up." + lf + lf
        p1_14 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        p1_15 = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        p1_16 = "Sell if 50 dma < 200 dma." + lf + lf
        p1_17 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        p1_18 = "This Criteria is suitably modified to suit available parameters." + lf

        zzz = zzz + lf + headr + p1_13 + p1_9 + p1_12 _
        + p1_14 + p1_15 + p1_16 + p1_17 _
        + p1_18

        ' ShowDialog blocks until Report_Form closes, and by this point zzz holds the complete
        ' report text.
        Report_Form.ShowDialog()


    End Sub


End Class
