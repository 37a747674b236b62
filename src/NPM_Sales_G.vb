''' <summary>
''' Loads a comma-separated data file into shared variables when the form opens, shows fifteen of
''' those values in text boxes, and on request turns them into a valuation report. The load handler
''' fills the boxes that the calculation handler later reads back, so any edits the user makes to
''' those boxes are used in the calculation. The floor and cap, taken from ucb65 and ucbz, come
''' straight from the loaded variables instead. The calculation compounds the entered EPS over five
''' years, once at the lowest and once at the average of thirteen percentage rates. It then
''' assembles the text in zzz and opens Report_Form modally.
''' </summary>
Public Class NPM_Sales_G

    ''' <summary>
    ''' Closes and disposes the form, discarding its text boxes; the shared variables filled on load
    ''' are left as they are.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Refresh()
        Me.Close()
        Me.Dispose()
        Refresh()
    End Sub

    ''' <summary>
    ''' Computes two share prices from the thirteen rates and the EPS, builds the full report text
    ''' in zzz and shows it. The steps must run in this order: labels and raw texts are captured
    ''' before the c variables are overwritten with report lines, and those lines are appended
    ''' before c4 to c11 are reused for the notes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim t1, t2 As String
        Dim hd1, hd2, hd3, hd4, hd5, hd6, hd7 As String
        Dim A, B, C, D, EE, F, G, H, J, K, Y, PP As Double
        Dim x_cmp, x_eps As Double
        Dim ep0, ep4, lp, hp, yy As Double
        Dim v1, v2, v3, v4, v5, v6, v7, v8, v9, v10, v11, v12, v13 As Double
        Dim xxx, xxy As String
        Dim lb1, lb2, lb3, lb4, lb5, lb6, lb7, lb8, lb9, lb10, lb11, lb12, lb13, lb14, lb15 As String
        Dim c1, c2, c3, c4, c5, c6, c7, c8, c9, c10, c11, c12, c13, c14, c15 As String
        Dim row As Integer

        ' Val returns 0 for blank or non-numeric text, so such input is rejected here too, and the
        ' method stops before zzz changes.
        If Val(cb1.Text) <= 0 Then
            MsgBox("CMP cannot be < = 0.0", , "Data Error")
            cb1.Focus()
            Exit Sub
        End If

        If Val(cb6.Text) <= 0 Then
            MsgBox("EPS cannot be < = 0.0", , "Data Error")
            cb6.Focus()
            Exit Sub
        End If


        ' lf is not local to this method; it is set here before any report line uses it.
        lf = vbCrLf
        ' Captions of the n2 to n16 labels become the prefixes of the report lines.
        lb1 = n2.Text
        lb2 = n3.Text
        lb3 = n4.Text
        lb4 = n5.Text
        lb5 = n6.Text
        lb6 = n7.Text
        lb7 = n8.Text
        lb8 = n9.Text
        lb9 = n10.Text
        lb10 = n11.Text
        lb11 = n12.Text
        lb12 = n13.Text
        lb13 = n14.Text
        lb14 = n15.Text
        lb15 = n16.Text

        ' c1 to c13 keep the raw box text so the report echoes what was typed; the arithmetic uses
        ' Val of the same text.
        c1 = cb20.Text
        c2 = cb21x.Text
        c3 = cb21y.Text
        c4 = cb28.Text
        c5 = cb6y.Text
        c6 = cb12.Text
        c7 = cb24.Text
        c8 = cb15x.Text
        c9 = cb13x.Text
        c10 = cb15y.Text

        c11 = cb54.Text
        c12 = cb56.Text
        c13 = cb55.Text

        ' xxx holds the CMP text and xxy the EPS text, both already checked to be positive.
        xxx = cb1.Text
        xxy = cb6.Text

        ' Pairwise Math.Min calls reduce the thirteen rates to their smallest, PP; a blank box
        ' counts as 0 and can therefore become the minimum.
        A = Math.Min(Val(c1), Val(c2))
        B = Math.Min(Val(c3), Val(c4))
        C = Math.Min(Val(c5), Val(c6))
        D = Math.Min(Val(c7), Val(c8))
        EE = Math.Min(Val(c9), Val(c10))
        F = Math.Min(Val(c11), Val(c12))
        G = Math.Min(Val(c13), Val(A))
        H = Math.Min(Val(B), Val(C))
        J = Math.Min(Val(D), Val(EE))
        Y = Math.Min(Val(F), Val(G))
        K = Math.Min(Val(H), Val(J))
        PP = Math.Min(Val(Y), Val(K))    ' PP = lowest value or I should say least of all EPS_G's calculated in earlier steps
        ' PP never falls below half of ucb65. For example, with ucb65 = 10 a least rate of 8 stays
        ' 8, while a least rate of 3 is raised to 5.
        If PP < (0.5 * Val(ucb65)) Then PP = 0.5 * Val(ucb65)
        ' The percent becomes a yearly factor, and five multiplications compound EPS over five
        ' years. Worked example: PP = 8 and EPS 20 give 20 × 1.08^5 ≈ 29.39, so lp = 5 × 29.39,
        ' rounded, is 146.93.
        x_cmp = PP / 100 + 1
        ep0 = Val(xxy) * x_cmp * x_cmp * x_cmp * x_cmp * x_cmp
        lp = 5 * ep0
        lp = Math.Round(lp, 2)    'Conservative Low Price of share

        ' The divisor is fixed at 13, the number of rates summed, so empty boxes still count
        ' toward it and pull the average down.
        row = 13
        v1 = Val(c1)
        v2 = Val(c2)
        v3 = Val(c3)
        v4 = Val(c4)
        v5 = Val(c5)
        v6 = Val(c6)
        v7 = Val(c7)
        v8 = Val(c8)
        v9 = Val(c9)
        v10 = Val(c10)
        v11 = Val(c11)
        v12 = Val(c12)
        v13 = Val(c13)

        yy = v1 + v2 + v3 + v4 + v5 + v6 + v7 + v8 + v9 + v10 + v11 + v12 + v13
        yy = yy / row
        ' The average is floored first at PP and then at ucb65, rounded, and only afterwards
        ' capped at ucbz, so when ucbz is below the floors the cap wins.
        If yy < PP Then yy = PP
        If yy < Val(ucb65) Then yy = Val(ucb65)
        yy = Math.Round(yy, 2)

        If yy > Val(ucbz) Then yy = Val(ucbz)

        ' This uses the same five-year compounding as lp, applied to the adjusted average. Worked
        ' example: an average of 15 with ucb65 = 10 and ucbz = 12 gives yy = 12, and EPS 20 yields
        ' 20 × 1.12^5 ≈ 35.25, so hp = 176.23.
        x_eps = yy / 100 + 1
        ep4 = Val(xxy) * x_eps * x_eps * x_eps * x_eps * x_eps
        hp = 5 * ep4
        hp = Math.Round(hp, 2)

        ' t1 is a dashed separator placed between report sections.
        t1 = "------------------------------------------------------------------" & lf & lf
        t2 = "                STOCK VALUATION USING NPM AND SALES_G IN %" & lf & lf
        hd1 = "File Name : " & file_name & lf & lf
        hd2 = "Date : " & Format(DateTime.Today, "dd MMMM yyyy") & lf & lf
        hd3 = "Company:      " & ucbw & lf & lf
        hd4 = "Stick No.:      " & ucbx & lf & lf
        hd5 = "Stock Exchange:      " & ucby & lf & lf
        hd6 = "Reference:      " & ucb61 & lf & lf
        hd7 = "CMP:      " & ucb1 & lf & lf

        ' zzz is not local to this method; this assignment replaces any earlier report, starting
        ' with the title and heading lines built from the loaded variables.
        zzz = t2 + hd1 + hd2 + hd3 + hd4 + hd5 + hd6 + hd7 + t1
        ' form the complete portfolio here

        c1 = lb1 & ":      " & c1 & lf & lf
        c2 = lb2 & ":      " & c2 & lf & lf
        c3 = lb3 & ":      " & c3 & lf & lf
        c4 = lb4 & ":      " & c4 & lf & lf
        c5 = lb5 & ":      " & c5 & lf & lf
        c6 = lb6 & ":      " & c6 & lf & lf
        c7 = lb7 & ":      " & c7 & lf & lf
        c8 = lb8 & ":      " & c8 & lf & lf
        c9 = lb9 & ":      " & c9 & lf & lf
        c10 = lb10 & ":      " & c10 & lf & lf
        c11 = lb11 & ":      " & c11 & lf & lf
        c12 = lb12 & ":      " & c12 & lf & lf
        c13 = lb13 & ":      " & c13 & lf & lf
        ' The last two lines pair the n15 caption with the EPS text and the n16 caption with the
        ' CMP text.
        c14 = lb14 & ":      " & xxy & lf & lf
        c15 = lb15 & ":      " & xxx & lf & lf

        ' All input lines are appended here, before c4 to c11 are overwritten with note text
        ' below.
        zzz = zzz + c1 + c2 + c3 + c4 + c5 + c6 + c7 + c8 + c9 + c10 + c11 + c12
        zzz = zzz + c13 + c14 + c15
        '   fininished forming the complete portfolio
        v12 = Math.Round(v12, 2)

        ' The result lines report the adjusted average rate yy, then hp as the intrinsic value and
        ' lp as the lower limit.
        a1 = "Average Expected EPS Growth Per Annum = " & yy.ToString & " %" & lf & lf
        a2 = "Intrinsic Value of Stock = " & hp.ToString & lf & lf
        a3 = "Conservative Lower Limiting Value of Stock = " & lp.ToString & lf

        zzz = zzz & t1 & a1 & a2 & a3

        ' c4 to c11 are reused for fixed advisory notes; their earlier contents are already in
        ' zzz.
        c11 = "Note :" & lf & lf
        c10 = "If Buy, then Hold the Stock Till Primary Value Comes Out." & lf & lf
        c9 = "Read this Valuation Report in Conjunction with other Funda Programs + Technicals." & lf & lf
        c8 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        c7 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        c6 = "Sell if 50 dma < 200 dma." & lf & lf
        c5 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        c4 = "This Criteria is suitably modified to suit available parameters." & lf

        zzz = zzz & lf & t1 & c11 & c10 & c9 & c8 & c7 & c6 & c5 & c4

        ' ShowDialog is modal, so this handler returns only after the report window closes, and
        ' zzz is complete before the window opens.
        Report_Form.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the file named by file_name, copies its fields into shared variables, then fills the
    ''' fifteen boxes that Button2 reads.
    ''' </summary>
    Private Sub NPM_Sales_G_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Refresh()

        Dim currentRow As String()
        Dim parser As FileIO.TextFieldParser
        ' The parser is opened outside Try, so a failure to open leaves nothing for Finally to
        ' close.
        parser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        Dim delimeters(0) As String
        delimeters(0) = ","
        parser.Delimiters = delimeters
        ' Each row overwrites the same variables, so after the loop the values of the last row
        ' remain. A row with fewer than 138 fields throws IndexOutOfRangeException, and Finally
        ' still closes the parser.
        While Not parser.EndOfData
            currentRow = parser.ReadFields()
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
        ' Finally runs after normal completion or after an exception from parsing, releasing the
        ' file.
        parser.Close()
        parser.Dispose()
        End Try


        ' The ten rate boxes receive their loaded values, and the user may edit them before
        ' Button2 runs.
        cb20.Text = ucb20
        cb21x.Text = ucb21x
        cb21y.Text = ucb21y
        cb28.Text = ucb28
        cb6y.Text = ucb6y
        cb12.Text = ucb12
        cb24.Text = ucb24
        cb15x.Text = ucb15x
        cb13x.Text = ucb13x
        cb15y.Text = ucb15y

        ' cb6 (EPS) and cb1 (CMP) are the two values Button2 checks for being positive; cb54, cb56
        ' and cb55 are the remaining three rates.
        cb6.Text = ucb6
        cb54.Text = ucb54
        cb1.Text = ucb1
        cb56.Text = ucb56
        cb55.Text = ucb55


    End Sub
End Class
