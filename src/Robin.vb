''' <summary>
''' Reads a comma-delimited file into a set of module-level values and builds a seven-point stock
''' screening report from some of them. When the form loads, every row of the file at
''' Module1.file_name is parsed and each of its first 138 columns is assigned, in fixed order, to
''' one of the ucb/ut/u-prefixed names. Button2 then scores seven criteria, builds the report text
''' in Module1.zzz, and shows Report_Form as a modal dialog. Load has to run before Button2 for
''' those names to hold file data. Button1 closes the form.
''' </summary>
Public Class Robin

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the form and then disposes it, which releases the form and its controls.
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub Robin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        ' OpenTextFieldParser runs before the Try block. If the file at Module1.file_name cannot
        ' be opened, the exception leaves this handler without reaching the Finally.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = _
              My.Computer.FileSystem.OpenTextFieldParser(Module1.file_name)

        ' Every comma splits a field. The parser's own delimited-field handling applies to quoted
        ' fields.
        MyReader.Delimiters = New String() {","}
        Try
        ' Each row overwrites the same names, so after the loop they hold the values of the last
        ' row only. An empty file leaves every name at whatever it held before.
        Do While MyReader.EndOfData = False

            Dim CurrentRow As String()

            ' Read in the fields.
            CurrentRow = MyReader.ReadFields()

            ' Column positions are fixed from index 0 to 137. A row with fewer than 138 fields
            ' raises IndexOutOfRangeException here. A malformed line makes ReadFields throw. In
            ' both cases the Finally still closes the reader.
            ucbw = CurrentRow(0)
            ucbx = CurrentRow(1)
            ucby = CurrentRow(2)
            ucb61 = CurrentRow(3)
            ucbz = CurrentRow(4)
            ucb2 = CurrentRow(5)
            ucb3 = CurrentRow(6)
            ucb11 = CurrentRow(7)
            ucb1 = CurrentRow(8)
            ucb29 = CurrentRow(9)
            ucb65 = CurrentRow(10)
            ucb66 = CurrentRow(11)
            ubs = CurrentRow(12)
            upl = CurrentRow(13)
            ucf = CurrentRow(14)
            ura = CurrentRow(15)
            uqr = CurrentRow(16)
            up1bs = CurrentRow(17)
            up1pl = CurrentRow(18)
            up1cf = CurrentRow(19)
            up1ra = CurrentRow(20)
            up1qr = CurrentRow(21)
            up2bs = CurrentRow(22)
            up2pl = CurrentRow(23)
            up2cf = CurrentRow(24)
            up2ra = CurrentRow(25)
            up2qr = CurrentRow(26)
            ucb36x = CurrentRow(27)
            ucb68 = CurrentRow(28)
            ucb1x = CurrentRow(29)
            ucb1y = CurrentRow(30)
            uhp1 = CurrentRow(31)
            ulp1 = CurrentRow(32)
            uhp2 = CurrentRow(33)
            ulp2 = CurrentRow(34)
            uhp3 = CurrentRow(35)
            ulp3 = CurrentRow(36)
            uhp4 = CurrentRow(37)
            ulp4 = CurrentRow(38)
            ut1 = CurrentRow(39)
            ut2 = CurrentRow(40)
            ut3 = CurrentRow(41)
            ut4 = CurrentRow(42)
            ut5 = CurrentRow(43)
            ut6 = CurrentRow(44)
            ut7 = CurrentRow(45)
            ut8 = CurrentRow(46)
            ut9 = CurrentRow(47)
            ucb60 = CurrentRow(48)
            ucb52 = CurrentRow(49)
            uxp1 = CurrentRow(50)
            uxp2 = CurrentRow(51)
            ucb10 = CurrentRow(52)
            ucb12 = CurrentRow(53)
            ucb13 = CurrentRow(54)
            ucb14 = CurrentRow(55)
            ucb15 = CurrentRow(56)
            ucb17 = CurrentRow(57)
            ucb18 = CurrentRow(58)
            ucb19 = CurrentRow(59)
            ucb20 = CurrentRow(60)
            ucb20x = CurrentRow(61)
            ucb20y = CurrentRow(62)
            ucb21 = CurrentRow(63)
            ucb21x = CurrentRow(64)
            ucb22 = CurrentRow(65)
            ucb6x = CurrentRow(66)
            ucb6y = CurrentRow(67)
            ucb36 = CurrentRow(68)
            ucb37 = CurrentRow(69)
            ucb38 = CurrentRow(70)
            ucb39 = CurrentRow(71)
            ucb30 = CurrentRow(72)
            ucb31 = CurrentRow(73)
            ucb32 = CurrentRow(74)
            ucb15x = CurrentRow(75)
            ucb13x = CurrentRow(76)
            ucb15y = CurrentRow(77)
            ucb33 = CurrentRow(78)
            ucb33x = CurrentRow(79)
            ucb34 = CurrentRow(80)
            ucb35 = CurrentRow(81)
            ucb40 = CurrentRow(82)
            ucb41 = CurrentRow(83)
            ucb42 = CurrentRow(84)
            ucb43 = CurrentRow(85)
            ucb43x = CurrentRow(86)
            ucb58 = CurrentRow(87)
            ucb44 = CurrentRow(88)
            ucb46 = CurrentRow(89)
            ucb47 = CurrentRow(90)
            ucb57 = CurrentRow(91)
            ucb48 = CurrentRow(92)
            ucb50 = CurrentRow(93)
            ucb49 = CurrentRow(94)
            ucb51 = CurrentRow(95)
            ucb67 = CurrentRow(96)
            ucb30x = CurrentRow(97)
            ucb15z = CurrentRow(98)
            ucb20z = CurrentRow(99)
            ucb69 = CurrentRow(100)
            ucb70 = CurrentRow(101)
            ucb8y = CurrentRow(102)
            ucb53 = CurrentRow(103)
            ucb21y = CurrentRow(104)
            ucb59 = CurrentRow(105)
            ucb73 = CurrentRow(106)
            ucb62 = CurrentRow(107)
            ucb63 = CurrentRow(108)
            ucb4 = CurrentRow(109)
            ucb5 = CurrentRow(110)
            ucb6 = CurrentRow(111)
            ucb7 = CurrentRow(112)
            ucb8 = CurrentRow(113)
            ucb8x = CurrentRow(114)
            ucb9 = CurrentRow(115)
            ucb64 = CurrentRow(116)
            ubva = CurrentRow(117)
            uitr = CurrentRow(118)
            ucb24 = CurrentRow(119)
            ucb56 = CurrentRow(120)
            ucb26 = CurrentRow(121)
            ucb27 = CurrentRow(122)
            ucb28 = CurrentRow(123)
            ucb45 = CurrentRow(124)
            ucb71 = CurrentRow(125)
            ucb54 = CurrentRow(126)
            ucb55 = CurrentRow(127)
            ucb25 = CurrentRow(128)
            ucb40x = CurrentRow(129)
            ucb72 = CurrentRow(130)
            ucb16 = CurrentRow(131)
            ucb23 = CurrentRow(132)
            ucb74 = CurrentRow(133)
            ucb75 = CurrentRow(134)
            ucb76 = CurrentRow(135)
            uxp3 = CurrentRow(136)
            uxp4 = CurrentRow(137)


        Loop

        Finally
        ' Runs on both success and failure once parsing has started, so the file handle is
        ' released.
        MyReader.Close()
        MyReader.Dispose()
        End Try



    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' CR followed by LF gives the Windows line break used by every report line.
        Module1.lf = Chr(13) & Chr(10)

        ' Clearing the report first means repeated clicks rebuild the text instead of adding to
        ' it.
        Module1.zzz = ""

        Dim aaa As String
        Dim zzz1 As String
        Dim zz11 As String
        Dim zzz2 As String
        Dim zzz3 As String
        Dim zzz4 As String
        Dim zzz5 As String
        Dim zzz7 As String
        Dim zz1 As String
        Dim ff8 As String
        Dim P1 As Integer
        Dim f0 As String

        Dim vv As String = ""
        Dim v2 As String = ""
        Dim v8 As String = ""
        Dim v10 As String = ""
        Dim v12 As String = ""
        Dim v14 As String = ""
        Dim v15 As String = ""

        Dim f1 As String = ""
        Dim f2 As String = ""
        Dim f3 As String = ""
        Dim f4 As String = ""
        Dim f6 As String = ""
        Dim f8 As String = ""

        f0 = "------------------------------------------------------------------" & Module1.lf & _
            Module1.lf

        aaa = "                ROBIN BURNS - PRIMARY STOCK" & Module1.lf & _
        Module1.lf

        zzz1 = "File Name : " + Module1.file_name + Module1.lf + Module1.lf
        ' The format gives a two-digit day, the full month name and a four-digit year.
        zz11 = "Date : " & Format(DateTime.Today, "dd MMMM yyyy") & Module1.lf & Module1.lf

        zzz2 = "Company:      " & ucbw & lf & lf
        zzz3 = "Stick No.:      " & ucbx & lf & lf
        zzz4 = "Stock Exchange:      " & ucby & lf & lf
        zzz5 = "Reference:      " & ucb61 & lf & lf

        zzz7 = "CMP:      " & ucb1 & lf & lf

        Module1.zzz = (aaa & zzz1 & zz11 & zzz2 & zzz3 & zzz4 & zzz5 & zzz7)

        ' P1 counts how many of the seven criteria pass, so it ends between 0 and 7.
        P1 = 0


        '7-point Criteria

        If Val(ucb57) >= 0 Then P1 = P1 + 1 : vv = " Div_G_Y/Y > = 0:      True" & lf & lf Else vv = " Div_G_Y/Y > = 0:      False" & lf & lf

        If Val(ucb6x) >= 0 Then P1 = P1 + 1 : v2 = " EPS_G_Y/Y > = 0:      True" & lf & lf Else v2 = " EPS_G_Y/Y > = 0:      False" & lf & lf

        If Val(ucb13x) >= 0 Then P1 = P1 + 1 : v8 = " Sales_G_Y/Y > = 0:      True" & lf & lf Else v8 = " Sales_G_Y/Y > = 0:      False" & lf & lf

        ' For example, ut5 = 130 and ut6 = 100 give 130 >= 125, so this passes. Blank values give
        ' 0 >= 0, which also passes.
        If Val(ut5) >= 1.25 * Val(ut6) Then P1 = P1 + 1 : v10 = " Volume > = 1.25 * Average_Volume:      True" & lf & lf Else v10 = " Volume > = 1.25 * Average_Volume:      False" & lf & lf

        ' AndAlso stops the division from running when ucb6 is 0 or negative, and that case counts
        ' as False. For example, ucb1 = 300 and ucb6 = 15 give 20 <= 20, so this passes.
        If Val(ucb6) > 0 AndAlso Val(ucb1) / Val(ucb6) <= 20 Then P1 = P1 + 1 : v12 = " P/E < = 20:      True" & lf & lf Else v12 = " P/E < = 20:      False" & lf & lf

        ' The trend passes only on an exact match with the text Up.
        If ut4 = "Up" Then P1 = P1 + 1 : v14 = " Stock in Up Trend:      True" & lf & lf Else v14 = " Stock in Up Trend:      False" & lf & lf

        ' For example, ucb8 = 100, ucb8x = 50, ucb6 = 10 and ucb10 = 6 give 150 <= 3 * 60 = 180,
        ' so this passes.
        If Val(ucb8) + Val(ucb8x) <= 3 * (Val(ucb6) * Val(ucb10)) Then P1 = P1 + 1 : v15 = " Long Term Debt < = 3 * Net_Profit:      True" & lf & lf Else v15 = " Long Term Debt < = 3 * Net_Profit:      False" & lf & lf

        ' Only a full score of 7 yields the BUY verdict. A score of 6 still gives the avoid
        ' message.
        If P1 = 7 Then Module1.a1 = "Total Points out of 7 = " + P1.ToString() & "  Primary Value Exists : BUY" & Module1.lf Else Module1.a1 = "Total Points out of 7 = " + P1.ToString() & "  No Inherent Value - Avoid." & Module1.lf

        ' The seven result lines are always appended in the same order, whatever passed, between
        ' two separator lines and followed by the verdict.
        Module1.zzz = (Module1.zzz & f0 & vv & v2 & v8 & v10 & v12 & v14 & v15 & f0 & Module1.a1)

        zz1 = "Note :" & Module1.lf & Module1.lf

        f1 = "If Buy, then Hold the Stock Till Primary Value Comes Out." & Module1.lf & Module1.lf

        f2 = "Buy only if Trend is Up." & Module1.lf & Module1.lf

        f3 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & Module1.lf & Module1.lf

        f4 = "Sell if Script Corrects by 7 - 10 %." & Module1.lf & Module1.lf

        f6 = "Sell if 50 dma < 200 dma." & Module1.lf & Module1.lf

        f8 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & Module1.lf & Module1.lf

        ff8 = "This Criteria is suitably modified to suit available parameters." & Module1.lf

        ' The closing notes are fixed text and do not depend on the score.
        Module1.zzz = (Module1.zzz & Module1.lf & f0 & zz1 & f1 & f2 & f3 & f4 & f6 & f8 & ff8)


        ' ShowDialog is modal, so this handler waits until Report_Form closes. The built text
        ' stays in Module1.zzz afterwards.
        Report_Form.ShowDialog()

    End Sub
End Class
