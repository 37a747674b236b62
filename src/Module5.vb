' Reads the ratio analysis CSV named by ura row by row and turns selected rows into figures on the
' project_Y, project_Z and project_ZZ forms. Each row is a label followed by five numeric columns,
' which the code treats as newest first: growth compares column 1 with column 2, and cag is passed
' the column 5 value, the column 1 value and 5. The reader, the row array and a1 to a6 are
' declared outside this module, and cf_main and qr_main reuse them the same way. qr_main reads
' project_ZZ.bva, which is set here from the Book Value row, so RA_Main must run first for
' qr_main's cb4 figure to be computed.
Imports Microsoft.VisualBasic.FileIO


Module Module5
    ''' <summary>
    ''' Does nothing when ura is empty. When ura names a missing file, it warns and returns without
    ''' touching any form.
    ''' </summary>
    Sub RA_Main()


        If ura <> "" Then

            If Not IO.File.Exists(ura) Then
                MsgBox("The Ratio Analysis File does not exist!", vbExclamation)
                Exit Sub

            End If
            ' The parser is opened before the Try, so the Finally block closes it on every exit
            ' from the loop, including Exit While and an exception from a bad row.
            parser = My.Computer.FileSystem.OpenTextFieldParser(ura)
            Try

            parser.Delimiters = delimiters

            While Not parser.EndOfData

                ' Each row needs at least six fields. A shorter row makes Data(5) throw, which
                ' ends the whole read after the file is closed.
                Data = parser.ReadFields

                a1 = Data(0)
                a2 = Data(1)
                a3 = Data(2)
                a4 = Data(3)
                a5 = Data(4)
                a6 = Data(5)

                ' Commas are removed first because Val stops at the first comma, so "1,250.5"
                ' would otherwise read as 1.
                a2 = a2.Replace(",", "")
                a3 = a3.Replace(",", "")
                a4 = a4.Replace(",", "")
                a5 = a5.Replace(",", "")
                a6 = a6.Replace(",", "")

                ' After Val, a blank or non-numeric column becomes 0, which the growth blocks
                ' below treat as a zero divisor.
                a2 = Val(a2)
                a3 = Val(a3)
                a4 = Val(a4)
                a5 = Val(a5)
                a6 = Val(a6)


                ' Labels are compared as whole strings, so a row whose label differs in spacing or
                ' punctuation is skipped without notice. Five-column average: 2, 2, 3, 3 and 5 sum
                ' to 15, giving 15 / 5 = 3.
                If a1 = "Dividend Per Share" Then
                    Dim div_ps_avg As Double
                    div_ps_avg = Val(a2) + Val(a3) + Val(a4) + Val(a5) + Val(a6)
                    div_ps_avg /= 5
                    div_ps_avg = Math.Round(div_ps_avg, 2)
                    project_Z.cb46.Text = div_ps_avg.ToString
                End If


                If a1 = "Dividend Per Share" Then
                    project_Z.cb47.Text = a2
                End If

                ' Percentage change from column 2 to column 1: 12 against 10 gives (12 / 10 - 1) *
                ' 100 = 20. A zero in column 2 is replaced by 1, so 5 against 0 reports 400
                ' instead of failing.
                If a1 = "Dividend Per Share" Then
                    Dim x, y As Double
                    x = Val(a2)
                    y = Val(a3)
                    If y = 0 Then
                        y = 1
                    End If
                    x = ((x / y) - 1) * 100
                    x = Math.Round(x, 2)
                    project_Z.cb57.Text = x.ToString
                End If


                ' project_Y.cb6x is also written by qr_main from the quarterly file, so the value
                ' left in it depends on which routine runs last.
                If a1 = "Earning Per Share (Rs)" Then
                    Dim x, y As Double
                    x = Val(a2)
                    y = Val(a3)
                    If y = 0 Then
                        y = 1
                    End If
                    x = ((x / y) - 1) * 100
                    x = Math.Round(x, 2)
                    project_Y.cb6x.Text = x.ToString
                End If


                If a1 = "Operating Profit Margin(%)" Then
                    project_Y.cb21.Text = a2
                End If

                If a1 = "Operating Profit Margin(%)" Then
                    project_Y.cb21x.Text = a3
                End If

                If a1 = "Operating Profit Margin(%)" Then
                    Dim y1, y6 As Double
                    y1 = Val(a2)
                    y6 = Val(a6)
                    ' The value read from cagr straight after cag is what lands in cb21y. The same
                    ' call pattern is used for the other five-year rates below.
                    cag(y6, y1, 5)
                    project_Z.cb21y.Text = cagr.ToString
                End If


                If a1 = "Profit Before Interest And Tax Margin(%)" Then
                    project_Z.cb69.Text = a2
                End If


                If a1 = "Net Profit Margin(%)" Then
                    project_Y.cb20.Text = a2
                End If

                If a1 = "Net Profit Margin(%)" Then
                    project_Y.cb20x.Text = a3
                End If

                If a1 = "Net Profit Margin(%)" Then
                    project_Y.cb20y.Text = a4
                End If


                ' cb20z gets the lowest of the five margins: 6, 4.8, 7, 5 and 9 give 4.8.
                If a1 = "Net Profit Margin(%)" Then
                    Dim s1, s2, s3, s4 As Double
                    s1 = Math.Min(Val(a2), Val(a3))
                    s2 = Math.Min(Val(a4), Val(a5))
                    s3 = Math.Min(s1, Val(a6))

                    s4 = Math.Min(s3, s2)
                    s4 = Math.Round(s4, 2)

                    project_Z.cb20z.Text = s4.ToString

                End If

                ' This block must stay after the one above because it reads back cb20z. cb14 takes
                ' the lower of cb20z and cb15z. cb15 takes half of cb14 but never less than 3, so
                ' 4.8 gives 2.4, which is raised to 3, while 10 gives 5.
                If a1 = "Net Profit Margin(%)" Then
                    Dim x1, x2, x3, x4 As Double
                    x1 = Val(project_Z.cb20z.Text)
                    x2 = Val(project_Z.cb15z.Text)
                    x3 = Math.Min(x1, x2)
                    x3 = Math.Round(x3, 2)

                    project_Y.cb14.Text = x3.ToString
                    x4 = 0.5 * x3
                    x4 = Math.Round(x4, 2)

                    If x4 < 3 Then x4 = 3

                    project_Y.cb15.Text = x4.ToString

                End If


                If a1 = "Return On Capital Employed(%)" Then
                    project_Y.cb22.Text = a2
                End If


                If a1 = "Return On Capital Employed(%)" Then
                    Dim roce_avg As Double

                    roce_avg = Val(a2) + Val(a3) + Val(a4) + Val(a5) + Val(a6)

                    roce_avg /= 5

                    roce_avg = Math.Round(roce_avg, 2)

                    project_Y.cb32.Text = roce_avg.ToString

                End If


                ' qr_main overwrites project_ZZ.cb4 whenever bva holds a nonzero number.
                If a1 = "Return On Net Worth(%)" Then
                    project_ZZ.cb4.Text = a2
                End If


                If a1 = "Return On Net Worth(%)" Then

                    Dim ronw_avg As Double

                    ronw_avg = Val(a2) + Val(a3) + Val(a4) + Val(a5) + Val(a6)

                    ronw_avg /= 5

                    ronw_avg = Math.Round(ronw_avg, 2)

                    project_Y.cb31.Text = ronw_avg.ToString

                End If

                If a1 = "Return On Net Worth(%)" Then
                    Dim x, y As Double
                    x = Val(a2)
                    y = Val(a3)
                    If y = 0 Then
                        y = 1
                    End If
                    x = ((x / y) - 1) * 100
                    x = Math.Round(x, 2)
                    project_Z.cb53.Text = x.ToString
                End If

                If a1 = "Return on Assets Including Revaluations" Then
                    Dim roai1, roai2 As Double
                    roai1 = Val(a2)
                    roai2 = Val(a6)
                    cag(roai2, roai1, 5)
                    project_Z.cb34.Text = cagr.ToString

                End If


                If a1 = "Asset Turnover Ratio" Then
                    Dim r1, r2 As Double
                    r1 = Val(a2)
                    r2 = Val(a6)
                    cag(r2, r1, 5)
                    project_Z.cb35.Text = cagr.ToString

                End If


                If a1 = "Current Ratio" Then
                    project_Z.cb43.Text = a2
                End If

                If a1 = "Current Ratio" Then
                    Dim r1, r2 As Double
                    r1 = Val(a2)
                    r2 = Val(a6)
                    cag(r2, r1, 5)
                    project_Z.cb43x.Text = cagr.ToString

                End If

                If a1 = "Quick Ratio" Then
                    project_Z.cb58.Text = a2
                End If

                ' Maps interest cover onto a score by bands whose lower bounds are inclusive. For
                ' example, 5 falls in the 4.5 to 6 band and scores 0.97, anything from 12.5 up
                ' scores 1, and anything below 0.5, negatives included, scores 0.
                If a1 = "Interest Cover" Then
                    project_Z.cb44.Text = a2
                    Dim r1, score As Double
                    r1 = Val(a2)
                    score = 0

                    If r1 >= 12.5 Then score = 1
                    If r1 >= 7.5 And r1 < 12.5 Then score = 0.995
                    If r1 >= 6 And r1 < 7.5 Then score = 0.98
                    If r1 >= 4.5 And r1 < 6 Then score = 0.97
                    If r1 >= 4 And r1 < 4.5 Then score = 0.93
                    If r1 >= 3.5 And r1 < 4 Then score = 0.9
                    If r1 >= 3 And r1 < 3.5 Then score = 0.88
                    If r1 >= 2.5 And r1 < 3 Then score = 0.8
                    If r1 >= 2 And r1 < 2.5 Then score = 0.725
                    If r1 >= 1.5 And r1 < 2 Then score = 0.689
                    If r1 >= 1.25 And r1 < 1.5 Then score = 0.537
                    If r1 >= 0.8 And r1 < 1.25 Then score = 0.458
                    If r1 >= 0.5 And r1 < 0.8 Then score = 0.348
                    If r1 < 0.5 Then score = 0
                    project_Y.cb17.Text = score.ToString
                End If


                If a1 = "Long Term Debt Equity Ratio" Then
                    project_Y.cb33x.Text = a2
                End If

                ' ltder_avg ends as the percentage change from column 2 to column 1, not as an
                ' average. A zero in column 2 is replaced by 1, as in the other growth blocks.
                If a1 = "Long Term Debt Equity Ratio" Then
                    Dim ltder_avg, ltder_growth As Double

                    ltder_avg = Val(a2)
                    ltder_growth = Val(a3)

                    If ltder_growth = 0 Then ltder_growth = 1
                    ltder_avg = (ltder_avg / ltder_growth - 1) * 100

                    ltder_avg = Math.Round(ltder_avg, 2)

                    project_Y.cb33.Text = ltder_avg.ToString

                End If


                If a1 = "Inventory Turnover Ratio" Then
                    project_ZZ.itr.Text = a2
                End If

                If a1 = "Inventory Turnover Ratio" Then
                    Dim r1, r2 As Double
                    r1 = Val(a2)
                    r2 = Val(a3)
                    If r2 = 0 Then r2 = 1
                    r1 = (r1 / r2 - 1) * 100
                    r1 = Math.Round(r1, 2)
                    project_Z.cb40.Text = r1.ToString
                End If

                If a1 = "Debtors Turnover Ratio" Then

                    Dim r1, r2 As Double
                    r1 = Val(a2)
                    r2 = Val(a3)
                    If r2 = 0 Then r2 = 1
                    r1 = (r1 / r2 - 1) * 100
                    r1 = Math.Round(r1, 2)
                    project_Z.cb41.Text = r1.ToString

                End If

                If a1 = "Number of Days In Working Capital" Then
                    ' wc_days is declared outside this module and keeps the raw column 1 value,
                    ' not the growth figure computed next.
                    wc_days = Val(a2)
                    Dim r1, r2 As Double
                    r1 = Val(a2)
                    r2 = Val(a3)
                    If r2 = 0 Then r2 = 1
                    r1 = (r1 / r2 - 1) * 100
                    r1 = Math.Round(r1, 2)
                    project_Z.cb42.Text = r1.ToString
                End If

                If a1 = "Earning Retention Ratio" Then
                    project_ZZ.cb5.Text = a2
                End If

                ' Book Value is the last row handled. Exit While stops reading, so any row after
                ' it in the file is ignored.
                If a1 = "Book Value" Then
                    project_ZZ.bva.Text = a2
                    Exit While
                End If

            End While
            Finally
            ' Close and Dispose run whether the loop ends normally, exits early or throws.
            parser.Close()
            parser.Dispose()
            End Try
        End If

    End Sub


End Module
