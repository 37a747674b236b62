' Values a young growth company's share from saved figures. On load, each row of the
' comma-separated file named by file_name is read into fields such as ucbw and ucb13, and eight of
' them fill the input boxes. Button2 checks the inputs, then calls czz. czz projects sales five
' years ahead, turns them into an enterprise value, discounts that back, adjusts it to a per-share
' value and writes the whole report into zzz before Report_Form opens. The header in czz depends
' on the fields set during load.
Imports Microsoft.VisualBasic.FileIO

Public Class share_growth

    ''' <summary>
    ''' Close on a form shown with Show already disposes it. The explicit Dispose also releases a
    ''' form that was shown modally.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Each check stops at the first bad box and moves focus to it, so czz never runs on
        ' rejected input. Val returns 0 for text that is not numeric, so text like "abc" also
        ' fails. The cb10 check keeps the division in czz away from zero.
        If Val(cb13.Text) <= 0.0# Then
            MsgBox("Value of Sales / Revenues cannot be < = 0.0", , "Data Error")
            cb13.Focus()
            Exit Sub
        End If
        If Val(cb14.Text) <= 0.0# Then
        End If
        If Val(cb15.Text) <= 0.0# Then
            MsgBox("Value of Sales Growth cannot be < = 0.0", , "Data Error")
            cb15.Focus()
            Exit Sub
        End If
        If Val(cb16.Text) <= 0.0# Then
            MsgBox("Value of EV/Sales cannot be < = 0.0", , "Data Error")
            cb16.Focus()
            Exit Sub
        End If
        If Val(cb17.Text) <= 0.0# Then
            MsgBox("Value of Survival Factor cannot be < 0.0", , "Data Error")
            cb17.Focus()
            Exit Sub
        End If
        If Val(cb10.Text) <= 0.0# Then
            MsgBox("Value of No. of Shares cannot be < = 0.0", , "Data Error")
            cb10.Focus()
            Exit Sub
        End If
        ' czz runs first so zzz is rebuilt from the current inputs before the dialog opens.
        czz()
        Report_Form.ShowDialog()
    End Sub
    ''' <summary>
    ''' Builds the report in zzz from the input boxes, their label captions and the fields loaded
    ''' from file. The valuation chains five steps, each rounded to 2 places before the next one
    ''' uses it, so the report shows exactly the figures that feed the later steps.
    ''' </summary>
    Sub czz()

        Dim n, q, r, s, t, u As String, w, x As String
        Dim h, i, j, k, l, o, p, g As String
        Dim a, b, c, d, e, f As String
        Dim u0, u1, u2, u3, u4, u5, u6, u7, u8, u9, u10, u11 As String
        Dim qv As Single, x1 As Single, x2 As Single
        Dim s1, s2, r1, r2, x3, x4, u12 As String
        Dim v, wc As Double, d6 As Double, d7 As Double
        Dim tempstr() As String

        ' lf is the line separator for every report line. Most lines end with two of them, which
        ' leaves a blank line after each.
        lf = vbNewLine

        n = cb13.Text
        h = cb14.Text
        i = cb15.Text
        j = cb16.Text
        k = cb17.Text
        l = cb7.Text
        o = cb8.Text
        g = cb10.Text

        u0 = lb1.Text
        u1 = lb2.Text
        u2 = lb3.Text
        u3 = lb4.Text
        u4 = lb5.Text
        u5 = lb7.Text
        u6 = lb8.Text
        u7 = lb10.Text

        ' Sales growth below 3 is raised to 3, and the report shows the raised value because u9
        ' uses h. For example, an entry of 1 is reported and used as 3.
        If Val(h) < 3.0# Then
            h = "3"
        End If
        ' Converts a percentage into a yearly factor, so 20 becomes 1.2.
        x1 = Val(h) / 100 + 1
        x2 = Val(i) / 100 + 1
        ' Worked example: n=100 and h=20 give 100*1.2^5 = 248.832, rounded to 248.83. With j=2, wc
        ' = 497.66.
        v = Val(n) * x1 ^ 5
        v = Math.Round(v, 2)
        wc = v * Val(j)
        wc = Math.Round(wc, 2)
        ' Discounts five years at the cb15 rate, then scales by k. Continuing the example: i=15
        ' gives 1.15^5 ≈ 2.01136, so 497.66/2.01136 ≈ 247.43. Multiplying by k=0.9 gives 222.68.
        d6 = wc / x2 ^ 5 * Val(k)
        d6 = Math.Round(d6, 2)
        ' Subtracts cb8 (which load fills with the sum of two file columns) and adds cb7. With
        ' o=50 and l=10 the example gives 182.68.
        d7 = d6 - Val(o) + Val(l)
        d7 = Math.Round(d7, 2)
        ' qv is a Single. With g=10 the example gives 18.268, rounded to 18.27.
        qv = d7 / Val(g)
        qv = Math.Round(qv, 2)
        ' Only the per-share value is floored at zero. A negative d7 still appears as it is in the
        ' report.
        If qv < 0.0# Then
            qv = 0.0#
        End If

        s1 = "------------------------------------------------------------------" + lf + lf
        a = "           INTRINSIC SHARE PRICE OF A YOUNG GROWTH COMPANY" + lf + lf
        s = "File Name : " + file_name + lf + lf
        q = "Date : " + Format(DateTime.Today, "dd MMMM yyyy") + lf + lf
        w = "Company:      " + ucbw + lf + lf
        t = "Stick No.:      " + ucbx + lf + lf
        u = "Stock Exchange:      " + ucby + lf + lf
        x = "Reference:      " + ucb61 + lf + lf
        r = "CMP:      " + ucb1 + lf + lf

        ' zzz is started from the header alone, without its old contents, so repeated clicks
        ' replace the report instead of appending to it.
        tempstr = {a, s, q, w, t, u, x, r, s1}
        zzz = String.Concat(tempstr)

        ' Each input line pairs the caption of a label with the raw text of its box, not with the
        ' Val result.
        u8 = u0 + ":      " + n + lf + lf
        u9 = u1 + ":      " + h + lf + lf
        u10 = u2 + ":      " + i + lf + lf
        u11 = u3 + ":      " + j + lf + lf
        u12 = u4 + ":      " + k + lf + lf
        x3 = u5 + ":      " + l + lf + lf
        x4 = u6 + ":      " + o + lf + lf
        s2 = u7 + ":      " + g + lf + lf

        tempstr = {zzz, u8, u9, u10, u11, u12, x3, x4, s2}
        zzz = String.Concat(tempstr)
        zzz += s1

        ' The & operator is used because v, wc, d6, d7 and qv are numbers. With +, Visual Basic
        ' would try to convert the text to a number and fail.
        a1 = "Expected Sales after 5 Years:      " & v & lf & lf
        a2 = "Expected Enterprise Value (EV) after 5 years:      " & wc & lf & lf
        a3 = "Intrinsic Enterprise Value (EV):      " & d6 & lf & lf
        a4 = "Intrinsic Value of Market Cap:      " & d7 & lf & lf
        a5 = "Intrinsic Value of Share:      " & qv & lf

        tempstr = {zzz, a1, a2, a3, a4, a5}
        zzz = String.Concat(tempstr)

        ' a, s and q are reused for the note text. Their header values are already concatenated
        ' into zzz, so overwriting them changes nothing in the report.
        f = "Note :" + lf + lf
        e = "If Buy, then Hold the Stock Till Primary Value Comes Out." + lf + lf
        d = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." + lf + lf
        c = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        b = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        a = "Sell if 50 dma < 200 dma." + lf + lf
        s = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        q = "This Criteria is suitably modified to suit available parameters." + lf

        ' The extra lf makes up for the single line break after the per-share line, so the
        ' separator and the notes stay visually apart from the results.
        tempstr = {zzz, lf, s1, f, e, d, c, b, a, s, q}
        zzz = String.Concat(tempstr)

    End Sub
    ''' <summary>
    ''' Every row overwrites the same fields, so after the loop the boxes and fields hold the last
    ''' row of the file. A row with fewer than 138 fields throws IndexOutOfRangeException partway
    ''' through the assignments.
    ''' </summary>
    Private Sub share_growth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim currentrow As String()
        Dim MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser _
            (file_name)
        ' TextFieldParser splits on commas and by default treats quoted fields as single values,
        ' so a company name containing a comma stays in one field.
        MyReader.Delimiters = New String() {","}
        Try
        While Not MyReader.EndOfData
            currentrow = MyReader.ReadFields
            ucbw = currentrow(0)
            ucbx = currentrow(1)
            ucby = currentrow(2)
            ucb61 = currentrow(3)
            ucbz = currentrow(4)
            ucb2 = currentrow(5)
            ucb3 = currentrow(6)
            ucb11 = currentrow(7)
            ucb1 = currentrow(8)
            ucb29 = currentrow(9)
            ucb65 = currentrow(10)
            ucb66 = currentrow(11)
            ubs = currentrow(12)
            upl = currentrow(13)
            ucf = currentrow(14)
            ura = currentrow(15)
            uqr = currentrow(16)
            up1bs = currentrow(17)
            up1pl = currentrow(18)
            up1cf = currentrow(19)
            up1ra = currentrow(20)
            up1qr = currentrow(21)
            up2bs = currentrow(22)
            up2pl = currentrow(23)
            up2cf = currentrow(24)
            up2ra = currentrow(25)
            up2qr = currentrow(26)
            ucb36x = currentrow(27)
            ucb68 = currentrow(28)
            ucb1x = currentrow(29)
            ucb1y = currentrow(30)
            uhp1 = currentrow(31)
            ulp1 = currentrow(32)
            uhp2 = currentrow(33)
            ulp2 = currentrow(34)
            uhp3 = currentrow(35)
            ulp3 = currentrow(36)
            uhp4 = currentrow(37)
            ulp4 = currentrow(38)
            ut1 = currentrow(39)
            ut2 = currentrow(40)
            ut3 = currentrow(41)
            ut4 = currentrow(42)
            ut5 = currentrow(43)
            ut6 = currentrow(44)
            ut7 = currentrow(45)
            ut8 = currentrow(46)
            ut9 = currentrow(47)
            ucb60 = currentrow(48)
            ucb52 = currentrow(49)
            uxp1 = currentrow(50)
            uxp2 = currentrow(51)
            ucb10 = currentrow(52)
            ucb12 = currentrow(53)
            ucb13 = currentrow(54)
            ucb14 = currentrow(55)
            ucb15 = currentrow(56)
            ucb17 = currentrow(57)
            ucb18 = currentrow(58)
            ucb19 = currentrow(59)
            ucb20 = currentrow(60)
            ucb20x = currentrow(61)
            ucb20y = currentrow(62)
            ucb21 = currentrow(63)
            ucb21x = currentrow(64)
            ucb22 = currentrow(65)
            ucb6x = currentrow(66)
            ucb6y = currentrow(67)
            ucb36 = currentrow(68)
            ucb37 = currentrow(69)
            ucb38 = currentrow(70)
            ucb39 = currentrow(71)
            ucb30 = currentrow(72)
            ucb31 = currentrow(73)
            ucb32 = currentrow(74)
            ucb15x = currentrow(75)
            ucb13x = currentrow(76)
            ucb15y = currentrow(77)
            ucb33 = currentrow(78)
            ucb33x = currentrow(79)
            ucb34 = currentrow(80)
            ucb35 = currentrow(81)
            ucb40 = currentrow(82)
            ucb41 = currentrow(83)
            ucb42 = currentrow(84)
            ucb43 = currentrow(85)
            ucb43x = currentrow(86)
            ucb58 = currentrow(87)
            ucb44 = currentrow(88)
            ucb46 = currentrow(89)
            ucb47 = currentrow(90)
            ucb57 = currentrow(91)
            ucb48 = currentrow(92)
            ucb50 = currentrow(93)
            ucb49 = currentrow(94)
            ucb51 = currentrow(95)
            ucb67 = currentrow(96)
            ucb30x = currentrow(97)
            ucb15z = currentrow(98)
            ucb20z = currentrow(99)
            ucb69 = currentrow(100)
            ucb70 = currentrow(101)
            ucb8y = currentrow(102)
            ucb53 = currentrow(103)
            ucb21y = currentrow(104)
            ucb59 = currentrow(105)
            ucb73 = currentrow(106)
            ucb62 = currentrow(107)
            ucb63 = currentrow(108)

            ucb4 = currentrow(109)
            ucb5 = currentrow(110)
            ucb6 = currentrow(111)
            ucb7 = currentrow(112)
            ucb8 = currentrow(113)
            ucb8x = currentrow(114)
            ucb9 = currentrow(115)
            ucb64 = currentrow(116)
            ubva = currentrow(117)
            uitr = currentrow(118)
            ucb24 = currentrow(119)
            ucb56 = currentrow(120)
            ucb26 = currentrow(121)
            ucb27 = currentrow(122)
            ucb28 = currentrow(123)
            ucb45 = currentrow(124)
            ucb71 = currentrow(125)
            ucb54 = currentrow(126)
            ucb55 = currentrow(127)
            ucb25 = currentrow(128)
            ucb40x = currentrow(129)
            ucb72 = currentrow(130)
            ucb16 = currentrow(131)
            ucb23 = currentrow(132)
            ucb74 = currentrow(133)
            ucb75 = currentrow(134)
            ucb76 = currentrow(135)
            uxp3 = currentrow(136)
            uxp4 = currentrow(137)

            ' Only eight of the 138 loaded values reach the input boxes. The rest stay in fields,
            ' and czz reads only a few of them.
            cb13.Text = ucb13
            cb14.Text = ucb14
            cb15.Text = ucb15
            cb16.Text = ucb16
            cb17.Text = ucb17
            cb7.Text = ucb7
            ' cb8 shows the numeric sum of two columns rather than either raw value. For example,
            ' 30 and 20 display as 50, and an empty column counts as 0.
            cb8.Text = Val(ucb8) + Val(ucb8x)
            cb10.Text = ucb10
        End While
        Finally
        ' The Finally block releases the file even when a short row or a read error throws.
        MyReader.Close()
        MyReader.Dispose()
        End Try
    End Sub
End Class
