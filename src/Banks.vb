Public Class Banks

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Refresh()
        Me.Close()
        Me.Dispose()
        Refresh()
    End Sub

    Private Sub Banks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Refresh()

        'This is code for FILE READ and COMMA SEPARATED string PARSE

        Dim myreader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name) 'reads input file
        Try

        Dim currentRow As String() 'temporary string() for parsing

        myreader.Delimiters = New String() {","} '---specifies delimiter in input data file as ","---

        ' Only the fields this form uses are read; each row overwrites them, so the last row is kept.
        Do Until myreader.EndOfData 'data file is read till end

            currentRow = myreader.ReadFields 'declares & read each line of data in a temporary string 
            ucbw = currentRow(0) 'this loads the data into final string array
            ucbx = currentRow(1)
            ucby = currentRow(2)
            ucb61 = currentRow(3)
            ucb1 = currentRow(8)
            ucb60 = currentRow(48)
            ucb12 = currentRow(53)
            ucb4 = currentRow(109)
            ucb6 = currentRow(111)
            ubva = currentRow(117)
            ucb25 = currentRow(128)
            ucb23 = currentRow(132)
        Loop
        Finally
        myreader.Close()
        myreader.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Refresh()

        lf = vbCrLf
        zzz = ""

        Dim s As String = "------------------------------------------------------------------" & lf & lf
        Dim scr As String = "                BANK STOCK" & lf & lf
        Dim fln As String = "File Name : " & file_name & lf & lf
        Dim dat As String = "Date : " & Format(Date.Today, "dd MMMM yyyy") & lf & lf
        Dim stk As String = "Company:      " & ucbw & lf & lf
        Dim sti As String = "Stick No.:      " & ucbx & lf & lf
        Dim sec As String = "Stock Exchange:      " & ucby & lf & lf
        Dim ref As String = "Reference:      " & ucb61 & lf & lf
        Dim cmp As String = "CMP:      " & ucb1 & lf & lf

        zzz = scr & fln & dat & stk & sti & sec & ref & cmp

        Dim sut As String = ""
        Dim suc As String = ""
        Dim sud As String = ""
        Dim sue As String = ""
        Dim suf As String = ""

        Dim y As Integer = 0

        ' Field 48 is the 90 days NPA / net advance ratio, filled in only for a bank stock.
        If (Val(ucb60) <= 2) Then y = y + 1 : sut = " NPA < = 2:      True" & lf & lf Else sut = " NPA < = 2:      False" & lf & lf
        If (Val(ucb4) >= 15) Then y = y + 1 : suc = " ROE > = 15:      True" & lf & lf Else suc = " ROE > = 15:      False" & lf & lf
        ' A book value or EPS of 0 gives Infinity or NaN, which fails the test.
        If (Val(ubva) > 0 AndAlso Val(ucb1) / Val(ubva) <= Val(ucb25)) Then y = y + 1 : sud = " P/BV < = Sector P/BV:      True" & lf & lf Else sud = " P/BV < = Sector P/BV:      False" & lf & lf
        If (Val(ucb6) > 0 AndAlso Val(ucb1) / Val(ucb6) <= Val(ucb23)) Then y = y + 1 : sue = " P/E < = Sector P/E:      True" & lf & lf Else sue = " P/E < = Sector P/E:      False" & lf & lf
        If (Val(ucb12) >= 10) Then y = y + 1 : suf = " CAGR_EPS_5_Year > = 10:      True" & lf & lf Else suf = " CAGR_EPS_5_Year > = 10:      False" & lf & lf

        If y = 5 Then a1 = "Total Points out of 5 = " & y.ToString & "  Good Bank Stock : BUY" & lf Else a1 = "Total Points out of 5 = " & y.ToString & "  Not a Good Bank Stock." & lf

        zzz = zzz & s & sut & suc & sud & sue & suf & s & a1

        Dim q As String = "Note :" & lf & lf
        Dim wr As String = "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." & lf & lf
        Dim hold As String = "If Buy, then Hold the Stock Till Value Comes Out." & lf & lf
        Dim ff As String = "This Criteria is suitably modified to suit available parameters." & lf
        zzz = zzz & lf & s & q & wr & hold & ff

        Report_Form.ShowDialog()

    End Sub


End Class
