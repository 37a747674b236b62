''' <summary>
''' Reads one comma-separated row of stock figures from the file named by file_name into shared
''' string fields when the form loads. Button2 then scores that stock against seven growth and
''' valuation tests and writes a text report into zzz. The fields must be filled by the Load handler
''' before Button2 is pressed, because the tests read them only through Val, which turns an empty or
''' non-numeric string into 0. Button2 builds zzz from a header, one True/False line per test, a
''' verdict line kept in a1 and a fixed list of notes, then opens Report_Form modally. Button1
''' closes and disposes the form.
''' </summary>
Public Class Rapid_Growth

    Private Sub Button1_Click( _
 ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
        Me.Refresh()
    End Sub
    Private Sub Rapid_Growth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        Me.Invalidate()
        '==============================================================
        Dim x As String()
        ' The parser is opened before the Try, so a missing file throws here and the Finally block
        ' never runs.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = _
          My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        ' Fields are split on commas only.
        MyReader.Delimiters = New String() {","}
        ' Every row overwrites the same fields, so only the last row of the file takes effect, and
        ' an empty file leaves them unchanged.
        While Not MyReader.EndOfData
            ' Each row needs at least 138 fields (indexes 0 to 137) or the indexing below throws
            ' IndexOutOfRangeException; extra fields are ignored.
            x = MyReader.ReadFields()
            ' Values are stored as raw strings; Button2 converts them with Val when it needs
            ' numbers.
            ucbw = x(0)
            ucbx = x(1)
            ucby = x(2)
            ucb61 = x(3)
            ucbz = x(4)
            ucb2 = x(5)
            ucb3 = x(6) : ucb11 = x(7) : ucb1 = x(8)
            ucb29 = x(9) : ucb65 = x(10) : ucb66 = x(11)
            ubs = x(12) : upl = x(13) : ucf = x(14) : ura = x(15) : uqr = x(16)
            up1bs = x(17) : up1pl = x(18) : up1cf = x(19) : up1ra = x(20) : up1qr = x(21)
            up2bs = x(22) : up2pl = x(23) : up2cf = x(24) : up2ra = x(25) : up2qr = x(26)
            ucb36x = x(27) : ucb68 = x(28)
            '---------------------------
            ucb1x = x(29) : ucb1y = x(30) : uhp1 = x(31) : ulp1 = x(32)
            uhp2 = x(33) : ulp2 = x(34) : uhp3 = x(35) : ulp3 = x(36)
            uhp4 = x(37) : ulp4 = x(38)
            ut1 = x(39) : ut2 = x(40) : ut3 = x(41) : ut4 = x(42) : ut5 = x(43)
            ut6 = x(44) : ut7 = x(45) : ut8 = x(46) : ut9 = x(47)
            ucb60 = x(48) : ucb52 = x(49)
            uxp1 = x(50) : uxp2 = x(51)
            ucb10 = x(52)
            ucb12 = x(53)
            ucb13 = x(54) : ucb14 = x(55) : ucb15 = x(56) : ucb17 = x(57)
            ucb18 = x(58) : ucb19 = x(59) : ucb20 = x(60) : ucb20x = x(61)
            ucb20y = x(62) : ucb21 = x(63) : ucb21x = x(64) : ucb22 = x(65)
            ucb6x = x(66) : ucb6y = x(67)
            ucb36 = x(68)
            ucb37 = x(69) : ucb38 = x(70) : ucb39 = x(71) : ucb30 = x(72) : ucb31 = x(73)
            ucb32 = x(74) : ucb15x = x(75) : ucb13x = x(76) : ucb15y = x(77) : ucb33 = x(78)
            ucb33x = x(79) : ucb34 = x(80) : ucb35 = x(81) : ucb40 = x(82) : ucb41 = x(83)
            ucb42 = x(84) : ucb43 = x(85) : ucb43x = x(86) : ucb58 = x(87) : ucb44 = x(88) : ucb46 = x(89)
            ucb47 = x(90) : ucb57 = x(91) : ucb48 = x(92) : ucb50 = x(93) : ucb49 = x(94) : ucb51 = x(95)
            ucb67 = x(96) : ucb30x = x(97) : ucb15z = x(98) : ucb20z = x(99) : ucb69 = x(100) : ucb70 = x(101)
            ucb8y = x(102) : ucb53 = x(103) : ucb21y = x(104) : ucb59 = x(105) : ucb73 = x(106) : ucb62 = x(107) : ucb63 = x(108)
            ucb4 = x(109) : ucb5 = x(110) : ucb6 = x(111) : ucb7 = x(112) : ucb8 = x(113) : ucb8x = x(114) : ucb9 = x(115)
            ucb64 = x(116) : ubva = x(117)
            uitr = x(118) : ucb24 = x(119) : ucb56 = x(120)
            ucb26 = x(121) : ucb27 = x(122) : ucb28 = x(123) : ucb45 = x(124)
            ucb71 = x(125) : ucb54 = x(126) : ucb55 = x(127) : ucb25 = x(128)
            ucb40x = x(129) : ucb72 = x(130) : ucb16 = x(131) : ucb23 = x(132)
            ucb74 = x(133) : ucb75 = x(134) : ucb76 = x(135)
            ' Index 137 is the highest one read, which sets the 138-field minimum for each row.
            uxp3 = x(136) : uxp4 = x(137)
            '---------------------------------
        End While
        Finally
        ' Closing in Finally releases the file even when a short row throws during the loop.
        MyReader.Close()
        MyReader.Dispose()
        End Try
        '==============================================================


    End Sub
    Private Sub Button2_Click( _
 ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()
        '=================================
        lf = vbNewLine
        ' Resetting zzz stops a second click from appending a second report to the first.
        zzz = ""
        '=================================
        Dim ab1 As String
        Dim ab2 As String
        Dim ab3 As String
        Dim a_e As String
        Dim ab4 As String
        Dim ab5 As String
        Dim ab6 As String

        Dim ul As String = "------------------------------------------------------------------" & lf & lf
        Dim us As String = "                RAPIDLY GROWING STOCK" & lf & lf
        Dim uz1 As String = "File Name : " & file_name & lf & lf
        ' The date is shown as a two-digit day, the full month name and a four-digit year.
        Dim uz2 As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf


        Dim u2 As String = "Company:      " & ucbw & lf & lf
        Dim u3 As String = "Stick No.:      " & ucbx & lf & lf
        Dim u4 As String = "Stock Exchange:      " & ucby & lf & lf
        Dim u5 As String = "Reference:      " & ucb61 & lf & lf

        Dim u7 As String = "CMP:      " & (ucb1) & lf & lf
        ' This header comes first in the report; the test lines and notes are appended after it.
        zzz = us & uz1 & uz2 & u2 & u3 & u4 & u5 & u7
        '=================================
        '==========================================================================
        '  define values
        ab1 = "" : ab2 = "" : ab3 = "" : a_e = "" : ab4 = "" : ab5 = "" : ab6 = ""
        ' max counts the tests passed; there are seven, and only a full score of 7 gives the BUY
        ' verdict.
        Dim max As Integer = 0
        '------------------
        If Val(ucb1) * Val(ucb10) > 500 Then
            max = max + 1
            ab1 = " MktCap > 500 Crores:      True" & lf & lf
        Else
            ab1 = " MktCap > 500 Crores:      False" & lf & lf
        End If
        '------------------
        If Val(ucb15y) > Val(ucb55) Then
            max = max + 1
            ab2 = " CAGR_Sales_G_5_Year > CAGR_Sales_G_Sector_5_Year:      True" & lf & lf
        Else
            ab2 = " CAGR_Sales_G_5_Year > CAGR_Sales_G_Sector_5_Year:      False" & lf & lf
        End If
        '------------------
        If Val(ucb12) > Val(ucb56) Then
            max = max + 1
            ab3 = " CAGR_EPS_G_5_Year > CAGR_EPS_G_Sector_5_Year:      True" & lf & lf
        Else
            ab3 = " CAGR_EPS_G_5_Year > CAGR_EPS_G_Sector_5_Year:      False" & lf & lf
        End If
        '------------------
        If Val(ucb13x) > 15 Then
            max = max + 1
            a_e = " Sales_G_Y/Y > 15:      True" & lf & lf
        Else
            a_e = " Sales_G_Y/Y > 15:      False" & lf & lf
        End If
        '------------------
        If Val(ucb33x) < 2 And Val(ucb44) > 5 Then
            max = max + 1
            ab4 = " D/E < 2 And IC > 5:      True" & lf & lf
        Else
            ab4 = " D/E < 2 And IC > 5:      False" & lf & lf
        End If
        ' --------------------
        Dim pe0, pe1, pe2, pe3, pe4, pe5 As Double
        ' P/E from the CMP in ucb1. These are Double divisions, so a zero divisor gives Infinity
        ' or NaN instead of an exception, and a NaN makes the comparison below False.
        pe0 = Val(ucb1) / Val(ucb6)

        ' Each earlier year uses the midpoint of its high and low price over that year's divisor;
        ' for example, high 120, low 80 and 10 give (120 + 80) / 2 / 10 = 10.
        pe1 = (Val(uhp1) + Val(ulp1)) / 2
        ' Each year pairs its price columns with its own divisor: uhp1/ulp1 with ucb36, and so on
        ' through uhp4/ulp4 with ucb39.
        pe1 = pe1 / Val(ucb36)

        pe2 = (Val(uhp2) + Val(ulp2)) / 2
        pe2 = pe2 / Val(ucb37)

        pe3 = (Val(uhp3) + Val(ulp3)) / 2
        pe3 = pe3 / Val(ucb38)

        pe4 = (Val(uhp4) + Val(ulp4)) / 2
        pe4 = pe4 / Val(ucb39)

        ' The current P/E is one of the five averaged values, so it pulls the average toward
        ' itself.
        pe5 = (pe0 + pe1 + pe2 + pe3 + pe4) / 5

        '------------------
        'value
        If pe0 <= pe5 Then
            max = max + 1
            ab5 = " P/E < = 5 Year Ave P/E:      True" & lf & lf
        Else
            ab5 = " P/E < = 5 Year Ave P/E:      False" & lf & lf
        End If
        '------------------
        If Val(ucb6x) >= Val(ucb13x) Then
            max = max + 1
            ab6 = " EPS_G_Y/Y > =  Sales_G_Y/Y:      True" & lf & lf
        Else
            ab6 = " EPS_G_Y/Y > =  Sales_G_Y/Y:      False" & lf & lf

        End If
        '------------------
        If max = 7 Then
            a1 = "Total Points out of 7 = " & max.ToString & "  It is a Rapidly Growing Stock : BUY" & lf
        Else
            a1 = "Total Points out of 7 = " & max.ToString & "  It is not a Rapidly Growing Stock." & lf

        End If
        '------------------
        zzz = zzz & ul & ab1 & ab2 & ab3 & a_e & ab4 & ab5 & ab6 & ul & a1
        ' trends
        Dim uzx As String
        Dim uzy As String
        Dim uzz As String
        Dim ucb63x As String
        Dim ucb62x As String
        Dim ucb62z As String
        Dim ucb62w As String

        ' These notes are fixed text and do not depend on the loaded figures.
        uzx = "Note :" & lf & lf
        uzy = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        uzz = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        ucb63x = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        ucb62x = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        ucb62z = "Sell if 50 dma < 200 dma." & lf & lf
        ucb62w = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf

        Dim ucb62y As String = "This Criteria is suitably modified to suit available parameters." & lf


        ' The notes are appended after a blank line and a separator line, so they follow the
        ' verdict.
        zzz = zzz & lf & ul & uzx & uzy & uzz & ucb63x & ucb62x & ucb62z & ucb62w & ucb62y
        ' zzz is fully built before the modal dialog opens, and it is rebuilt from the start on
        ' every click.
        Report_Form.ShowDialog()

    End Sub
End Class
