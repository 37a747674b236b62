''' <summary>
''' Fills two text boxes from a comma-delimited file when the form loads and lets the user combine
''' them into a rounded total. The Load handler reads every record of the file named by file_name,
''' copying its 138 fields (indices 0 through 137) into the variables it assigns. After each record
''' it overwrites g1 and g2, so only the last record's values remain on screen. Button2 then reads
''' g1 and g2 back as numbers and writes the result to sss; Button1 closes the form.
''' </summary>
Public Class next_pe

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Close alone does not dispose a form shown with ShowDialog, so Dispose is called
        ' explicitly to release it in either case.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim a, b, c As Double
        ' Val parses the leading numeric part of the text and returns 0 for empty or non-numeric
        ' text, so blank boxes give 0 rather than an error.
        a = Val(g1.Text)
        b = Val(g2.Text)
        ' The second value counts at half weight; for example, g1 = 10 and g2 = 3 give 10 + 0.5 *
        ' 3 = 11.5.
        c = a + 0.5 * b
        ' Math.Round with two digits uses round-half-to-even by default, so the displayed total
        ' has at most two decimals.
        c = Math.Round(c, 2)
        sss.Text = c.ToString
    End Sub

    Private Sub next_pe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim a As Double
        Dim parser As Microsoft.VisualBasic.FileIO.TextFieldParser
        Dim delim As String()
        Dim curr_line As String()
        ' The parser is opened before the Try, so if opening fails there is nothing for the
        ' Finally block to close.
        parser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        delim = New String() {","}
        parser.Delimiters = delim
        While Not parser.EndOfData
            ' ReadFields returns one record split on commas; a record with fewer than 138 fields
            ' makes a later index throw, and the Finally block still closes the file before the
            ' exception propagates.
            curr_line = parser.ReadFields
            ' Each record overwrites the same variables, so after the loop they hold the values of
            ' the last record in the file.
            ucbw = curr_line(0)
            ucbx = curr_line(1)
            ucby = curr_line(2)
            ucb61 = curr_line(3)
            ucbz = curr_line(4)
            ucb2 = curr_line(5)
            ucb3 = curr_line(6)
            ucb11 = curr_line(7)
            ucb1 = curr_line(8)
            ucb29 = curr_line(9)
            ucb65 = curr_line(10)
            ucb66 = curr_line(11)
            ubs = curr_line(12)
            upl = curr_line(13)
            ucf = curr_line(14)
            ura = curr_line(15)
            uqr = curr_line(16)
            up1bs = curr_line(17)
            up1pl = curr_line(18)
            up1cf = curr_line(19)
            up1ra = curr_line(20)
            up1qr = curr_line(21)
            up2bs = curr_line(22)
            up2pl = curr_line(23)
            up2cf = curr_line(24)
            up2ra = curr_line(25)
            up2qr = curr_line(26)
            ucb36x = curr_line(27)
            ucb68 = curr_line(28)
            ucb1x = curr_line(29)
            ucb1y = curr_line(30)
            uhp1 = curr_line(31)
            ulp1 = curr_line(32)
            uhp2 = curr_line(33)
            ulp2 = curr_line(34)
            uhp3 = curr_line(35)
            ulp3 = curr_line(36)
            uhp4 = curr_line(37)
            ulp4 = curr_line(38)
            ut1 = curr_line(39)
            ut2 = curr_line(40)
            ut3 = curr_line(41)
            ut4 = curr_line(42)
            ut5 = curr_line(43)
            ut6 = curr_line(44)
            ut7 = curr_line(45)
            ut8 = curr_line(46)
            ut9 = curr_line(47)
            ucb60 = curr_line(48)
            ucb52 = curr_line(49)
            uxp1 = curr_line(50)
            uxp2 = curr_line(51)
            ucb10 = curr_line(52)
            ucb12 = curr_line(53)
            ucb13 = curr_line(54)
            ucb14 = curr_line(55)
            ucb15 = curr_line(56)
            ucb17 = curr_line(57)
            ucb18 = curr_line(58)
            ucb19 = curr_line(59)
            ucb20 = curr_line(60)
            ucb20x = curr_line(61)
            ucb20y = curr_line(62)
            ucb21 = curr_line(63)
            ucb21x = curr_line(64)
            ucb22 = curr_line(65)
            ucb6x = curr_line(66)
            ucb6y = curr_line(67)
            ucb36 = curr_line(68)
            ucb37 = curr_line(69)
            ucb38 = curr_line(70)
            ucb39 = curr_line(71)
            ucb30 = curr_line(72)
            ucb31 = curr_line(73)
            ucb32 = curr_line(74)
            ucb15x = curr_line(75)
            ucb13x = curr_line(76)
            ucb15y = curr_line(77)
            ucb33 = curr_line(78)
            ucb33x = curr_line(79)
            ucb34 = curr_line(80)
            ucb35 = curr_line(81)
            ucb40 = curr_line(82)
            ucb41 = curr_line(83)
            ucb42 = curr_line(84)
            ucb43 = curr_line(85)
            ucb43x = curr_line(86)
            ucb58 = curr_line(87)
            ucb44 = curr_line(88)
            ucb46 = curr_line(89)
            ucb47 = curr_line(90)
            ucb57 = curr_line(91)
            ucb48 = curr_line(92)
            ucb50 = curr_line(93)
            ucb49 = curr_line(94)
            ucb51 = curr_line(95)
            ucb67 = curr_line(96)
            ucb30x = curr_line(97)
            ucb15z = curr_line(98)
            ucb20z = curr_line(99)
            ucb69 = curr_line(100)
            ucb70 = curr_line(101)
            ucb8y = curr_line(102)
            ucb53 = curr_line(103)
            ucb21y = curr_line(104)
            ucb59 = curr_line(105)
            ucb73 = curr_line(106)
            ucb62 = curr_line(107)
            ucb63 = curr_line(108)
            ucb4 = curr_line(109)
            ucb5 = curr_line(110)
            ucb6 = curr_line(111)
            ucb7 = curr_line(112)
            ucb8 = curr_line(113)
            ucb8x = curr_line(114)
            ucb9 = curr_line(115)
            ucb64 = curr_line(116)
            ubva = curr_line(117)
            uitr = curr_line(118)
            ucb24 = curr_line(119)
            ucb56 = curr_line(120)
            ucb26 = curr_line(121)
            ucb27 = curr_line(122)
            ucb28 = curr_line(123)
            ucb45 = curr_line(124)
            ucb71 = curr_line(125)
            ucb54 = curr_line(126)
            ucb55 = curr_line(127)
            ucb25 = curr_line(128)
            ucb40x = curr_line(129)
            ucb72 = curr_line(130)
            ucb16 = curr_line(131)
            ucb23 = curr_line(132)
            ucb74 = curr_line(133)
            ucb75 = curr_line(134)
            ucb76 = curr_line(135)
            uxp3 = curr_line(136)
            uxp4 = curr_line(137)
            ' A field that is zero or non-numeric gives Val = 0 here, so the division produces
            ' Infinity or NaN rather than an exception.
            a = Val(ucb1) / Val(ucb6)
            ' For example, ucb1 = "7" and ucb6 = "3" give 2.333..., shown as 2.33.
            a = Math.Round(a, 2)
            g1.Text = a.ToString
            ' The ucb6x field is copied as raw text; Button2 parses it with Val only when clicked.
            g2.Text = ucb6x
        End While
        Finally
        ' Runs whether the loop ends normally or throws, so the file is not left open.
        parser.Close()
        parser.Dispose()
        End Try
    End Sub
End Class
