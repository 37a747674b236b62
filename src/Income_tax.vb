''' <summary>
''' Loads one row of comma-separated values from the file named by file_name when the form opens,
''' and reports on them when Button2 is clicked. The Load handler copies each field into shared
''' string variables by position. Button2 later converts some of those strings with Val, scores four
''' pass or fail tests and builds the report text in zzz. It then opens Report_Form to show that
''' text. Load must run before Button2 so the variables hold this file's values, and Button1 closes
''' the form.
''' </summary>
Public Class Income_tax
    ''' <summary>
    ''' Closes the form and releases its resources.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Runs before either button can be clicked, so the shared variables are filled before Button2
    ''' reads them.
    ''' </summary>
    Private Sub Income_tax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        Dim ar2() As String
        ' Every row of file_name is read, and each row overwrites the same fields. After the loop
        ' they hold only the last row, and an empty file leaves them unchanged.
        With My.Computer.FileSystem.OpenTextFieldParser(file_name)
            ' Only commas split fields.
            .Delimiters = New String() {","}
            ' The Finally block closes the parser even when a short row makes the indexing throw.
            ' The exception still leaves Load.
            Try
            Do Until .EndOfData
                ' Each row needs at least 138 fields, or the indexing below throws. A field's
                ' position alone decides which variable it fills, so the column order must not
                ' change.
                ar2 = .ReadFields
                ' Values are kept as text here. Button2 converts the few it tests with Val.
                ucbw = ar2(0)
                ucbx = ar2(1)
                ucby = ar2(2)
                ucb61 = ar2(3)
                ucbz = ar2(4)
                ucb2 = ar2(5)
                ucb3 = ar2(6)
                ucb11 = ar2(7)
                ucb1 = ar2(8)
                ucb29 = ar2(9)
                ucb65 = ar2(10)
                ucb66 = ar2(11)
                ubs = ar2(12)
                upl = ar2(13)
                ucf = ar2(14)
                ura = ar2(15)
                uqr = ar2(16)
                up1bs = ar2(17)
                up1pl = ar2(18)
                up1cf = ar2(19)
                up1ra = ar2(20)
                up1qr = ar2(21)
                up2bs = ar2(22)
                up2pl = ar2(23)
                up2cf = ar2(24)
                up2ra = ar2(25)
                up2qr = ar2(26)

                ucb36x = ar2(27)
                ucb68 = ar2(28)
                ucb1x = ar2(29)
                ucb1y = ar2(30)
                uhp1 = ar2(31)
                ulp1 = ar2(32)
                uhp2 = ar2(33)
                ulp2 = ar2(34)
                uhp3 = ar2(35)
                ulp3 = ar2(36)
                uhp4 = ar2(37)
                ulp4 = ar2(38)

                ut1 = ar2(39)
                ut2 = ar2(40)
                ut3 = ar2(41)
                ut4 = ar2(42)
                ut5 = ar2(43)
                ut6 = ar2(44)
                ut7 = ar2(45)
                ut8 = ar2(46)
                ut9 = ar2(47)

                ucb60 = ar2(48)
                ucb52 = ar2(49)
                uxp1 = ar2(50)
                uxp2 = ar2(51)

                ucb10 = ar2(52)
                ucb12 = ar2(53)
                ucb13 = ar2(54)
                ucb14 = ar2(55)
                ucb15 = ar2(56)
                ucb17 = ar2(57)
                ucb18 = ar2(58)
                ucb19 = ar2(59)
                ucb20 = ar2(60)
                ucb20x = ar2(61)
                ucb20y = ar2(62)
                ucb21 = ar2(63)
                ucb21x = ar2(64)
                ucb22 = ar2(65)
                ucb6x = ar2(66)
                ucb6y = ar2(67)
                ucb36 = ar2(68)
                ucb37 = ar2(69)
                ucb38 = ar2(70)
                ucb39 = ar2(71)
                ucb30 = ar2(72)
                ucb31 = ar2(73)
                ucb32 = ar2(74)
                ucb15x = ar2(75)
                ucb13x = ar2(76)
                ucb15y = ar2(77)
                ucb33 = ar2(78)
                ucb33x = ar2(79)
                ucb34 = ar2(80)
                ucb35 = ar2(81)
                ucb40 = ar2(82)
                ucb41 = ar2(83)
                ucb42 = ar2(84)
                ucb43 = ar2(85)
                ucb43x = ar2(86)
                ucb58 = ar2(87)
                ucb44 = ar2(88)
                ucb46 = ar2(89)
                ucb47 = ar2(90)
                ucb57 = ar2(91)
                ucb48 = ar2(92)
                ucb50 = ar2(93)
                ucb49 = ar2(94)
                ucb51 = ar2(95)
                ucb67 = ar2(96)
                ucb30x = ar2(97)
                ucb15z = ar2(98)
                ucb20z = ar2(99)
                ucb69 = ar2(100)
                ucb70 = ar2(101)
                ucb8y = ar2(102)
                ucb53 = ar2(103)
                ucb21y = ar2(104)
                ucb59 = ar2(105)
                ucb73 = ar2(106)
                ucb62 = ar2(107)
                ucb63 = ar2(108)
                ucb4 = ar2(109)
                ucb5 = ar2(110)
                ucb6 = ar2(111)
                ucb7 = ar2(112)
                ucb8 = ar2(113)
                ucb8x = ar2(114)
                ucb9 = ar2(115)
                ucb64 = ar2(116)
                ubva = ar2(117)
                uitr = ar2(118)
                ucb24 = ar2(119)
                ucb56 = ar2(120)
                ucb26 = ar2(121)
                ucb27 = ar2(122)
                ucb28 = ar2(123)
                ucb45 = ar2(124)
                ucb71 = ar2(125)
                ucb54 = ar2(126)
                ucb55 = ar2(127)
                ucb25 = ar2(128)
                ucb40x = ar2(129)
                ucb72 = ar2(130)
                ucb16 = ar2(131)
                ucb23 = ar2(132)
                ucb74 = ar2(133)
                ucb75 = ar2(134)
                ucb76 = ar2(135)
                uxp3 = ar2(136)
                uxp4 = ar2(137)
            Loop
            Finally
            .Close()
            .Dispose()
            End Try
        End With
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()
        ' zzz is emptied so a second click does not append a new report to the previous one.
        lf = ControlChars.NewLine
        zzz = ""

        Dim line, a, a2, a3, a4, a5, ls, ls1, ls2, ls3, ls4, ls5, r, xr, a1x, b As String
        Dim co As Integer

        ' The separator line frames the test results and, below, the note section.
        line = "------------------------------------------------------------------" & lf & lf
        a = "                INCOME TAX CRITERIA" & lf & lf
        a2 = "File Name : " & file_name & lf & lf
        ' The month is written out as a name in the current culture's language.
        a3 = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        a4 = "Company:      " & ucbw & lf & lf
        a5 = "Stick No.:      " & ucbx & lf & lf
        ls = "Stock Exchange:      " & ucby & lf & lf
        ls1 = "Reference:      " & ucb61 & lf & lf
        ls2 = "CMP:      " & ucb1 & lf & lf
        zzz = a & a2 & a3 & a4 & a5 & ls & ls1 & ls2

        r = ""
        xr = ""

        a1x = ""
        ls3 = ""
        ls4 = ""
        ls5 = ""
        b = ""

        ' co counts how many of the four tests pass.
        co = 0

        'CAGR_Tax_G_5_Year > = 0
        If Val(ucb49) >= 0 Then
            co = co + 1

            r = "CAGR_Tax_G_5_Year > = 0:      True" & lf & lf
        Else
            r = "CAGR_Tax_G_5_Year > = 0:      False" & lf & lf
        End If

        ' P/E < = 20
        If Val(ucb6) > 0 AndAlso Val(ucb1) / Val(ucb6) <= 20 Then
            co = co + 1

            xr = "P/E < = 20 :      True" & lf & lf
        Else
            xr = "P/E < = 20 :      False" & lf & lf
        End If

        'P/B < = 2
        If Val(ubva) > 0 AndAlso Val(ucb1) / Val(ubva) <= 2 Then
            co = co + 1
            a1x = "P/B < = 2:      True" & lf & lf
        Else
            a1x = "P/B < = 2:      False" & lf & lf
        End If

        ' The yield is in percent. Example: ucb47 = 5 and ucb1 = 250 give 5 / 250 * 100 = 2, which
        ' earns a point. A yield of exactly 1 % earns nothing, because the test is strictly
        ' greater. If ucb1 is 0 and ucb47 is not, the result is infinity and the point is given.
        If Val(ucb47) / Val(ucb1) * 100 > 1 Then
            co = co + 1
            ls3 = "Yield > 1 %:      True" & lf & lf
        Else
            ls3 = "Yield > 1 %:      False" & lf & lf
        End If

        ' co counts the passed tests, from 0 to 4. BUY appears only when all four pass.
        If co = 4 Then
            ' a1 is not declared in this method, so the summary line is kept outside it. ls4 and
            ' ls5 are never set and add nothing to the report.
            a1 = "Total Points out of 4 = " & co.ToString & "  Income Tax Criteria is Satisfied : BUY" & lf
        Else
            a1 = "Total Points out of 4 = " & co.ToString & "  Income Tax Criteria is not Satisfied." & lf
        End If
        ' This append must come before the note lines below, because they reuse ls1 to ls3 and a
        ' to a5.
        zzz = zzz & line & r & xr & a1x & ls3 & ls4 & line & a1

        ' These fixed note lines reuse the earlier string variables. The result text is already in
        ' zzz, so overwriting them loses nothing.
        ls3 = "Note :" & lf & lf
        ls2 = "Read this Valuation Report in Conjunction with Technicals." & lf & lf
        ls1 = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        a5 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        a4 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        a3 = "Sell if 50 dma < 200 dma." & lf & lf
        a2 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        a = "This Criteria is suitably modified to suit available parameters." & lf

        ' Adds the fixed notes after the score, which completes the report text.
        zzz = zzz & lf & line & ls3 & ls2 & ls1 & a5 & a4 & a3 & a2 & a

        ' zzz holds the whole report text before Report_Form opens.
        Report_Form.ShowDialog()
    End Sub
End Class
