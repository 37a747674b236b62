''' <summary>
''' Reads a comma-separated data file into shared fields when the form loads, then builds a sector
''' comparison report from them when the second button is pressed. Load has to run first, because
''' every report line reads the shared fields it sets. The report is assembled in the shared string
''' zzz, and each company-versus-sector line comes from pair. Report_Form is shown as a dialog only
''' after zzz is complete.
''' </summary>
Public Class compare

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub compare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Refresh()
        Dim aa As String()
        ' The parser is opened before Try, so if the file cannot be opened the error leaves Load
        ' before the Finally block exists.
        Dim parser As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        parser.Delimiters = New String() {","}

        ' Only the fields this form uses are read; the last line of the file stays in effect.
        While Not parser.EndOfData
            ' A row with fewer than 135 fields makes aa(134) throw. That exception leaves Load,
            ' and fields set from earlier rows are kept.
            aa = parser.ReadFields()
            ucbw = aa(0)
            ucbx = aa(1)
            ucby = aa(2)
            ucb61 = aa(3)
            ucb1 = aa(8)
            ucb10 = aa(52)
            ucb12 = aa(53)
            ucb13 = aa(54)
            ucb20 = aa(60)
            ucb21 = aa(63)
            ucb22 = aa(65)
            ucb6x = aa(66)
            ucb13x = aa(76)
            ucb15y = aa(77)
            ucb4 = aa(109)
            ucb6 = aa(111)
            ubva = aa(117)
            uitr = aa(118)
            ucb24 = aa(119)
            ucb56 = aa(120)
            ucb26 = aa(121)
            ucb27 = aa(122)
            ucb28 = aa(123)
            ucb54 = aa(126)
            ucb55 = aa(127)
            ucb25 = aa(128)
            ucb40x = aa(129)
            ucb72 = aa(130)
            ucb23 = aa(132)
            ucb74 = aa(133)
            ucb75 = aa(134)
        End While

        Finally
        parser.Close()
        parser.Dispose()
        End Try

    End Sub

    ' One report line: the company's figure beside the sector's. For a price multiple the lower
    ' figure is the better one; for a return, margin or growth the higher one is.
    Private Function pair(ByVal name As String, ByVal company As Double, ByVal sector As String, ByVal lower As Boolean) As String
        Dim better As Boolean
        ' Rounding comes before the comparison. For example, 14.996 against a sector 15 becomes
        ' 15, which passes the lower test as Better.
        company = Math.Round(company, 2)
        ' A NaN company value fails both comparisons and so reads Worse. A blank sector text
        ' counts as 0.
        If lower Then better = company <= Val(sector) Else better = company >= Val(sector)
        ' The sector text is printed exactly as read, without rounding.
        pair = name + ":      " + CStr(company) + "      Sector:      " + sector + "      " + If(better, "Better", "Worse") + lf + lf
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Refresh()

        ' lf has to be set before any pair call, because pair ends every line with it.
        lf = vbCrLf
        Dim s As String = "------------------------------------------------------------------" & lf & lf

        zzz = "        SECTOR COMPARISON METHOD" & lf & lf
        zzz = zzz & "File Name : " & file_name & lf & lf
        zzz = zzz & "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        zzz = zzz & "Company:      " & ucbw & lf & lf
        zzz = zzz & "Stick No.:      " & ucbx & lf & lf
        zzz = zzz & "Stock Exchange:      " & ucby & lf & lf
        zzz = zzz & "Reference:      " & ucb61 & lf & lf
        zzz = zzz & "CMP:      " & ucb1 & lf & lf & s

        ' Val gives 0 for blank text, and "/" on Doubles never throws: a zero divisor shows as
        ' Infinity or NaN on its line.
        Dim pe As Double = Val(ucb1) / Val(ucb6)
        zzz = zzz & pair("P/E", pe, ucb23, True)
        zzz = zzz & pair("P/BV", Val(ucb1) / Val(ubva), ucb25, True)
        ' PEG is P/E divided by field 66. For example, CMP 100 and EPS 10 give a P/E of 10, and
        ' field 66 at 20 then gives 0.5.
        zzz = zzz & pair("PEG", pe / Val(ucb6x), ucb72, True)
        ' CMP times field 52, divided by field 54. For example, 100 × 10 / 500 gives 2.
        zzz = zzz & pair("Mkt Cap / Sales", Val(ucb1) * Val(ucb10) / Val(ucb13), ucb27, True)
        zzz = zzz & pair("ROE in %", Val(ucb4), ucb26, False)
        zzz = zzz & pair("NPM in %", Val(ucb20), ucb28, False)
        zzz = zzz & pair("OPM in %", Val(ucb21), ucb74, False)
        zzz = zzz & pair("ROCE in %", Val(ucb22), ucb75, False)
        zzz = zzz & pair("Inventory Turn Over", Val(uitr), ucb40x, False)
        zzz = zzz & pair("EPS_Growth_Y/Y in %", Val(ucb6x), ucb24, False)
        zzz = zzz & pair("CAGR_EPS_5_Year in %", Val(ucb12), ucb56, False)
        zzz = zzz & pair("Sales_G_Y/Y in %", Val(ucb13x), ucb54, False)
        zzz = zzz & pair("Sales_G_Last_5_Year in %", Val(ucb15y), ucb55, False)

        zzz = zzz & s & "Note :" & lf & lf
        zzz = zzz & "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        zzz = zzz & "This Criteria is suitably modified to suit available parameters." & lf

        Report_Form.ShowDialog()
    End Sub
End Class
