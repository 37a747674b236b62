' Reads stock data from a comma-delimited file into shared variables when the form opens, then on
' request scores the stock against ten growth and momentum tests and builds a text report.
' Martin_Load must run first, because Button2_Click reads the values it fills, and file_name must
' already name a readable file. The report text collects in the shared string zzz, with the
' verdict line in a1, before Report_Form is shown modally. Button1 closes the form.
Imports Microsoft.VisualBasic.FileIO
Public Class Martin

    ''' <summary>
    ''' Closes this form and then disposes it, so it cannot be shown again.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Refresh()
        Me.Close()
        Me.Dispose()
        Refresh()

    End Sub

    ''' <summary>
    ''' Fills the shared fields by column position, from column 0 into ucbw through column 137 into
    ''' uxp4, so each row must keep that exact column order.
    ''' </summary>
    Private Sub Martin_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Refresh()
        Dim FIELDS1() As String
        Dim csvReader = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        ' The parser takes an array of delimiters, so the single comma is wrapped in a one-element
        ' array.
        Dim COMMA(0) As String
        COMMA(0) = ","
        csvReader.Delimiters = COMMA
        Try
        ' Every row is read, and each row overwrites the same variables, so only the last row's
        ' values remain. An empty file skips the loop and leaves the variables as they were.
        While Not csvReader.EndOfData
            ' A row with fewer than 138 fields makes a later index throw IndexOutOfRangeException.
            ' The assignments after that index are not made, and the exception propagates once the
            ' Finally block has run.
            FIELDS1 = csvReader.ReadFields()

            ucbw = FIELDS1(0)
            ucbx = FIELDS1(1)
            ucby = FIELDS1(2)
            ucb61 = FIELDS1(3)

            ucbz = FIELDS1(4)
            ucb2 = FIELDS1(5)
            ucb3 = FIELDS1(6)
            ucb11 = FIELDS1(7)
            ucb1 = FIELDS1(8)
            ucb29 = FIELDS1(9)
            ucb65 = FIELDS1(10)
            ucb66 = FIELDS1(11)

            ubs = FIELDS1(12)
            upl = FIELDS1(13)
            ucf = FIELDS1(14)
            ura = FIELDS1(15)
            uqr = FIELDS1(16)
            up1bs = FIELDS1(17)
            up1pl = FIELDS1(18)
            up1cf = FIELDS1(19)
            up1ra = FIELDS1(20)
            up1qr = FIELDS1(21)
            up2bs = FIELDS1(22)
            up2pl = FIELDS1(23)
            up2cf = FIELDS1(24)
            up2ra = FIELDS1(25)
            up2qr = FIELDS1(26)

            ucb36x = FIELDS1(27)
            ucb68 = FIELDS1(28)
            ucb1x = FIELDS1(29)
            ucb1y = FIELDS1(30)

            uhp1 = FIELDS1(31)
            ulp1 = FIELDS1(32)
            uhp2 = FIELDS1(33)
            ulp2 = FIELDS1(34)
            uhp3 = FIELDS1(35)
            ulp3 = FIELDS1(36)
            uhp4 = FIELDS1(37)
            ulp4 = FIELDS1(38)
            ut1 = FIELDS1(39)
            ut2 = FIELDS1(40)
            ut3 = FIELDS1(41)
            ut4 = FIELDS1(42)
            ut5 = FIELDS1(43)
            ut6 = FIELDS1(44)
            ut7 = FIELDS1(45)
            ut8 = FIELDS1(46)
            ut9 = FIELDS1(47)

            ucb60 = FIELDS1(48)
            ucb52 = FIELDS1(49)

            uxp1 = FIELDS1(50)
            uxp2 = FIELDS1(51)

            ucb10 = FIELDS1(52)
            ucb12 = FIELDS1(53)
            ucb13 = FIELDS1(54)
            ucb14 = FIELDS1(55)
            ucb15 = FIELDS1(56)
            ucb17 = FIELDS1(57)
            ucb18 = FIELDS1(58)
            ucb19 = FIELDS1(59)
            ucb20 = FIELDS1(60)
            ucb20x = FIELDS1(61)
            ucb20y = FIELDS1(62)
            ucb21 = FIELDS1(63)
            ucb21x = FIELDS1(64)
            ucb22 = FIELDS1(65)
            ucb6x = FIELDS1(66)
            ucb6y = FIELDS1(67)
            ucb36 = FIELDS1(68)
            ucb37 = FIELDS1(69)
            ucb38 = FIELDS1(70)
            ucb39 = FIELDS1(71)
            ucb30 = FIELDS1(72)
            ucb31 = FIELDS1(73)
            ucb32 = FIELDS1(74)
            ucb15x = FIELDS1(75)
            ucb13x = FIELDS1(76)
            ucb15y = FIELDS1(77)
            ucb33 = FIELDS1(78)
            ucb33x = FIELDS1(79)
            ucb34 = FIELDS1(80)
            ucb35 = FIELDS1(81)
            ucb40 = FIELDS1(82)
            ucb41 = FIELDS1(83)
            ucb42 = FIELDS1(84)
            ucb43 = FIELDS1(85)
            ucb43x = FIELDS1(86)
            ucb58 = FIELDS1(87)
            ucb44 = FIELDS1(88)
            ucb46 = FIELDS1(89)
            ucb47 = FIELDS1(90)
            ucb57 = FIELDS1(91)
            ucb48 = FIELDS1(92)
            ucb50 = FIELDS1(93)
            ucb49 = FIELDS1(94)
            ucb51 = FIELDS1(95)
            ucb67 = FIELDS1(96)
            ucb30x = FIELDS1(97)
            ucb15z = FIELDS1(98)
            ucb20z = FIELDS1(99)
            ucb69 = FIELDS1(100)
            ucb70 = FIELDS1(101)
            ucb8y = FIELDS1(102)
            ucb53 = FIELDS1(103)
            ucb21y = FIELDS1(104)

            ucb59 = FIELDS1(105)
            ucb73 = FIELDS1(106)
            ucb62 = FIELDS1(107)
            ucb63 = FIELDS1(108)
            ucb4 = FIELDS1(109)
            ucb5 = FIELDS1(110)
            ucb6 = FIELDS1(111)
            ucb7 = FIELDS1(112)
            ucb8 = FIELDS1(113)
            ucb8x = FIELDS1(114)
            ucb9 = FIELDS1(115)
            ucb64 = FIELDS1(116)

            ubva = FIELDS1(117)
            uitr = FIELDS1(118)

            ucb24 = FIELDS1(119)
            ucb56 = FIELDS1(120)
            ucb26 = FIELDS1(121)
            ucb27 = FIELDS1(122)
            ucb28 = FIELDS1(123)
            ucb45 = FIELDS1(124)
            ucb71 = FIELDS1(125)
            ucb54 = FIELDS1(126)
            ucb55 = FIELDS1(127)
            ucb25 = FIELDS1(128)
            ucb40x = FIELDS1(129)
            ucb72 = FIELDS1(130)
            ucb16 = FIELDS1(131)
            ucb23 = FIELDS1(132)
            ucb74 = FIELDS1(133)
            ucb75 = FIELDS1(134)
            ucb76 = FIELDS1(135)

            uxp3 = FIELDS1(136)
            uxp4 = FIELDS1(137)

        End While
        Finally
        ' Runs whether reading succeeded or failed, so the file is released even after a short row
        ' or a malformed line.
        csvReader.Close()
        csvReader.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the report from the fields Martin_Load filled: a header, ten scored criteria, a
    ''' verdict and a fixed note.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        lf = vbNewLine
        ' Clearing zzz first stops the text of an earlier click from being carried into this
        ' report.
        zzz = ""
        Dim sss As String = "------------------------------------------------------------------" & lf & lf

        Dim h1 As String = "                MARTIN ZWEIG : GROWTH + MOMENTUM CRITERIA" & lf & lf
        Dim h2 As String = "File Name : " & file_name & lf & lf
        Dim h3 As String = "Date : " & Format(DateTime.Today, "dd MMMM yyyy") & lf & lf
        Dim h4 As String = "Company:      " & ucbw & lf & lf
        Dim h5 As String = "Stick No.:      " & ucbx & lf & lf
        Dim h6 As String = "Stock Exchange:      " & ucby & lf & lf
        Dim h7 As String = "Reference:      " & ucb61 & lf & lf
        Dim h8 As String = "CMP:      " & ucb1 & lf & lf

        zzz = h1 & h2 & h3 & h4 & h5 & h6 & h7 & h8 & sss

        Dim m1 As String = ""
        Dim m2 As String = ""
        Dim m3 As String = ""
        Dim m4 As String = ""
        Dim m5 As String = ""
        Dim m6 As String = ""
        Dim m7 As String = ""
        Dim m8 As String = ""
        Dim m9 As String = ""
        Dim m10 As String = ""

        Dim MetC As Double
        Dim Tot_Points As Integer

        ' Val reads the leading number of a string and returns 0 when there is none, so ucb1 "250"
        ' and ucb6 "20" give 12.5. If ucb6 reads as 0, the Double division gives Infinity, or NaN
        ' when both are 0, instead of raising an exception. NaN fails both P/E tests, while
        ' Infinity passes only the > 10 test.
        MetC = Val(ucb1) / Val(ucb6)

        Tot_Points = 0

        ' Each test adds one point and records a True or False line. With ucb23 "15", the 12.5
        ' above passes this test and also the > 10 test, for two points.
        If MetC < Val(ucb23) Then
            Tot_Points = Tot_Points + 1
            m1 = "P/E < P/E_Sector:      True" & lf & lf
        Else
            m1 = "P/E < P/E_Sector:      False" & lf & lf
        End If

        If MetC > 10 Then
            Tot_Points = Tot_Points + 1
            m2 = "P/E > 10:      True" & lf & lf
        Else
            m2 = "P/E > 10:      False" & lf & lf
        End If

        If Val(ucb15y) > 15 Then
            Tot_Points = Tot_Points + 1
            m3 = "CAGR_Sales_G_5_Year > 15:      True" & lf & lf
        Else
            m3 = "CAGR_Sales_G_5_Year > 15:      False" & lf & lf
        End If

        If Val(ucb12) > 15 Then
            Tot_Points = Tot_Points + 1
            m4 = "CAGR_EPS_G_5_Year > 15:      True" & lf & lf
        Else
            m4 = "CAGR_EPS_G_5_Year > 15:      False" & lf & lf
        End If

        If Val(ucb6x) > 0 Then
            Tot_Points = Tot_Points + 1
            m5 = "EPS_G_Y/Y > 0:      True" & lf & lf
        Else
            m5 = "EPS_G_Y/Y > 0:      False" & lf & lf
        End If

        ' ucb37 appears in this test and the next, so both points together need ucb36 > ucb37 >
        ' ucb38.
        If Val(ucb36) > Val(ucb37) Then
            Tot_Points = Tot_Points + 1
            m6 = " EPS_2_Year_Back > EPS_3_Year_Back:      True" & lf & lf
        Else
            m6 = " EPS_2_Year_Back > EPS_3_Year_Back:      False" & lf & lf
        End If

        If Val(ucb37) > Val(ucb38) Then
            Tot_Points = Tot_Points + 1
            m7 = "EPS_3_Year_Back > EPS_4_Year_Back:      True" & lf & lf
        Else
            m7 = "EPS_3_Year_Back > EPS_4_Year_Back:      False" & lf & lf
        End If

        ' A value of exactly 0 counts here, so an empty or non-numeric field also scores, because
        ' Val returns 0 for it.
        If Val(ucb33) <= 0 Then
            Tot_Points = Tot_Points + 1
            m8 = "D/E_G <  = 0:      True" & lf & lf
        Else
            m8 = "D/E_G <  = 0:      False" & lf & lf
        End If

        ' These two tests compare against the exact text "Yes" and "Up". Any other value,
        ' including an empty field, scores nothing.
        If ut3 = "Yes" Then
            Tot_Points = Tot_Points + 1
            m9 = "Stock Outperforming Sensex for Last 3 Months:      True" & lf & lf
        Else
            m9 = "Stock Outperforming Sensex for Last 3 Months:      False" & lf & lf
        End If

        If ut4 = "Up" Then
            Tot_Points = Tot_Points + 1
            m10 = "Stock in Uptrend:      True" & lf & lf
        Else
            m10 = "Stock in Uptrend:      False" & lf & lf
        End If

        ' Only a perfect score earns the BUY verdict, so 9 out of 10 gets the same message as 0.
        If Tot_Points = 10 Then
            a1 = "Total Points out of 10 = " & Tot_Points.ToString & "  Excellent Martin Zweig Stock : BUY" & lf
        Else
            a1 = "Total Points out of 10 = " & Tot_Points.ToString & "  Not A Martin Zweig Stock." & lf

        End If

        zzz = zzz & m1 & m2 & m3 & m4 & m5 & m6 & m7 & m8 & m9 & m10 & sss & a1

        Dim p1 As String = "Note :" & lf & lf
        ' l1 and l2 stay empty, so they add nothing to the note.
        Dim l1 As String = ""
        Dim l2 As String = ""

        Dim s1 As String = "Sell if Sensex/Nifty or Sector or Market Leader is Down." & lf & lf
        Dim s2 As String = "Sell if Script Corrects by 7 - 10 %." & lf & lf
        Dim s3 As String = "Sell if 50 dma < 200 dma." & lf & lf
        Dim s4 As String = "Sell or do not buy stock if CMP > 1.7 * 200 dma." & lf & lf
        Dim s5 As String = "This Criteria is suitably modified to suit available parameters." & lf

        zzz = zzz & lf & sss & p1 & l1 & l2 & s1 & s2 & s3 & s4 & s5
        ' ShowDialog blocks until the report form closes, and zzz already holds the complete text
        ' when the dialog is shown.
        Report_Form.ShowDialog()

    End Sub

End Class
