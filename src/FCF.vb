''' <summary>
''' Computes an approximate per-share free cash flow and a price-to-FCF ratio from values on this
''' form, and builds a plain-text report of them in zzz. On load, each comma-separated row of the
''' file named by file_name is copied field by field into variables not declared in this class, and
''' four of those values prefill the cash flow, book value, price and share-count boxes. Button2
''' checks that five inputs are positive, calls czz to build the report, then opens Report_Form
''' modally. Button1 closes and disposes the form.
''' </summary>
Public Class FCF
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Val reads only the leading numeric part of the text, so a blank or non-numeric box
        ' counts as 0 and is rejected. The checks run in order and stop at the first failure,
        ' moving focus to that box.
        If Val(cb9.Text) <= 0.0 Then
            MsgBox("Cash Flow is -ve.", , "FCF not Possible.")
            cb9.Focus()
            Exit Sub
        End If
        ' cb10 is the divisor in czz's per-share formula, so this check keeps that division off
        ' zero.
        If Val(cb10.Text) <= 0.0 Then
            MsgBox("Value of # of Shares Outstanding cannot be < = 0.0", , "Data Error")
            cb10.Focus()
            Exit Sub
        End If
        If Val(cb1.Text) <= 0.0 Then
            MsgBox("Value of CMP cannot be < = 0.0", , "Data Error")
            cb1.Focus()
            Exit Sub
        End If
        If Val(bva.Text) <= 0.0 Then
            MsgBox("Book Value cannot be < = 0.0", , "Data Error")
            bva.Focus()
            Exit Sub
        End If
        If Val(sbv.Text) <= 0.0 Then
            MsgBox("Last Years Book Value cannot be < = 0.0", , "Data Error")
            sbv.Focus()
            Exit Sub
        End If

        ' czz may exit early and leave only a failure message in zzz, but Report_Form is opened in
        ' either case.
        czz()

        Report_Form.ShowDialog()
    End Sub

    Private Sub FCF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim currentRow As String()
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser
        MyReader = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        MyReader.Delimiters = New String() {","}
        ' Every row overwrites the same variables and reruns balance, so after several rows only
        ' the last row's values remain. Each row needs at least 138 fields (indexes 0 to 137). A
        ' shorter row makes the indexing throw, and the Finally block still closes the reader.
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
            ' Only these four boxes are filled from the file. sbv and dep keep whatever they
            ' already held.
            cb9.Text = ucb9
            bva.Text = ubva
            cb1.Text = ucb1
            cb10.Text = ucb10
            balance()
        End While
        Finally
        MyReader.Close()
        MyReader.Dispose()
        End Try
    End Sub

    Sub czz()
        Dim crh, hif, bty, mhh7, mij, mma, mmd, iit, mhh11, mhh12, abc As String
        Dim xxxx As String = ""
        Dim t1, t2, t3, t4, t5, t6, t7, t8, t9, zbj As String
        Dim fcfValue, pvfcf As Double
        zbj = ""
        ' lf is set before any report line is built, because every line ends with it.
        lf = vbCrLf
        Dim ll As String = cb9.Text
        Dim bv As String = bva.Text
        Dim hh As String = sbv.Text
        Dim iv As String = cb1.Text
        Dim ruz As String = dep.Text
        Dim pe As String = cb10.Text
        ' The captions from labels nx1 to nx6 pair, in order, with the values of cb9, bva, sbv,
        ' cb1, dep and cb10 in the lines built below.
        t8 = nx1.Text
        t2 = nx2.Text
        t3 = nx3.Text
        t4 = nx4.Text
        t5 = nx5.Text
        t6 = nx6.Text
        t7 = "------------------------------------------------------------------" & lf & lf
        t1 = "        APPROXIMATE FREE CASH FLOW (FCF) CALCULATION" & lf & lf
        t9 = "File Name : " & file_name & lf & lf
        ' Gives, for example, "Date : 05 March 2024": a two-digit day, the full month name and a
        ' four-digit year.
        crh = "Date : " & Format(Date.Today(), "dd MMMM yyyy") & lf & lf
        mhh7 = "Company:      " & ucbw & lf & lf
        mij = "Stick No.:      " & ucbx & lf & lf
        mma = "Stock Exchange:      " & ucby & lf & lf
        hif = "Reference:      " & ucb61 & lf & lf
        ' The header's CMP comes from the loaded ucb1, not from the cb1 box. If the user edited
        ' cb1, the header and the value line below show different prices.
        bty = "CMP:      " & ucb1 & lf & lf
        zzz = t1 & t9 & crh & mhh7 & mij & mma & hif & bty & t7
        abc = t8 & ":      " & ll & lf & lf
        mhh11 = t2 & ":      " & bv & lf & lf
        iit = t3 & ":      " & hh & lf & lf
        mmd = t4 & ":      " & iv & lf & lf
        xxxx = t5 & ":      " & ruz & lf & lf
        mhh12 = t6 & ":      " & pe & lf & lf
        zzz = zzz & abc & mhh11 & iit & mmd & xxxx & mhh12
        zzz = zzz & t7
        ' Multiplication binds before subtraction, so half the book-value change times the share
        ' count is subtracted from cash flow, depreciation is added, and the sum is divided by
        ' shares. Example: ll=1000, bv=50, hh=40, pe=10, ruz=200 gives (1000 - 10*10*0.5 + 200)/10
        ' = 1150/10 = 115.
        fcfValue = (Val(ll) - (Val(bv) - Val(hh)) * Val(pe) * 0.5 + Val(ruz)) / Val(pe)
        If fcfValue <= 0.0 Then
            MsgBox("FCF is -Ve", , "FCF Calc. not Possible")
            ' This replaces the whole report, including the header already built, with just this
            ' message.
            zzz = "FCF Calc. not Possible, as FCF is < = 0.0"
            Exit Sub
        End If
        ' Rounded to two places, unless that would give zero, before display and before the ratio below.
        If Math.Round(fcfValue, 2) > 0.0 Then fcfValue = Math.Round(fcfValue, 2)
        ' fcfValue is known to be positive here, so the division cannot be by zero. With iv=230
        ' and the fcfValue of 115 from the example above, P/FCF = 2.
        pvfcf = Val(iv) / fcfValue
        pvfcf = Math.Round(pvfcf, 2)
        ' The rounded values are joined as Doubles, so trailing zeros are dropped, e.g. 115 rather
        ' than 115.00.
        crh = "Free Cash Flow Per Share = " & fcfValue & lf & lf
        mhh7 = "Price / Free Cash Flow (P/FCF) = " & pvfcf & lf & lf
        zzz = zzz & crh & mhh7 & t7
    End Sub
End Class
