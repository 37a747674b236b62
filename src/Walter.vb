''' <summary>
''' Reads the comma-separated file named by file_name into many shared variables when the form
''' loads, and later scores a few of them into a plain-text report. Each row read overwrites the
''' same variables, so after a multi-row file only the last row's values remain, and an empty file
''' leaves them as they were. The second button reads those variables, counts how many of five
''' criteria hold, builds the report text in zzz and then shows Report_Form as a modal dialog.
''' Clicking the text box tx clears any highlighted text.
''' </summary>
Public Class Walter
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub Walter_Load(sender As Object, e As EventArgs) Handles Me.Load

Me.Refresh()

        ' The parser is opened before the Try, so the Finally below only covers reading; a failure
        ' to open the file leaves the handler without reaching it.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.
            OpenTextFieldParser(file_name)
        Try
        ' Only a comma splits fields, and a comma inside a quoted field stays inside that field.
        MyReader.Delimiters = New String() {","}
        
        Dim currentRow As String()

        ' There is no header skip, so a header line would be loaded like data and then overwritten
        ' by the next row.
        While Not MyReader.EndOfData
          
            ' Each row must have at least 138 fields, indexes 0 to 137. A shorter row throws and
            ' stops the load, and the reader is still closed.
            currentRow = MyReader.ReadFields()
            ' Fields map to variables by position alone, so inserting or removing a column in the
            ' file shifts every later variable.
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
            ' This runs whether the loop ends normally or a short row throws, so the file handle
            ' is released either way.
            MyReader.Close()
            MyReader.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
Me.Refresh()

        
        ' lf is the line break used by every report line built below.
        lf = vbCrLf
        ' zzz is reset on each click so a second click does not append a second report to the
        ' first.
        zzz = ""

        Dim dashes, a2, a3, a4, a5, a6, a7 As String
        Dim a8, a9, a10, a11, a12, a13, a14 As String
        Dim max1, max2, max, min1, min2, min As Double


        dashes = "------------------------------------------------------------------" & lf & lf
        a2 = "                WALTER SCHLOSS VALUE STOCKS" & lf & lf
        a3 = "File Name : " & file_name & lf & lf
        ' With this format a date prints as, for example, 05 March 2024.
        a4 = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        a5 = "Company:      " & ucbw & lf & lf
        a6 = "Stick No.:      " & ucbx & lf & lf
        a7 = "Stock Exchange:      " & ucby & lf & lf
        a8 = "Reference:      " & ucb61 & lf & lf
        a9 = "CMP:      " & ucb1 & lf & lf
        zzz = a2 & a3 & a4 & a5 & a6 & a7 & a8 & a9

        a10 = ""
        a11 = ""
        a12 = ""
        a13 = ""
        a14 = ""

        ' all_count gets one point per criterion that holds, from 0 to 5.
        Dim all_count As Integer = 0

        ' Val reads the leading number of the text and gives 0 for blank or non-numeric text, so
        ' an empty ucb33x counts as 0 and passes this check.
        If Val(ucb33x) <= 0.3 Then
            all_count = all_count + 1
            a10 = "D/E < = 0.3:      True" & lf & lf
        Else
            a10 = "D/E < = 0.3:      False" & lf & lf
        End If

        ' AndAlso skips the division unless ubva is positive, so a zero or negative ubva scores
        ' False. For example, ucb1 = 45 and ubva = 50 give 0.9, which passes.
        If Val(ubva) > 0 AndAlso Val(ucb1) / Val(ubva) <= 1 Then
            all_count = all_count + 1
            a11 = "P/BV < = 1.0:      True" & lf & lf
        Else
            a11 = "P/BV < = 1.0:      False" & lf & lf
        End If

        ' The limit includes 50, so exactly 50 passes.
        If Val(ucb30x) >= 50 Then
            all_count = all_count + 1
            a12 = "Prom Equity > = 50 %:      True" & lf & lf
        Else
            a12 = "Prom Equity > = 50 %:      False" & lf & lf
        End If

        ' All five values must be strictly positive; a single zero or blank field makes this
        ' False. And evaluates every comparison, which is harmless here because none of them can
        ' throw.
        If (Val(ucb6) > 0 And Val(ucb36) > 0 And Val(ucb37) > 0 And Val(ucb38) > 0 And Val(ucb39) > 0) Then
            all_count = all_count + 1
            a13 = "5 Year + ve EPS Record:      True" & lf & lf
        Else
            a13 = "5 Year + ve EPS Record:      False" & lf & lf
        End If


        ' max is the largest of uhp1 to uhp4 and ucb1x.
        max1 = Math.Max(Val(uhp1), Val(uhp2))
        max2 = Math.Max(Val(uhp3), Val(uhp4))
        max = Math.Max(max1, max2)

        max = Math.Max(max, Val(ucb1x))


        ' min is the smallest of ulp1 to ulp4 and ucb1y.
        min1 = Math.Min(Val(ulp1), Val(ulp2))
        min2 = Math.Min(Val(ulp3), Val(ulp4))
        min = Math.Min(min1, min2)
        min = Math.Min(min, Val(ucb1y))
      

        ' Every bound is strict, so a price equal to any bound fails. For example, ucb1 = 100,
        ' ucb1y = 80, ucb1x = 120, min = 60 and max = 150 pass.
        If (Val(ucb1) > Val(ucb1y) And Val(ucb1) < Val(ucb1x) And Val(ucb1) > min And Val(ucb1) < max) Then
            all_count = all_count + 1
            a14 = "CMP should lie between 52 W & All time High/Low (5 Year):      True" & lf & lf
        Else
            a14 = "CMP should lie between 52 W & All time High/Low (5 Year):      False" & lf & lf
        End If


        ' BUY needs all five criteria; 4 of 5 still prints the "Not A" line.
        If all_count = 5 Then
            a1 = "Total Points out of 5 = " & all_count.ToString & "  Walter Schloss Value Stock : BUY" & lf
        Else
            a1 = "Total Points out of 5 = " & all_count.ToString & "  Not A Walter Schloss Value Stock." & lf
        End If


        ' The criteria block sits between two dashed lines and is followed by the total line in
        ' a1.
        zzz = zzz & dashes & a10 & a11 & a12 & a13 & a14 & dashes & a1

        Dim a16, a17, a18, a20, a21, a22, a23, a24 As String
        a20 = "Note :" & lf & lf
        a23 = "Read this Valuation Report in Conjunction with Technicals." & lf & lf
        a24 = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf

        a21 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        a22 = "Sell if Script Corrects by 7 - 10 %." & lf & lf

        a16 = "Sell if 50 dma < 200 dma." & lf & lf
        a17 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        a18 = "This Criteria is suitably modified to suit available parameters." & lf


        ' The fixed notes are appended in the order a20, a23, a24, a21, a22, a16, a17, a18, which
        ' differs from the order the variables are assigned above.
        zzz = zzz & lf & dashes & a20 & a23 & a24 & a21 & a22 & a16 & a17 & a18
        
        ' ShowDialog blocks this handler until Report_Form is closed, and it is the last step, so
        ' zzz is complete before the dialog opens.
        Report_Form.ShowDialog()

    End Sub

    Private Sub tx_MouseClick(sender As Object, e As MouseEventArgs) Handles tx.MouseClick
  ' Keeping the caret position with a selection length of zero removes any highlight left by the
  ' click without moving the caret.
  tx.Select(tx.SelectionStart, 0)
    End Sub
End Class
