''' <summary>
''' A form that reads a comma-delimited file named by file_name when it loads, copying the fields of
''' each row into shared variables and filling three text boxes from three of those fields. Because
''' every row overwrites the same variables, only the file's last row is left in them and in the
''' boxes. One button divides the first box's number by the ratio of the second to the third and
''' shows the result to two decimals. The other button closes the form.
''' </summary>
Public Class normal_roe

    ''' <summary>
    ''' Closes the form and then disposes it, so the instance cannot be shown again after this.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim roe As Double
        Dim price As Double
        Dim bookValue As Double
        Dim result As Double
        roe = 0
        price = 0
        bookValue = 0
        result = 0
        ' Val reads only the leading numeric part of the text, so "12abc" gives 12 and empty or
        ' non-numeric text gives 0 rather than raising an error.
        roe = Val(g1.Text)
        price = Val(g2.Text)
        bookValue = Val(g3.Text)

        ' Same as roe * bookValue / price. For example, roe 15, price 30 and bookValue 10 give 30
        ' / 10 = 3 and then 15 / 3 = 5. Double division never throws. A bookValue of 0 with a
        ' positive price makes the inner ratio Infinity, so the result is 0. A price of 0 makes
        ' the result Infinity, or NaN when roe or bookValue is also 0.
        result = roe / (price / bookValue)
        ' Math.Round with no mode given sends exact midpoints to the even neighbour.
        result = Math.Round(result, 2)
        sss.Text = result.ToString

    End Sub

    ''' <summary>
    ''' The parser is opened before the Try, so a missing or unreadable file raises its exception
    ''' here and the Finally block is never reached. An empty file skips the loop and leaves the
    ''' three boxes unchanged.
    ''' </summary>
    Private Sub next_pe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim MyInput As Microsoft.VisualBasic.FileIO.TextFieldParser
        Dim currentRow As String()
        MyInput = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        MyInput.Delimiters = New String() {","}

        While Not MyInput.EndOfData

            currentRow = MyInput.ReadFields()


            ' Columns map by fixed position, so each row needs at least 138 fields (indexes 0 to
            ' 137). A shorter row throws IndexOutOfRangeException, which ends loading, though the
            ' Finally block still closes the file.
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

            ' These three fields feed the calculation button: field 109 goes to the first box,
            ' field 8 to the second and field 117 to the third. They are set on every row, so the
            ' final values come from the last row.
            g1.Text = ucb4
            g2.Text = ucb1
            g3.Text = ubva

        End While

        Finally
        ' Runs whether the loop ends normally or on an exception, so the file handle is released
        ' once the parser has been opened.
        MyInput.Close()
        MyInput.Dispose()
        End Try


    End Sub

End Class
