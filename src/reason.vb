' Reads one comma-separated record from the file named by file_name into shared variables when the
' form loads, then turns some of those values into a four-test stock report on request. Load
' copies every field by position into a variable. Button2 reads the price, earnings and growth
' values back, scores them, and builds the whole report text in zzz and a1. It then opens
' Report_Form modally. Button1 closes and disposes the form, and clicking the text box clears any
' selection.
Option Explicit On
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.fileio.TextFieldParser

Public Class reason

    ''' <summary>
    ''' Close raises the form's closing events, then Dispose releases its controls and window
    ''' handle.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub

    Private Sub reason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()

        ' The parser is opened before the Try, so a missing or unreadable file throws out of Load
        ' without reaching the Finally.
        Dim MyReader = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        MyReader.Delimiters = New String() {","}
        Dim xm As String() = Nothing
        ' Each record overwrites the same variables, so only the file's last line is kept. An
        ' empty file leaves them all unchanged.
        Do Until MyReader.EndOfData
            ' ReadFields splits on the comma set above. Each record needs at least 138 fields
            ' (indexes 0 to 137), or a later assignment throws IndexOutOfRangeException.
            xm = MyReader.ReadFields()
            ' Position alone decides the target, so the file's column order must match this list
            ' exactly. A shifted column silently puts values into the wrong variables.
            ucbw = xm(0)
            ucbx = xm(1)
            ucby = xm(2)
            ucb61 = xm(3)
            ucbz = xm(4)
            ucb2 = xm(5)
            ucb3 = xm(6)
            ucb11 = xm(7)
            ucb1 = xm(8)
            ucb29 = xm(9)
            ucb65 = xm(10)
            ucb66 = xm(11)
            ubs = xm(12)
            upl = xm(13)
            ucf = xm(14)
            ura = xm(15)
            uqr = xm(16)
            up1bs = xm(17)
            up1pl = xm(18)
            up1cf = xm(19)
            up1ra = xm(20)
            up1qr = xm(21)
            up2bs = xm(22)
            up2pl = xm(23)
            up2cf = xm(24)
            up2ra = xm(25)
            up2qr = xm(26)
            ucb36x = xm(27)
            ucb68 = xm(28)
            ucb1x = xm(29)
            ucb1y = xm(30)
            uhp1 = xm(31)
            ulp1 = xm(32)
            uhp2 = xm(33)
            ulp2 = xm(34)
            uhp3 = xm(35)
            ulp3 = xm(36)
            uhp4 = xm(37)
            ulp4 = xm(38)
            ut1 = xm(39)
            ut2 = xm(40)
            ut3 = xm(41)
            ut4 = xm(42)
            ut5 = xm(43)
            ut6 = xm(44)
            ut7 = xm(45)
            ut8 = xm(46)
            ut9 = xm(47)
            ucb60 = xm(48)
            ucb52 = xm(49)
            uxp1 = xm(50)
            uxp2 = xm(51)
            ucb10 = xm(52)
            ucb12 = xm(53)
            ucb13 = xm(54)
            ucb14 = xm(55)
            ucb15 = xm(56)
            ucb17 = xm(57)
            ucb18 = xm(58)
            ucb19 = xm(59)
            ucb20 = xm(60)
            ucb20x = xm(61)
            ucb20y = xm(62)
            ucb21 = xm(63)
            ucb21x = xm(64)
            ucb22 = xm(65)
            ucb6x = xm(66)
            ucb6y = xm(67)
            ucb36 = xm(68)
            ucb37 = xm(69)
            ucb38 = xm(70)
            ucb39 = xm(71)
            ucb30 = xm(72)
            ucb31 = xm(73)
            ucb32 = xm(74)
            ucb15x = xm(75)
            ucb13x = xm(76)
            ucb15y = xm(77)
            ucb33 = xm(78)
            ucb33x = xm(79)
            ucb34 = xm(80)
            ucb35 = xm(81)
            ucb40 = xm(82)
            ucb41 = xm(83)
            ucb42 = xm(84)
            ucb43 = xm(85)
            ucb43x = xm(86)
            ucb58 = xm(87)
            ucb44 = xm(88)
            ucb46 = xm(89)
            ucb47 = xm(90)
            ucb57 = xm(91)
            ucb48 = xm(92)
            ucb50 = xm(93)
            ucb49 = xm(94)
            ucb51 = xm(95)
            ucb67 = xm(96)
            ucb30x = xm(97)
            ucb15z = xm(98)
            ucb20z = xm(99)
            ucb69 = xm(100)
            ucb70 = xm(101)
            ucb8y = xm(102)
            ucb53 = xm(103)
            ucb21y = xm(104)
            ucb59 = xm(105)
            ucb73 = xm(106)
            ucb62 = xm(107)
            ucb63 = xm(108)
            ucb4 = xm(109)
            ucb5 = xm(110)
            ucb6 = xm(111)
            ucb7 = xm(112)
            ucb8 = xm(113)
            ucb8x = xm(114)
            ucb9 = xm(115)
            ucb64 = xm(116)
            ubva = xm(117)
            uitr = xm(118)
            ucb24 = xm(119)
            ucb56 = xm(120)
            ucb26 = xm(121)
            ucb27 = xm(122)
            ucb28 = xm(123)
            ucb45 = xm(124)
            ucb71 = xm(125)
            ucb54 = xm(126)
            ucb55 = xm(127)
            ucb25 = xm(128)
            ucb40x = xm(129)
            ucb72 = xm(130)
            ucb16 = xm(131)
            ucb23 = xm(132)
            ucb74 = xm(133)
            ucb75 = xm(134)
            ucb76 = xm(135)
            uxp3 = xm(136)
            uxp4 = xm(137)

        Loop
        Finally
        ' Runs even when a short record throws partway through the loop, so the file is released
        ' before the exception leaves Load.
        MyReader.Close()

        MyReader.Dispose()
        End Try


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Refresh()

        ' zzz is reset here so that repeated clicks rebuild the report instead of appending to the
        ' previous one.
        lf = vbNewLine
        zzz = ""
        Dim line_stri As String = "------------------------------------------------------------------" & lf & lf
        Dim lpl As String = "                GROWTH STOCK AT RESONABLE PRICE" & lf & lf
        Dim fnam As String = "File Name : " & file_name & lf & lf
        Dim vd As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        Dim vc As String = "Company:      " & ucbw & lf & lf
        Dim vb As String = "Stick No.:      " & ucbx & lf & lf
        Dim va As String = "Stock Exchange:      " & ucby & lf & lf
        Dim vg As String = "Reference:      " & ucb61 & lf & lf
        Dim p1Bs As String = "CMP:      " & ucb1 & lf & lf
        zzz = lpl + fnam + vd + vc + vb + va + vg + p1Bs

        Dim eq20 As String = ""
        Dim eqy20 As String = ""
        Dim p12 As String = ""
        Dim peg10 As String = ""



        ' Counts how many of the four tests below pass. Only a score of 4 gives the BUY verdict.
        Dim tr As Integer = 0


        ' Val reads the leading number of the text and gives 0 for blank or non-numeric input, so
        ' a missing growth figure fails the test instead of raising an error.
        If (Val(ucb6y) >= 20) Then

            tr = tr + 1
            eqy20 = " EPS_G_Q > = 20" & ":      True" & lf & lf

        Else
            eqy20 = " EPS_G_Q > = 20" & ":      False" & lf & lf
        End If

        If (Val(ucb6x) >= 20) Then

            tr = tr + 1
            eq20 = " EPS_G_Y/Y > = 20" & ":      True" & lf & lf

        Else
            eq20 = " EPS_G_Y/Y > = 20" & ":      False" & lf & lf
        End If

        ' P/E is ucb1 divided by ucb6; for example, 100 / 10 = 10 passes. Val returns Double, so
        ' ucb6 = 0 gives Infinity, which fails the <= 12 bound, or NaN when ucb1 is also 0, which
        ' fails every comparison. A negative ratio fails the > 0 bound.
        If (Val(ucb1) / Val(ucb6) > 0 AndAlso Val(ucb1) / Val(ucb6) <= 12) Then

            tr = tr + 1
            p12 = " P/E < = 12" & ":      True" & lf & lf

        Else
            p12 = " P/E < = 12" & ":      False" & lf & lf
        End If

        ' PEG divides P/E by the year-on-year growth in ucb6x. With P/E 10 and growth 25 it is
        ' 0.4, which passes. AndAlso tests ucb6x > 0 before dividing, so zero or negative growth
        ' fails without producing Infinity or a negative PEG.
        If (Val(ucb1) / Val(ucb6) > 0 AndAlso Val(ucb6x) > 0 AndAlso Val(ucb1) / Val(ucb6) / Val(ucb6x) <= 1) Then

            tr = tr + 1
            peg10 = " PEG < = 1.0" & ":      True" & lf & lf

        Else
            peg10 = " PEG < = 1.0" & ":      False" & lf & lf
        End If

        ' The verdict goes into a1 rather than a local variable, so it stays set after this
        ' handler returns.
        If (tr = 4) Then
            a1 = "Total Points out of 4 = " & tr.ToString & "  Bargain Value Stock : BUY" & lf

        Else
            a1 = "Total Points out of 4 = " & tr.ToString & "  Not a Bargain Value Stock." & lf

        End If

        ' The report order is header, separator, the four test lines, separator, verdict; the
        ' notes are appended after that.
        zzz = zzz + line_stri + eqy20 + eq20 + p12 + peg10 + line_stri + a1

        Dim note As String = "Note :" & lf & lf
        Dim noteb As String = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        Dim notea As String = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        Dim notec As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        Dim noted As String = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        Dim notee As String = "Sell if 50 dma < 200 dma." & lf & lf
        Dim notef As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        Dim noteg As String = "This Criteria is suitably modified to suit available parameters." & lf
        zzz = zzz + lf + line_stri + note + noteb + notea + notec + noted + notee + notef + noteg
        ' zzz is fully built before the report form opens, and ShowDialog blocks here until that
        ' form closes.
        Report_Form.ShowDialog()
    End Sub

    Private Sub tx_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        ' Collapsing the selection to zero length at the caret removes any highlight, leaving only
        ' the cursor position after a click.
        tx.Select(tx.SelectionStart, 0)
    End Sub


End Class
