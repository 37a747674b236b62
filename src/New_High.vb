' Loads one record of stock data from a comma-separated file into shared variables when the form
' opens, then on request scores that record against five 52-week-new-high tests and builds a
' plain-text report. The load handler has to run before Button2, because the scoring reads only
' the variables it fills, and the file path comes from the shared file_name. Button2 writes its
' report into the shared zzz and the verdict into a1, then shows Report_Form modally. Button1 just
' closes the form.
Imports Microsoft.VisualBasic.FileIO
Public Class New_High

    ''' <summary>
    ''' Closing leaves the shared variables alone, so the values loaded into them stay set after
    ''' this form is gone.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Invalidate()

        Me.Close()
        Me.Dispose()
        Me.Refresh()

    End Sub

    Private Sub New_High_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
        Me.Invalidate()


        ' The parser is opened before the Try, so the Finally below covers only the reading;
        ' fields are split on commas alone.
        Dim MyReader As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        MyReader.Delimiters = New String() {","}

        Dim currentRow As String()

        ' Loop through all fields in the file. 
        While Not MyReader.EndOfData
            ' Every row overwrites the same variables, so after the loop they hold the last row of
            ' the file; an empty file leaves them unchanged.
            currentRow = MyReader.ReadFields()

            ' Fields are mapped strictly by position, indexes 0 to 137, so each row needs at least
            ' 138 fields; a shorter row raises IndexOutOfRangeException, which leaves Load after
            ' the Finally runs. Inserting a column in the file shifts every later assignment.
            ucbw = currentRow(0)
            ucbx = currentRow(1)
            ucby = currentRow(2)
            ucb61 = currentRow(3)        'Reference
            ucbz = currentRow(4)
            ucb2 = currentRow(5)
            ucb3 = currentRow(6)
            ucb11 = currentRow(7)
            ucb1 = currentRow(8)     'CMP  
            ucb29 = currentRow(9)
            ucb65 = currentRow(10)
            ucb66 = currentRow(11)
            ubs = currentRow(12)
            upl = currentRow(13)
            ucf = currentRow(14)
            ura = currentRow(15)
            uqr = currentRow(16)
            up1BS = currentRow(17)
            up1PL = currentRow(18)
            up1CF = currentRow(19)
            up1RA = currentRow(20)
            up1QR = currentRow(21)
            Up2BS = currentRow(22)
            Up2PL = currentRow(23)
            Up2CF = currentRow(24)
            Up2RA = currentRow(25)
            Up2QR = currentRow(26)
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
        ' Runs even when a row is short, so the file is released before any exception leaves Load.
        MyReader.Close()
        MyReader.Dispose()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()
        Me.Invalidate()

        ' A CR LF pair serves as the line break throughout the report; each item ends with two of
        ' them to leave a blank line.
        lf = Chr(13) & Chr(10)
        zzz = ""

        Dim b2, b3, b4, b5, b6, b7, b8, b9, b10, b11, b12, b13, b14, b15, b16, b17, b18, b19 As String
        Dim l1 As String = "------------------------------------------------------------------" & lf & lf
        Dim l2 As String = "                52 WEEK NEW HIGH CRITERIA" & lf & lf
        Dim l3 As String = "File Name : " & file_name & lf & lf
        ' The date printed is the day the report is built, not anything read from the file.
        Dim l4 As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        Dim l5 As String = "Company:      " & ucbw & lf & lf
        Dim l6 As String = "Stick No.:      " & ucbx & lf & lf
        Dim l7 As String = "Stock Exchange:      " & ucby & lf & lf
        Dim l8 As String = "Reference:      " & ucb61 & lf & lf
        Dim l9 As String = "CMP:      " & ucb1 & lf & lf

        ' This assigns rather than appends, so repeated clicks don't stack reports; the separator
        ' l1 is left out of this header block.
        zzz = l2 & l3 & l4 & l5 & l6 & l7 & l8 & l9

        ' The result strings are reset on each click, and every test below sets its string in both
        ' branches.
        b2 = ""
        b3 = ""
        b4 = ""
        b5 = ""
        b6 = ""
        b7 = ""
        b8 = ""
        b9 = ""
        b10 = ""
        b11 = ""
        ' One point per passed test, so five tests give a maximum of 5.
        Dim points As Integer = 0

        ' .Please ensure that current price  = < 52 W high and within 15% of the same.
        If Val(ucb1) >= (0.85 * Val(ucb1x)) And Val(ucb1) <= Val(ucb1x) Then
            points += 1
            b2 = "CMP Lies within 15 % of 52 W High.:      True" & lf & lf
        Else : b2 = "CMP Lies within 15 % of 52 W High.:      False" & lf & lf

        End If


        'EPS_G_Q/Q > = 20
        If Val(ucb6y) >= 20 Then
            points += 1
            b3 = "EPS_G_Q/Q > = 20:      True" & lf & lf

        Else : b3 = "EPS_G_Q/Q > = 20:      False" & lf & lf

        End If

        'EPS_G_Y/Y > = 20
        If Val(ucb6x) >= 20 Then
            points += 1
            b4 = "EPS_G_Y/Y > = 20:      True" & lf & lf

        Else : b4 = "EPS_G_Y/Y > = 20:      False" & lf & lf

        End If

        'EPS_G_Y/Y > = EPS_G_Sec_Y/Y
        If Val(ucb6x) >= Val(ucb24) Then
            points += 1
            b5 = "EPS_G_Y/Y > EPS_G_Sec_Y/Y:      True" & lf & lf

        Else : b5 = "EPS_G_Y/Y > EPS_G_Sec_Y/Y:      False" & lf & lf

        End If

        ' Volume > = 1.5 * Ave. Volume

        If Val(ut5) >= (1.5 * Val(ut6)) Then
            points += 1
            b6 = "Volume > = 1.5 * Ave. Volume:      True" & lf & lf

        Else : b6 = "Volume > = 1.5 * Ave. Volume:      False" & lf & lf

        End If


        ' Only all five tests passing gives the BUY line; 4 out of 5 still reports not a momentum
        ' stock.
        If points = 5 Then
            a1 = "Total Points out of 5 = " & points.ToString & "  New High Momentum Stock : BUY" & lf
        Else
            a1 = "Total Points out of 5 = " & points.ToString & "  Not A New High Momentum Stock." & lf

        End If


        ' Section order: the header without a separator, then a separator, the five results,
        ' another separator and the verdict.
        zzz = zzz & l1 & b2 & b3 & b4 & b5 & b6 & l1 & a1

        b17 = "Note :" & lf & lf
        b15 = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf

        b14 = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        b10 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        b11 = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        b12 = "Sell if 50 dma < 200 dma." & lf & lf
        b13 = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        b18 = "This Criteria is suitably modified to suit available parameters." & lf

        ' The closing notes are fixed text and don't depend on the data or the score.
        zzz = zzz & lf & l1 & b17 & b15 & b14 & b10 & b11 & b12 & b13 & b18

        ' ShowDialog blocks until Report_Form is closed, and zzz and a1 are fully built before it
        ' appears.
        Report_Form.ShowDialog()

    End Sub
End Class
