''' <summary>
''' Loads one comma-separated record from the file named by file_name into variables such as ucbw
''' and ucb1, then scores the stock on five pass/fail tests and builds a text report. On load,
''' fields 0 through 137 of each row are copied by position, so with several rows the last row's
''' values remain. Button2 reads those variables, counts the tests passed, builds the report text in
''' zzz, and then shows Report_Form modally. Button1 closes the form.
''' </summary>
Public Class Value_Momentum

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        ' Close ends the form and Dispose releases its resources; the Refresh calls only request a
        ' repaint.
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub Value_Momentum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Refresh()

        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser

        ' This call is outside the Try, so if the file cannot be opened the exception leaves Load
        ' before the Finally block exists to run.
        MyReader = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try

        Dim currentRow As String()

        ' Only commas split fields; with the parser's default quote handling, a quoted field may
        ' itself contain commas.
        MyReader.Delimiters = New String() {","}

        ' Each row overwrites every variable, so only the last row counts; an empty file leaves
        ' all variables as they were.
        While Not MyReader.EndOfData

            ' A row with fewer than 138 fields throws IndexOutOfRangeException at the first
            ' missing index, after the earlier fields have already been assigned; Finally still
            ' closes the reader.
            currentRow = MyReader.ReadFields

            ' Each variable maps to a fixed column index, so the file's column order must match
            ' these lines exactly.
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
        ' Runs on success or failure, so the file handle is released even when a short row throws.
        MyReader.Close()
        MyReader.Dispose()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Clearing zzz first keeps repeated clicks from stacking several reports together.
        lf = vbNewLine
        zzz = ""
        Dim a As String = "------------------------------------------------------------------" & lf & lf
        Dim title As String = "                VALUE + MOMENTUM STOCKS" & lf & lf
        Dim b As String = "File Name : " & file_name & lf & lf
        Dim c As String = "Date : " & Format(DateTime.Today, "dd MMMM yyyy") & lf & lf
        Dim d As String = "Company:      " & ucbw & lf & lf
        Dim sn As String = "Stick No.:      " & ucbx & lf & lf
        Dim f As String = "Stock Exchange:      " & ucby & lf & lf
        Dim g As String = "Reference:      " & ucb61 & lf & lf
        Dim h As String = "CMP:      " & ucb1 & lf & lf
        zzz = title & b & c & d & sn & f & g & h
        Dim i As String = "P/E < PE_Sector:      "
        Dim j As String = "PEG < PEG_Sector:      "
        Dim k As String = "EV/EBITDA < = 10:      "
        Dim l As String = "Stock in Uptrend:      "
        Dim m As String = "CMP < = 0.75 * 52_Week_High:      "
        Dim z As String = ""
        ' The count of tests passed, from 0 to 5; each test below adds one and appends True or
        ' False to its label.
        Dim count As Integer = 0
        ' Val turns non-numeric text into 0, and the ucb6 > 0 guard avoids dividing by zero.
        ' Example: 500 / 25 = 20, which is below a ucb23 of 22, so the test passes. In a
        ' single-line If, both statements before Else run when the condition holds.
        If Val(ucb6) > 0 AndAlso Val(ucb1) / Val(ucb6) < Val(ucb23) Then count = count + 1 : i = i + "True" & lf & lf Else i = i + "False" & lf & lf
        ' PEG is the same P/E divided by ucb6x, with both divisors guarded. Example: 20 / 15 ≈
        ' 1.33, which is below a ucb72 of 1.5, so the test passes.
        If Val(ucb6) > 0 AndAlso Val(ucb6x) > 0 AndAlso Val(ucb1) / Val(ucb6) / Val(ucb6x) < Val(ucb72) Then count = count + 1 : j = j + "True" & lf & lf Else j = j + "False" & lf & lf
        Dim EV As Double
        ' Example: 500 * 200 + 300 + 200 - 100 = 100400. The test below does not guard its
        ' divisor; if ucb21 or ucb13 is 0, Double division gives Infinity or NaN, and both fail
        ' the <= 10 test, while a negative EV gives -Infinity and passes.
        EV = Val(ucb1) * Val(ucb10) + Val(ucb8) + Val(ucb8x) - Val(ucb7)
        ' ucb13 is applied as a percentage of ucb21. Example: 50000 * 20 / 100 = 10000, so EV
        ' 100400 gives 10.04 and earns no point. A ratio of exactly 10 passes.
        If EV / (Val(ucb21) * Val(ucb13) / 100) <= 10 Then count = count + 1 : k = k + "True" & lf & lf Else k = k + "False" & lf & lf
        ' Passes only when ut4 equals "Up" under the project's Option Compare setting; any other
        ' text fails.
        If ut4 = "Up" Then count = count + 1 : l = l + "True" & lf & lf Else l = l + "False" & lf & lf
        ' Example: 0.75 * 700 = 525, so a ucb1 of 500 passes, and a ucb1 of exactly 525 also
        ' passes.
        If Val(ucb1) <= 0.75 * Val(ucb1x) Then count = count + 1 : m = m + "True" & lf & lf Else m = m + "False" & lf & lf

        ' BUY appears only when all five tests pass; any lower count gets the "Not A" line.
        If count = 5 Then a1 = "Total Points out of 5 = " + count.ToString + "  (Value + Momentum) Stock : BUY" & lf Else a1 = "Total Points out of 5 = " + count.ToString + "  Not A (Value + Momentum) Stock." & lf
        ' The report is built in this order: header, separator, the five test lines, separator,
        ' and the score line.
        zzz = zzz + a + i + j + k + l + m + a + a1
        Dim n As String = "Note :" & lf & lf
        Dim o As String = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        Dim p As String = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        Dim q As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        Dim r As String = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        Dim s As String = "Sell if 50 dma < 200 dma." & lf & lf
        Dim t As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        Dim x As String = "This Criteria is suitably modified to suit available parameters." & lf
        ' The fixed notes follow after a blank line and a separator, so they always end the
        ' report.
        zzz = zzz + lf + a + n + o + p + q + r + s + t + x

        ' ShowDialog blocks until Report_Form closes, and zzz is fully built before this call.
        Report_Form.ShowDialog()


    End Sub

End Class
