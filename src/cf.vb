Imports Microsoft.VisualBasic.FileIO
''' <summary>
''' Reads a CSV file when the form opens, then scores one stock against ten fixed tests and builds a
''' plain-text report from the result. cf_Load opens the file named by file_name and copies 138
''' columns, by position, into shared variables. Button2_Click converts the columns it needs with
''' Val, counts how many tests pass, and builds the report text in zzz. It then opens Report_Form as
''' a modal dialog. The load has to run before the report button is used, because the tests read
''' only the values the load stored. Button1_Click closes the form.
''' </summary>
Public Class cf
    ''' <summary>
    ''' Closes the form and releases its resources. Nothing in this handler clears the values that
    ''' were read from the CSV.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Refresh()
        Me.Close()
        Me.Dispose()
        Refresh()
    End Sub

    ''' <summary>
    ''' file_name must already be set before this form loads. OpenTextFieldParser throws if that
    ''' file does not exist.
    ''' </summary>
    Private Sub cf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Refresh()
        '________________________________________________________
        ' Open stream and create read-only file stream
        '________________________________________________________
        Dim csvfile As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        ' The Finally block closes the parser even when a short row throws inside the loop. The
        ' exception still leaves this method after the file is closed.
        Try
        '_____________________________________________________
        ' Define delimiter and CSV array
        '_____________________________________________________
        csvfile.Delimiters = New String() {","}
        ' The parser splits only on commas; quoted fields keep any commas inside them.
        Dim csvFields() As String
        '_____________________________________________________
        ' Read the CSV file and assign to string array
        '_____________________________________________________
        Do While Not csvfile.EndOfData
            ' Each row overwrites every field, so only the last row of the file is kept; an empty
            ' file leaves the values as they were. A row with fewer than 138 fields throws
            ' IndexOutOfRangeException here.
            csvFields = csvfile.ReadFields
            ' Fields stay text until Val converts them in Button2_Click. Columns 0 to 3 and 8 are
            ' printed in the report as company, stick number, exchange, reference and CMP.
            ucbw = csvFields(0)
            ucbx = csvFields(1)
            ucby = csvFields(2)
            ucb61 = csvFields(3)
            ' Each value is assigned by its column position, so the CSV layout must keep exactly
            ' this order. If a column is inserted in the file, every later value shifts into the
            ' wrong variable, and no error is raised.
            ucbz = csvFields(4)
            ucb2 = csvFields(5)
            ucb3 = csvFields(6)
            ucb11 = csvFields(7)
            ucb1 = csvFields(8)
            ucb29 = csvFields(9)
            ucb65 = csvFields(10)
            ucb66 = csvFields(11)
            ubs = csvFields(12)
            upl = csvFields(13)
            ucf = csvFields(14)
            ura = csvFields(15)
            uqr = csvFields(16)
            up1bs = csvFields(17)
            up1pl = csvFields(18)
            up1cf = csvFields(19)
            up1ra = csvFields(20)
            up1qr = csvFields(21)
            up2bs = csvFields(22)
            up2pl = csvFields(23)
            up2cf = csvFields(24)
            up2ra = csvFields(25)
            up2qr = csvFields(26)
            ucb36x = csvFields(27)
            ucb68 = csvFields(28)
            ucb1x = csvFields(29)
            ucb1y = csvFields(30)
            uhp1 = csvFields(31)
            ulp1 = csvFields(32)
            uhp2 = csvFields(33)
            ulp2 = csvFields(34)
            uhp3 = csvFields(35)
            ulp3 = csvFields(36)
            uhp4 = csvFields(37)
            ulp4 = csvFields(38)
            ut1 = csvFields(39)
            ut2 = csvFields(40)
            ut3 = csvFields(41)
            ut4 = csvFields(42)
            ut5 = csvFields(43)
            ut6 = csvFields(44)
            ut7 = csvFields(45)
            ut8 = csvFields(46)
            ut9 = csvFields(47)
            ucb60 = csvFields(48)
            ucb52 = csvFields(49)
            uxp1 = csvFields(50)
            uxp2 = csvFields(51)
            ucb10 = csvFields(52)
            ucb12 = csvFields(53)
            ucb13 = csvFields(54)
            ucb14 = csvFields(55)
            ucb15 = csvFields(56)
            ucb17 = csvFields(57)
            ucb18 = csvFields(58)
            ucb19 = csvFields(59)
            ucb20 = csvFields(60)
            ucb20x = csvFields(61)
            ucb20y = csvFields(62)
            ucb21 = csvFields(63)
            ucb21x = csvFields(64)
            ucb22 = csvFields(65)
            ucb6x = csvFields(66)
            ucb6y = csvFields(67)
            ucb36 = csvFields(68)
            ucb37 = csvFields(69)
            ucb38 = csvFields(70)
            ucb39 = csvFields(71)
            ucb30 = csvFields(72)
            ucb31 = csvFields(73)
            ucb32 = csvFields(74)
            ucb15x = csvFields(75)
            ucb13x = csvFields(76)
            ucb15y = csvFields(77)
            ucb33 = csvFields(78)
            ucb33x = csvFields(79)
            ucb34 = csvFields(80)
            ucb35 = csvFields(81)
            ucb40 = csvFields(82)
            ucb41 = csvFields(83)
            ucb42 = csvFields(84)
            ucb43 = csvFields(85)
            ucb43x = csvFields(86)
            ucb58 = csvFields(87)
            ucb44 = csvFields(88)
            ucb46 = csvFields(89)
            ucb47 = csvFields(90)
            ucb57 = csvFields(91)
            ucb48 = csvFields(92)
            ucb50 = csvFields(93)
            ucb49 = csvFields(94)
            ucb51 = csvFields(95)
            ucb67 = csvFields(96)
            ucb30x = csvFields(97)
            ucb15z = csvFields(98)
            ucb20z = csvFields(99)
            ucb69 = csvFields(100)
            ucb70 = csvFields(101)
            ucb8y = csvFields(102)
            ucb53 = csvFields(103)
            ucb21y = csvFields(104)
            ucb59 = csvFields(105)
            ucb73 = csvFields(106)
            ucb62 = csvFields(107)
            ucb63 = csvFields(108)
            ucb4 = csvFields(109)
            ucb5 = csvFields(110)
            ucb6 = csvFields(111)
            ucb7 = csvFields(112)
            ucb8 = csvFields(113)
            ucb8x = csvFields(114)
            ucb9 = csvFields(115)
            ucb64 = csvFields(116)
            ubva = csvFields(117)
            uitr = csvFields(118)
            ucb24 = csvFields(119)
            ucb56 = csvFields(120)
            ucb26 = csvFields(121)
            ucb27 = csvFields(122)
            ucb28 = csvFields(123)
            ucb45 = csvFields(124)
            ucb71 = csvFields(125)
            ucb54 = csvFields(126)
            ucb55 = csvFields(127)
            ucb25 = csvFields(128)
            ucb40x = csvFields(129)
            ucb72 = csvFields(130)
            ucb16 = csvFields(131)
            ucb23 = csvFields(132)
            ucb74 = csvFields(133)
            ucb75 = csvFields(134)
            ucb76 = csvFields(135)
            uxp3 = csvFields(136)
            ' Column 137 is the last one read. Any extra columns in a row are ignored, so rows
            ' wider than 138 fields load without error.
            uxp4 = csvFields(137)
        Loop
        Finally
        '_______________________________________________________________
        ' Close and dispose the TextFileParser object
        '_______________________________________________________________
        csvfile.Close()
        ' Dispose follows Close inside the Finally block. Both run whether the loop finished
        ' normally or threw.
        csvfile.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the whole report in four stages: the header from the loaded text fields, ten
    ''' pass/fail lines, a verdict line based on the number of passes, and a fixed block of notes.
    ''' Each test parses its field with Val. Val reads the leading number and returns 0 for blank or
    ''' non-numeric text, so a missing value never throws. It is simply scored as zero.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Refresh()
        ' The multiline text box only breaks lines on CR followed by LF.
        lf = Chr(13) & Chr(10)
        ' The report text is rebuilt from empty on every click, so pressing VALUE again does not
        ' repeat the report.
        zzz = ""
        ' The dashed separator is not added at the top of the report. It is used three times:
        ' before the test lines, after them, and again before the notes.
        Dim x1 As String = "------------------------------------------------------------------" + lf + lf
        Dim x2 As String = "                STOCK SELECTION BY CASH FLOWS" & lf & lf
        Dim x3 As String = "File Name : " & file_name & lf & lf
        ' The format gives a two-digit day, the month name spelled out in the current culture's
        ' language, and a four-digit year.
        Dim x4 As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        Dim x5 As String = "Company:      " & ucbw & lf & lf
        Dim x6 As String = "Stick No.:      " & ucbx & lf & lf
        Dim x7 As String = "Stock Exchange:      " & ucby & lf & lf
        Dim x26 As String = "Reference:      " & ucb61 & lf & lf
        Dim x8 As String = "CMP:      " & ucb1 & lf & lf
        ' The header starts the report with the title line. The loaded text fields are printed as
        ' they were read, with no conversion.
        zzz = x2 + x3 + x4 + x5 + x6 + x7 + x26 + x8
        '_____________________________________________________
        Dim x9, x10, x11, x12, x13, x14p, x17p, x18p, x19p, x14i As String
        Dim x16, x17, x18 As String
        Dim x15, x16p, x16i, x20i, x14 As String
        '_____________________________________________________
        x9 = "" : x10 = "" : x11 = "" : x12 = "" : x13 = "" : x14p = "" : x17p = "" : x18p = "" : x19p = ""
        x14i = ""
        '__________________________________________________________
        Dim count As Integer
        ' This must be reset on every click, because the verdict depends on the exact total of the
        ' ten tests.
        count = 0
        '__________________________________________________________
        If Val(ucb33x) <= 1.0 Then 'DE Ratio Calculation Part
            ' Example: a field of "0.8" gives 0.8, so the test passes and count goes up by one. A
            ' blank field gives 0, which also passes this test, because zero is not greater than
            ' 1.0.
            count = count + 1
            x9 = " D/E < = 1.0:      True" & lf & lf
        Else
            x9 = " D/E < = 1.0:      False" & lf & lf
        End If
        '__________________________________________________________
        If Val(ucb6) > 0.0 And Val(ucb36) > 0.0 And Val(ucb37) > 0.0 And Val(ucb38) > 0.0 And Val(ucb39) > 0.0 Then ' No loss
            count = count + 1
            x10 = " No Loss in Last 5 Year:      True" & lf & lf
        Else
            x10 = " No Loss in Last 5 Year:      False" & lf & lf
        End If
        '__________________________________________________________
        If Val(ucb9) > 0.0 Then ' Cash Flow from operation 
            ' The comparison is strict: "0" or a blank field fails, and "0.01" passes.
            count = count + 1
            x11 = " Cash_Flow From Operation > 0:      True" & lf & lf
        Else
            x11 = " Cash_Flow From Operation > 0:      False" & lf & lf
        End If
        '__________________________________________________________
        If Val(ucb73) > 0.0 Then ' 5 yr cash flow CAGR 
            ' This test is also strict. A zero or missing value counts as a failed test.
            count = count + 1
            x12 = " CAGR_Cash Flow_5_Year > 0:      True" & lf & lf
        Else
            x12 = " CAGR_Cash Flow_5_Year > 0:      False" & lf & lf
        End If
        '__________________________________________________________
        If Val(ucb22) >= 15.0 Then 'ROCE Test 
            ' The threshold is inclusive. "15" passes and "14.99" fails. The three later tests
            ' that use 15 or 12 follow the same inclusive rule.
            count = count + 1
            x13 = " ROCE > = 15:      True" & lf & lf
        Else
            x13 = " ROCE > = 15:      False" & lf & lf
        End If
        '__________________________________________________________
        If Val(ucb32) >= 12.0 Then 'Ave. 5 yr ROCE Test 
            count = count + 1
            x14p = " Ave. of 5 Year ROCE > = 12:      True" & lf & lf
        Else
            x14p = " Ave. of 5 Year ROCE > = 12:      False" & lf & lf
        End If
        '__________________________________________________________
        If Val(ucb6x) >= 15.0 Then 'EPS Growth Test Y/Y 
            count = count + 1
            x17p = " EPS_G_Y/Y > = 15:      True" & lf & lf
        Else
            x17p = " EPS_G_Y/Y > = 15:      False" & lf & lf
        End If
        '__________________________________________________________
        If Val(ucb12) >= 12.0 Then 'CAGR EPS 5 Yr Growth Test 
            count = count + 1
            x18p = " CAGR_EPS_5_Year > = 12:      True" & lf & lf
        Else
            x18p = " CAGR_EPS_5_Year > = 12:      False" & lf & lf
        End If
        '__________________________________________________________
        If Val(ucb13x) >= 15.0 Then 'Sales Growth Test Y/Y 
            count = count + 1
            x19p = " Sales_G_Y/Y > = 15:      True" & lf & lf
        Else
            x19p = " Sales_G_Y/Y > = 15:      False" & lf & lf
        End If
        '__________________________________________________________
        If Val(ucb15y) >= 12.0 Then 'CAGR Sales 5 Yr Growth Test 
            ' This is the tenth test. The ten If blocks are independent, so a result depends only
            ' on its own field and not on the order of the tests.
            count = count + 1
            x14i = " CAGR_Sales_5_Year > = 12:      True" & lf & lf
        Else
            x14i = " CAGR_Sales_5_Year > = 12:      False" & lf & lf
        End If
        '__________________________________________________________
        If count = 10 Then
            a1 = "Total Points out of 10 = " & count.ToString & "  Selection Criteria Satisfied : BUY" & lf
        Else
            a1 = "Total Points out of 10 = " & count.ToString & "  Selection Criteria Not Satisfied." & lf
        End If
        '_____________________________________________________
        zzz = zzz + x1 + x9 + x10 + x11 + x12 + x13 + x14p + x17p + x18p + x19p + x14i + x1 + a1
        '_____________________________________________________
        x14 = "Note :" & lf & lf
        ' The note lines are fixed text. They do not depend on the loaded data or on the test
        ' results.
        x17 = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." + lf + lf
        x18 = "If Buy, then Hold the Stock Till Value Comes Out." + lf + lf
        x15 = "Sell if Sensex/Nifty or Sector or Market Leader is Down." + lf + lf
        x16 = "Sell if Script Corrects by 7 - 10 %." + lf + lf
        x16p = "Sell if 50 dma < 200 dma." + lf + lf
        x16i = "Sell or do not buy stock if CMP > 1.7 * 200 dma." + lf + lf
        ' After the notes are added to zzz, Report_Form is opened with ShowDialog. This is modal,
        ' so this handler does not return until that form closes.
        x20i = "This Criteria is suitably modified to suit available parameters." + lf
        '____________________________________________________________
        zzz = zzz + lf + x1 + x14 + x17 + x18 + x15 + x16 + x16p + x16i + x20i
        '____________________________________________________________
        Report_Form.ShowDialog()
    End Sub

    Private Sub tx_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tx.MouseClick
        ' This collapses the selection to the caret position, so a click never leaves text
        ' highlighted in the read-only report box.
        tx.Select(tx.SelectionStart, 0)
    End Sub
End Class
