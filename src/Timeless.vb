' Loads one comma-separated data file into shared values when the form opens, then builds a text
' report from them on request. The load handler maps each field of a record, by fixed position,
' onto one variable, and the report handler reads those variables back. The report runs three
' numeric tests, awards one point for each test passed and marks the stock as a buy only when all
' three pass. The finished text is stored in zzz before Report_Form is shown.
Imports Microsoft.VisualBasic.FileIO
Public Class Timeless

    ''' <summary>
    ''' Closes the form and disposes it, releasing its resources when Button1 is clicked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()

        Me.Close()
        Me.Dispose()

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Fills the values used by Button2_Click, so the report reflects whatever was read here.
    ''' </summary>
    Private Sub Timeless_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        Dim aa() As String
        ' The parser is opened before the Try, so if opening file_name fails the Finally block
        ' never runs and there is nothing to close.
        Dim MyReader As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        ' Fields are split on commas only; the parser's default treatment of quoted fields still
        ' applies.
        MyReader.Delimiters = New String() {","}
        ' Every record overwrites the same variables, so after the loop they hold the last
        ' record's fields; an empty file leaves them untouched.
        Do While Not MyReader.EndOfData
            ' Each record must hold at least 138 fields (indexes 0 to 137), or the index lookups
            ' below throw before the remaining fields are assigned.
            aa = MyReader.ReadFields()
            ucbw = aa(0)
            ucbx = aa(1)
            ucby = aa(2)
            ucb61 = aa(3)
            ucbz = aa(4)
            ucb2 = aa(5)
            ucb3 = aa(6)
            ucb11 = aa(7)
            ucb1 = aa(8)
            ucb29 = aa(9)
            ucb65 = aa(10)
            ucb66 = aa(11)
            ubs = aa(12)
            upl = aa(13)
            ucf = aa(14)
            ura = aa(15)
            uqr = aa(16)
            up1bs = aa(17)
            up1pl = aa(18)
            up1cf = aa(19)
            up1ra = aa(20)
            up1qr = aa(21)
            up2bs = aa(22)
            up2pl = aa(23)
            up2cf = aa(24)
            up2ra = aa(25)
            up2qr = aa(26)
            ucb36x = aa(27)
            ucb68 = aa(28)
            ucb1x = aa(29)
            ucb1y = aa(30)
            uhp1 = aa(31)
            ulp1 = aa(32)
            uhp2 = aa(33)
            ulp2 = aa(34)
            uhp3 = aa(35)
            ulp3 = aa(36)
            uhp4 = aa(37)
            ulp4 = aa(38)
            ut1 = aa(39)
            ut2 = aa(40)
            ut3 = aa(41)
            ut4 = aa(42)
            ut5 = aa(43)
            ut6 = aa(44)
            ut7 = aa(45)
            ut8 = aa(46)
            ut9 = aa(47)
            ucb60 = aa(48)
            ucb52 = aa(49)
            uxp1 = aa(50)
            uxp2 = aa(51)
            ucb10 = aa(52)
            ucb12 = aa(53)
            ucb13 = aa(54)
            ucb14 = aa(55)
            ucb15 = aa(56)
            ucb17 = aa(57)
            ucb18 = aa(58)
            ucb19 = aa(59)
            ucb20 = aa(60)
            ucb20x = aa(61)
            ucb20y = aa(62)
            ucb21 = aa(63)
            ucb21x = aa(64)
            ucb22 = aa(65)
            ucb6x = aa(66)
            ucb6y = aa(67)
            ucb36 = aa(68)
            ucb37 = aa(69)
            ucb38 = aa(70)
            ucb39 = aa(71)
            ucb30 = aa(72)
            ucb31 = aa(73)
            ucb32 = aa(74)
            ucb15x = aa(75)
            ucb13x = aa(76)
            ucb15y = aa(77)
            ucb33 = aa(78)
            ucb33x = aa(79)
            ucb34 = aa(80)
            ucb35 = aa(81)
            ucb40 = aa(82)
            ucb41 = aa(83)
            ucb42 = aa(84)
            ucb43 = aa(85)
            ucb43x = aa(86)
            ucb58 = aa(87)
            ucb44 = aa(88)
            ucb46 = aa(89)
            ucb47 = aa(90)
            ucb57 = aa(91)
            ucb48 = aa(92)
            ucb50 = aa(93)
            ucb49 = aa(94)
            ucb51 = aa(95)
            ucb67 = aa(96)
            ucb30x = aa(97)
            ucb15z = aa(98)
            ucb20z = aa(99)
            ucb69 = aa(100)
            ucb70 = aa(101)
            ucb8y = aa(102)
            ucb53 = aa(103)
            ucb21y = aa(104)
            ucb59 = aa(105)
            ucb73 = aa(106)
            ucb62 = aa(107)
            ucb63 = aa(108)
            ucb4 = aa(109)
            ucb5 = aa(110)
            ucb6 = aa(111)
            ucb7 = aa(112)
            ucb8 = aa(113)
            ucb8x = aa(114)
            ucb9 = aa(115)
            ucb64 = aa(116)
            ubva = aa(117)
            uitr = aa(118)
            ucb24 = aa(119)
            ucb56 = aa(120)
            ucb26 = aa(121)
            ucb27 = aa(122)
            ucb28 = aa(123)
            ucb45 = aa(124)
            ucb71 = aa(125)
            ucb54 = aa(126)
            ucb55 = aa(127)
            ucb25 = aa(128)
            ucb40x = aa(129)
            ucb72 = aa(130)
            ucb16 = aa(131)
            ucb23 = aa(132)
            ucb74 = aa(133)
            ucb75 = aa(134)
            ucb76 = aa(135)
            uxp3 = aa(136)
            uxp4 = aa(137)
        Loop
        Finally
        ' Runs on success or on an exception from a short record, so the file handle is released
        ' either way.
        MyReader.Close()
        MyReader.Dispose()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()

        ' CR followed by LF, used to end every report line.
        lf = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        ' Resetting zzz first means a second click rebuilds the report instead of appending to the
        ' previous one.
        zzz = ""
        Dim ss, th7, th9, th11, th13, th14, th20, th21, th22 As String
        ss = "------------------------------------------------------------------" & lf & lf
        th7 = "                TIMELESS INVESTING CRITERIA" & lf & lf
        th9 = "File Name : " & file_name & lf & lf
        th11 = "Date : " & Format(DateTime.Today, "dd MMMM yyyy") & lf & lf
        th13 = "Company:      " & ucbw & lf & lf
        th14 = "Stick No.:      " & ucbx & lf & lf
        th20 = "Stock Exchange:      " & ucby & lf & lf
        th21 = "Reference:      " & ucb61 & lf & lf
        th22 = "CMP:      " & ucb1 & lf & lf


        zzz = th7 + th9 + th11 + th13 + th14 + th20 + th21 + th22

        Dim aa, bb, cc, dd, ee, ff, gg, hh, ii, u1 As String
        aa = ""
        cc = ""
        dd = ""
        ee = ""
        ff = ""
        gg = ""
        hh = ""
        ii = ""
        u1 = ""
        bb = ""

        Dim s As Integer
        s = 0
        ' This simplifies to ucb6 / ucb1 * 100. With ucb1 = 200, ucb6 = 20 and ucbz = 5, that
        ' gives 10 >= 10, which is True. Val turns non-numeric text into 0; if ucb6 is 0, the
        ' inner ratio is Infinity and the left side becomes 0.
        If (1 / (Val(ucb1) / (Val(ucb6))) * 100) >= (2 * Val(ucbz)) Then
            s = s + 1
            aa = "E/P * 100 > = 2 * GOI_Bond_Return:      True" & lf & lf
        Else
            aa = "E/P * 100 > = 2 * GOI_Bond_Return:      False" & lf & lf
        End If

        ' With ucb18 = 300, ucb19 = 200 and ucb70 = 800, the ratio is 500 / 800 = 0.625, so the
        ' test passes. Floating division by a zero ucb70 gives Infinity, which passes, or NaN when
        ' both sides are zero, which fails.
        If ((Val(ucb18) + Val(ucb19)) / Val(ucb70)) >= 0.5 Then
            s = s + 1
            cc = "Networth / Gross Block > = 0.50:      True" & lf & lf
        Else
            cc = "Networth / Gross Block > = 0.50:      False" & lf & lf
        End If

        ' AndAlso skips the division unless ucb6 is positive, so zero or negative values fail.
        ' With ucb1 = 200 and ucb6 = 25, the ratio is 8, which passes.
        If Val(ucb6) > 0 AndAlso (Val(ucb1) / Val(ucb6)) <= 10 Then
            s = s + 1
            dd = "P/ E < = 10:      True" & lf & lf
        Else
            dd = "P/ E < = 10:      False" & lf & lf
        End If


        ' s counts the tests passed, from 0 to 3. Only a full score of 3 produces the BUY line.
        If s = 3 Then
            a1 = "Total Points out of 3 = " + s.ToString + "  Timeless Stock : BUY" & lf
        Else
            a1 = "Total Points out of 3 = " + s.ToString + "  Not A Timeless Stock." & lf
        End If

        ' The test lines are placed between two separator rules, with the score line after them.
        zzz = zzz + ss + aa + cc + dd + ss + a1

        Dim note, n1, n2, n3, n4, n5, n6, n7 As String
        note = "Note :" & lf & lf
        n1 = "Read this Valuation Report in Conjunction with Technicals." + lf + lf
        n2 = "If Buy, then Hold the Stock for 50 % Rise or for 3 Years." + lf + lf
        n3 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        n4 = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        n5 = "Sell if 50 dma < 200 dma." + lf + lf
        n6 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        n7 = "This Criteria is suitably modified to suit available parameters." + lf

        zzz = zzz & lf & ss & note & n1 & n2 & n3 & n4 & n5 & n6 & n7

        ' ShowDialog blocks until Report_Form closes, so zzz is complete before that form appears.
        Report_Form.ShowDialog()
    End Sub
End Class
