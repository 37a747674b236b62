''' <summary>
''' Reads a comma-separated file of stock figures into shared variables when the form opens, then on
''' request scores those figures against five numeric tests and builds a text report. Inflation_Load
''' fills the shared fields from the file named by file_name. Button2_Click reads those fields back,
''' counts the passing tests in csp, and writes the whole report into the shared string zzz, with
''' the verdict in a1. zzz is finished before Report_Form is shown modally. Button1 closes the form,
''' and clicking tx collapses any text selection.
''' </summary>
Public Class Inflation

    ''' <summary>
    ''' Closes and disposes this form, so this instance cannot be shown again after the click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub


    ''' <summary>
    ''' Runs when the form loads, so the shared fields are filled before Button2_Click can read
    ''' them.
    ''' </summary>
    Private Sub Inflation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        ' file_name must already hold the path to an existing file; a failure here throws before
        ' the Try, when there is no parser for the Finally to close.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Dim currentRow As String()
        ' One comma delimiter. TextFieldParser honours quoted fields by default, so a quoted value
        ' that contains commas stays one field.
        Dim delims(0) As String
        delims(0) = ","
        MyReader.Delimiters = delims

        Try
        ' Each row overwrites the same variables, so after the loop they hold only the last row's
        ' values, and an empty file leaves them unchanged. A row with fewer than 138 fields throws
        ' IndexOutOfRangeException; the Finally still closes the reader and the exception leaves
        ' this handler.
        While Not MyReader.EndOfData
            currentRow = MyReader.ReadFields()
            ' The mapping is purely positional: column index n always goes to the same variable. A
            ' column inserted in the file shifts every later value into the wrong variable.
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

            ' Indexes 136 and 137 are the last ones read, which sets the minimum row width at 138
            ' fields; any extra fields are ignored.
            uxp3 = currentRow(136)
            uxp4 = currentRow(137)

        End While
        Finally
        ' Runs whether or not a row threw, so the file handle is released in both cases.
        MyReader.Close()
        MyReader.Dispose()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()


        ' zzz is reset here, so each click builds the report from scratch instead of appending to
        ' the previous one.
        lf = vbCrLf
        zzz = ""
        Dim SS As String
        SS = "------------------------------------------------------------------" & lf & lf
        Dim TT As String
        TT = "                INFLATION BASED VALUE" & lf & lf
        Dim UU As String
        UU = "File Name : " & file_name & lf & lf
        Dim VV As String
        ' The format gives a two-digit day, the full month name and a four-digit year, using the
        ' current culture.
        VV = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        Dim WW As String
        WW = "Company:      " & ucbw & lf & lf
        Dim XX As String
        XX = "Stick No.:      " & ucbx & lf & lf
        Dim YY As String
        YY = "Stock Exchange:      " & ucby & lf & lf
        Dim ZY As String
        ZY = "Reference:      " & ucb61 & lf & lf

        Dim ZZ As String
        ZZ = "CMP:      " & ucb1 & lf & lf
        zzz = TT & UU & VV & WW & XX & YY & ZY & ZZ


        ' Only ta, da, ee, pc and aa are set below. ft stays empty and adds nothing to the report.
        Dim ta, da, ee, pc, ft, aa, ra, eee, fc, sp, eg, np, ad, ok, bu, pfy, tnw, cf As String
        Dim abc, xyz As String
        ta = ""
        da = ""
        ee = ""
        pc = ""
        ft = ""
        aa = ""
        ra = ""
        eee = ""

        fc = ""
        sp = ""
        eg = ""
        np = ""
        ad = ""
        ok = ""
        bu = ""
        pfy = ""
        tnw = ""
        cf = ""

        abc = ""
        xyz = ""

        ' Counts the passing tests, from 0 to 5.
        Dim csp As Integer
        csp = 0

        ' Val reads the leading numeric part of a string and gives 0 for empty or non-numeric
        ' text. Example: ucb1 = 100, ucb10 = 2 and ucb13 = 400 give 0.5, which passes. If ucb13 is
        ' zero, the quotient is Infinity or NaN, and the test fails unless the product is
        ' negative.
        If Val(ucb1) * Val(ucb10) / Val(ucb13) <= 0.75 Then
            csp = csp + 1
            ta = " (Price to Sale Ratio) PSR < = 0.75:      " & "True" & lf & lf
        Else
            ta = " (Price to Sale Ratio) PSR < = 0.75:      " & "False" & lf & lf
        End If


        ' The boundary value counts as passing: 0.3 passes and 0.31 fails.
        If Val(ucb33x) <= 0.3 Then
            csp = csp + 1
            da = " D/E < = 0.3:      " & "True" & lf & lf
        Else
            da = " D/E < = 0.3:      " & "False" & lf & lf
        End If

        ' Example: ucb6x = 20 and ucb11 = 4 give 16, which passes. 18 and 4 give 14, which fails.
        If Val(ucb6x) - Val(ucb11) >= 15 Then
            csp = csp + 1
            ee = " (EPS_G_Y/Y - 5 Year Average Inflation) > = 15:      " & "True" & lf & lf
        Else
            ee = " (EPS_G_Y/Y - 5 Year Average Inflation) > = 15:      " & "False" & lf & lf
        End If


        ' Only strictly positive values pass. Zero, negative values and text that Val reads as 0
        ' all fail.
        If Val(ucb29) > 0 Then
            csp = csp + 1
            pc = " P/FCF > 0:      " & "True" & lf & lf
        Else
            pc = " P/FCF > 0:      " & "False" & lf & lf
        End If


        ' Plain average of three values: 4, 5 and 7 give 16 / 3 = 5.33, which passes. 4, 5 and 5.5
        ' give 4.83, which fails.
        If (Val(ucb20) + Val(ucb20x) + Val(ucb20y)) / 3 >= 5 Then
            csp = csp + 1
            aa = " Ave_3_Year_NPM > = 5 %:      " & "True" & lf & lf
        Else
            aa = " Ave_3_Year_NPM > = 5 %:      " & "False" & lf & lf
        End If


        ' BUY requires all five tests to pass; four out of five still reports Not Satified. a1 is
        ' shared rather than local.
        If csp = 5 Then
            a1 = "Total Points out of 5 = " & csp.ToString & "  Criteria is Satified : BUY" & lf
        Else : a1 = "Total Points out of 5 = " & csp.ToString & "  Criteria is Not Satified." & lf
        End If

        ' SS brackets the test lines, and the verdict in a1 follows the second separator.
        zzz = zzz & SS & ta & da & ee & pc & aa & ft & SS & a1


        xyz = "Note :" & lf & lf
        abc = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        Dim def As String
        def = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        Dim ghi As String
        ghi = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        Dim jkl As String
        jkl = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        Dim mno As String
        mno = "Sell if 50 dma < 200 dma." & lf & lf
        Dim pqr As String
        pqr = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        Dim yyy As String
        yyy = "This Criteria is suitably modified to suit available parameters." & lf
        ' The fixed notes go after a blank line and a separator, so zzz is complete before
        ' Report_Form is shown. ShowDialog blocks this handler until that dialog closes.
        zzz = zzz & lf & SS & xyz & abc & def & ghi & jkl & mno & pqr & yyy
        Report_Form.ShowDialog()


        Exit Sub
    End Sub

    Private Sub tx_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        ' Collapses any selection to a bare caret at its start, so a click never leaves text
        ' highlighted in tx.
        tx.Select(tx.SelectionStart, 0)

        Exit Sub
    End Sub

End Class
