''' <summary>
''' Reads a comma-separated file named by file_name when the form loads, copying each field by
''' column position into a long set of shared string variables. Button2 then scores seven growth
''' criteria from a few of those values and builds a plain-text report in zzz, then opens
''' Report_Form as a modal dialog. Button2 reads no file itself, so its results depend only on what
''' the Load handler and other shared state left in those variables. Button1 closes and disposes the
''' form, and clicking tx collapses its selection.
''' </summary>
Public Class Peter

    ''' <summary>
    ''' Closes the form and then disposes it; the Refresh calls around these only force a repaint.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub Peter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        ' If the file cannot be opened, the exception is raised before the Try, so the Finally
        ' block below never runs.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Dim currentRow As String()
        MyReader.Delimiters = New String() {","}
        Try
        ' Fields map by fixed index, from column 0 into ucbw through column 137 into uxp4. Each
        ' row overwrites the same variables, so after the loop only the last row's values remain.
        ' A row with fewer than 138 fields throws at the first missing index, and the earlier
        ' assignments from that row stay in place.
        While Not MyReader.EndOfData
            currentRow = MyReader.ReadFields()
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
        End While
        Finally
        ' Because this is in Finally, the file is released even when a read or an index fails
        ' partway through a row.
        MyReader.Close()
        MyReader.Dispose()
        End Try
        '-------------------------------------------------------
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' zzz accumulates the whole report, so it is cleared here and each click builds the text
        ' from scratch.
        lf = vbNewLine
        zzz = ""
        '--------------------------------------------------------------------------------------

        Dim cs1e1 As String
        Dim cs2 As String
        Dim ct1 As String
        Dim ct2 As String
        Dim ct3 As String
        Dim ct4 As String
        Dim s1 As String
        Dim s2 As String
        Dim s3 As String
        Dim i As Integer
        Dim PEG As String
        Dim PEG1, peg2 As Double
        '----------------------------
        Dim a2, a3, a4, a5, a4x, a6, a7, a8, a9, a1x As String
        Dim a2x As String = ""
        Dim e1, e2, e3, e4, e5, e6, e7, e8, e9, e1x As String
        Dim e2x As String = ""
        Dim f2, f3 As String
        Dim f2x As String = ""
        Dim f3x As String = ""
        Dim c2x As String = ""
        Dim cs3 As String = ""
        Dim cs4 As String = ""
        '----------------------------------
        a2 = ""
        a3 = ""
        a4 = ""
        a5 = ""
        a4x = ""
        a6 = ""
        a7 = ""
        a8 = ""
        a9 = ""
        a1x = ""
        '-------------
        e1 = ""
        e2 = ""
        e3 = ""
        e4 = ""
        e5 = ""
        e6 = ""
        e7 = ""
        e8 = ""
        e9 = ""
        e1x = ""
        '---------------
        f2 = ""
        f3 = ""
        '----------------------------------------------------------------
        s1 = "------------------------------------------------------------------" & lf & lf
        s2 = "                PETER LYNCH - GROWTH STOCK" & lf & lf
        s3 = "File Name : " & file_name & lf & lf
        cs1e1 = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        cs2 = "Company:      " & ucbw & lf & lf
        ct1 = "Stick No.:      " & ucbx & lf & lf
        ct2 = "Stock Exchange:      " & ucby & lf & lf
        ct3 = "Reference:      " & ucb61 & lf & lf
        ct4 = "CMP:      " & ucb1 & lf & lf
        zzz = s2 & s3 & cs1e1 & cs2 & ct1 & ct2 & ct3 & ct4
        '------------------------------------------------------------------------------------------------------
        i = 0
        ' PEG1 is ucb1 (labelled CMP) divided by ucb6, and peg2 divides that by the growth figure
        ' ucb6x. For example, 300 / 15 gives PEG1 = 20, which fails the strict P/E < 20 test. With
        ' ucb6x = 40, peg2 = 0.5, which passes. Val turns non-numeric text into 0, and a zero
        ' divisor yields Infinity or NaN; both fail the two-sided range checks.
        PEG1 = Val(ucb1) / Val(ucb6)
        peg2 = PEG1 / Val(ucb6x)
        ' Both ratio tests require a value above zero, so negative earnings or negative growth
        ' never score.
        If peg2 > 0 AndAlso peg2 < 0.75 Then
            i = i + 1
            PEG = "PEG < 0.75:      True" & lf & lf
        Else
            PEG = "PEG < 0.75:      False" & lf & lf
        End If
        If PEG1 > 0 AndAlso PEG1 < 20 Then
            i = i + 1
            a2 = "P/E < 20:      True" & lf & lf
        Else
            a2 = "P/E < 20:      False" & lf & lf
        End If
        If Val(ucb6x) > 20 Then
            i = i + 1
            e2 = "EPS_G_Y/Y > 20:      True" & lf & lf
        Else
            e2 = "EPS_G_Y/Y > 20:      False" & lf & lf
        End If
        ' Only the exact text Yes scores a point; any other value, including blank, counts as
        ' False.
        If ut3 = "Yes" Then
            i = i + 1
            f2 = "Stock outperforming Sensex/Nifty for last 3 Months:      True" & lf & lf
        Else
            f2 = "Stock outperforming Sensex/Nifty for last 3 Months:      False" & lf & lf
        End If
        If Val(ucb22) > 15 Then
            i = i + 1
            f3 = " ROCE > 15:      True" & lf & lf
        Else
            f3 = " ROCE > 15:      False" & lf & lf
        End If
        ' Val of a blank or non-numeric field is 0, which passes this test, so a missing D/E value
        ' still earns the point.
        If Val(ucb33x) < 0.33 Then
            i = i + 1
            c2x = " D/E < 0.33:      True" & lf & lf
        Else
            c2x = " D/E < 0.33:      False" & lf & lf
        End If
        If Val(ucb21y) > 50 Then
            i = i + 1
            cs3 = " CAGR_OPM_G_5_Year > 50:      True" & lf & lf
        Else
            cs3 = " CAGR_OPM_G_5_Year > 50:      False" & lf & lf
        End If
        ' A score of six or seven gives the BUY verdict, so at most one criterion may fail. The
        ' verdict goes into the shared a1, not a local variable.
        If i >= 6 Then
            a1 = "Total Points out of 7 = " & i.ToString & "  Excellent Growth Stock : BUY" & lf
        Else
            a1 = "Total Points out of 7 = " & i.ToString & "  Not A Peter Lynch Growth Stock." & lf
        End If

        ' The report order is the header, divider, seven criteria lines, divider, and then the
        ' total.
        zzz = zzz & s1 & PEG & a2 & e2 & f2 & f3 & c2x & cs3 & s1 & a1
        '------------------------------------------------------------------------------------------------------
        '-----------------------------
        Dim a3x, a5x As String
        Dim a4y, a6y As String
        '-------------------------
        a3 = "Note :" & lf & lf
        a4 = "Read this Valuation Report in Conjunction with Technicals." & lf & lf
        a5 = "Buy only if Trend is Up." & lf & lf
        a3x = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        a4x = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        a4y = "Sell if 50 dma < 200 dma." & lf & lf
        a5x = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        a6y = "This Criteria is suitably modified to suit available parameters." & lf
        '------------------
        zzz = zzz & lf & s1 & a3 & a4 & a5 & a3x & a4x & a4y & a5x & a6y

        ' All report text is assembled in zzz before the modal dialog opens, and this handler
        ' resumes only after that form closes.
        Report_Form.ShowDialog()
    End Sub

    Private Sub tx_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        ' Collapses the selection to zero length at its current start on each click, so a click
        ' leaves nothing highlighted.
        tx.Select(tx.SelectionStart, 0)
    End Sub

End Class
