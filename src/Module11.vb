''' <summary>
''' Averages profitability and valuation ratios across the main company and two peers, and writes
''' the sector figures to project_ZZ. RA_SEC reads each peer's ratio-analysis file row by row,
''' picking labeled ratios into module fields and stopping at the "Book Value" row. The
''' EV-to-operating-profit multiples divide the enterprise values set by bs_sec, so that routine
''' must run first with the same peers and sales figures. All sector averages are computed and
''' written only while handling peer 2's "Book Value" row, with the main company's values taken from
''' project_Y and project_ZZ fields.
''' </summary>
Module Module11
    Dim roe_p1 As Double
    Dim roe_p2 As Double
    Dim roe_main As Double
    Dim roe_sec As Double

    Dim npm_p1 As Double
    Dim npm_p2 As Double
    Dim npm_main As Double
    Dim npm_sec As Double

    Dim opm_p1 As Double
    Dim opm_p2 As Double
    Dim opm_main As Double


    Dim roce_p1 As Double
    Dim roce_p2 As Double
    Dim roce_sec As Double

    Dim err_p1 As Double
    Dim err_p2 As Double
    Dim err_main As Double
    Dim err_sec As Double

    Dim itr_p1 As Double
    Dim itr_p2 As Double
    Dim itr_main As Double
    Dim itr_sec As Double

    Dim eveb_p1 As Double
    Dim eveb_p2 As Double
    Dim eveb_main As Double
    Dim eveb_sec As Double
    Public Sub RA_SEC()
        ' Peer ratios are zeroed first, so a skipped peer file or an absent row contributes 0 to
        ' each average, which is still divided by 3: a main ROE of 18 with no peers gives 6.
        roe_p1 = 0 : npm_p1 = 0 : opm_p1 = 0 : roce_p1 = 0 : err_p1 = 0 : itr_p1 = 0 : eveb_p1 = 0
        roe_p2 = 0 : npm_p2 = 0 : opm_p2 = 0 : roce_p2 = 0 : err_p2 = 0 : itr_p2 = 0 : eveb_p2 = 0
        If (up1ra <> "") Then
            ' A missing peer 1 file ends the routine before peer 2 is read, leaving every sector
            ' field as it was.
            If (Not System.IO.File.Exists(up1ra)) Then
                MsgBox("The Ratio Analysis File does not exist for PEER 1.", MsgBoxStyle.Exclamation)
                Exit Sub
            Else

                parser = My.Computer.FileSystem.OpenTextFieldParser(up1ra)
                ' The Try starts before the delimiters are set, so the Finally closes the parser
                ' whatever fails after it opens.
                Try
                parser.Delimiters = delimiters

                Dim opm_t2 As Double

                While Not parser.EndOfData()
                    ' Rows need at least six fields, since a shorter row throws at Data(5). Commas
                    ' are stripped before Val, because Val would stop at the first one.
                    Data = parser.ReadFields()

                    a1 = Data(0)
                    a2 = Data(1)
                    a3 = Data(2)
                    a4 = Data(3)
                    a5 = Data(4)
                    a6 = Data(5)

                    a2 = a2.Replace(",", "")
                    a3 = a3.Replace(",", "")
                    a4 = a4.Replace(",", "")
                    a5 = a5.Replace(",", "")
                    a6 = a6.Replace(",", "")

                    a2 = Val(a2)
                    a3 = Val(a3)
                    a4 = Val(a4)
                    a5 = Val(a5)
                    a6 = Val(a6)


                    'Operating Profit Margin
                    If (a1 = "Operating Profit Margin(%)") Then
                        opm_p1 = Val(a2)

                        ' Operating profit is recovered from the margin: 20% of sales of 500 is
                        ' 100, so an EV of 1200 gives a multiple of 12. A zero or negative margin
                        ' records 0 instead of dividing by zero or giving a negative multiple.
                        opm_t2 = opm_p1 * p1sales / 100

                        If opm_p1 <= 0 Then
                            eveb_p1 = 0

                        Else
                            eveb_p1 = ev_p1 / opm_t2
                        End If

                    End If

                    If (a1 = "Return On Capital Employed(%)") Then
                        roce_p1 = Val(a2)
                    End If
                    If (a1 = "Net Profit Margin(%)") Then
                        npm_p1 = Val(a2)
                    End If

                    If (a1 = "Return On Net Worth(%)") Then
                        roe_p1 = Val(a2)

                    End If

                    If (a1 = "Inventory Turnover Ratio") Then
                        itr_p1 = Val(a2)
                    End If

                    If (a1 = "Earning Retention Ratio") Then
                        ' Uses roe_p1, so the "Return On Net Worth(%)" row must come before this
                        ' row in the file. Otherwise 0 is used.
                        err_p1 = Val(a2) * roe_p1

                    End If

                    ' Reading stops at this row, so ratio rows after it are ignored.
                    If (a1 = "Book Value") Then
                        Exit While
                    End If
                End While
                Finally
                parser.Close()
                parser.Dispose()
                End Try
            End If
        End If

        ' Peer 2 follows the same steps as peer 1, but its multiple uses ev_p2 and p2sales.
        If (up2ra <> "") Then
            If (Not System.IO.File.Exists(up2ra)) Then
                MsgBox("The Ratio Analysis File does not exist for PEER 2.", MsgBoxStyle.Exclamation)
                Exit Sub
            Else

                parser = My.Computer.FileSystem.OpenTextFieldParser(up2ra)
                Try
                parser.Delimiters = delimiters

                Dim opm_t1 As Double

                While Not parser.EndOfData()
                    Data = parser.ReadFields()

                    a1 = Data(0)
                    a2 = Data(1)
                    a3 = Data(2)
                    a4 = Data(3)
                    a5 = Data(4)
                    a6 = Data(5)

                    a2 = a2.Replace(",", "")
                    a3 = a3.Replace(",", "")
                    a4 = a4.Replace(",", "")
                    a5 = a5.Replace(",", "")
                    a6 = a6.Replace(",", "")

                    a2 = Val(a2)
                    a3 = Val(a3)
                    a4 = Val(a4)
                    a5 = Val(a5)
                    a6 = Val(a6)


                    'Operating Profit Margin
                    If (a1 = "Operating Profit Margin(%)") Then
                        opm_p2 = Val(a2)

                        opm_t1 = opm_p2 * p2sales / 100

                        If opm_p2 <= 0 Then
                            eveb_p2 = 0
                        Else
                            eveb_p2 = ev_p2 / opm_t1
                        End If


                    End If

                    If (a1 = "Return On Capital Employed(%)") Then
                        roce_p2 = Val(a2)
                    End If
                    If (a1 = "Net Profit Margin(%)") Then
                        npm_p2 = Val(a2)
                    End If

                    If (a1 = "Return On Net Worth(%)") Then
                        roe_p2 = Val(a2)

                    End If

                    If (a1 = "Inventory Turnover Ratio") Then
                        itr_p2 = Val(a2)
                    End If
                    If (a1 = "Earning Retention Ratio") Then
                        ' As for peer 1, this needs the "Return On Net Worth(%)" row earlier in
                        ' the file, or roe_p2 is still 0.
                        err_p2 = Val(a2) * roe_p2
                    End If

                    If (a1 = "Book Value") Then

                        ' Main-company ratios come from text boxes. Val gives 0 for empty or
                        ' non-numeric text, so each average still divides by 3.
                        roe_main = Val(project_ZZ.cb4.Text)

                        roe_sec = roe_main + roe_p1 + roe_p2
                        roe_sec = roe_sec / 3
                        roe_sec = Math.Round(roe_sec, 2)
                        project_ZZ.cb26.Text = roe_sec.ToString

                        npm_main = Val(project_Y.cb20.Text)

                        npm_sec = npm_main + npm_p1 + npm_p2
                        npm_sec = npm_sec / 3
                        npm_sec = Math.Round(npm_sec, 2)
                        project_ZZ.cb28.Text = npm_sec.ToString

                        opm_main = Val(project_Y.cb21.Text)
                        Dim temp21 As Double
                        ' temp21 is the main company's operating profit, derived from its margin
                        ' and sales_main in the same way as the peers.
                        temp21 = opm_main * sales_main / 100

                        ' A zero or negative margin records a multiple of 0, as for the peers.
                        If opm_main <= 0 Then
                            eveb_main = 0
                        Else
                            eveb_main = ev_main / temp21
                        End If

                        eveb_sec = eveb_main + eveb_p1 + eveb_p2
                        eveb_sec = eveb_sec / 3
                        eveb_sec = Math.Round(eveb_sec, 2)
                        project_ZZ.cb45.Text = eveb_sec.ToString

                        opm_sec = opm_p1 + opm_p2 + opm_main
                        opm_sec = opm_sec / 3
                        opm_sec = Math.Round(opm_sec, 2)
                        project_ZZ.cb74.Text = opm_sec.ToString


                        Dim roce_main As Double

                        roce_main = Val(project_Y.cb22.Text)
                        roce_sec = roce_main + roce_p1 + roce_p2
                        roce_sec = roce_sec / 3
                        roce_sec = Math.Round(roce_sec, 2)
                        project_ZZ.cb75.Text = roce_sec.ToString

                        ' Each retention figure is a ratio times an ROE in percent, so the sum of
                        ' the three is divided by 300, which averages them and divides by 100: 900
                        ' + 800 + 700 = 2400, and 2400 / 300 = 8.
                        err_main = Val(project_ZZ.cb5.Text) * Val(project_ZZ.cb4.Text)
                        err_sec = err_main + err_p1 + err_p2
                        err_sec = err_sec / 300
                        err_sec = Math.Round(err_sec, 2)
                        project_ZZ.cb71.Text = err_sec.ToString


                        ' Inventory turnover for the main company comes from project_ZZ.itr, while
                        ' the other main-company inputs above mix project_Y and project_ZZ fields.
                        itr_main = Val(project_ZZ.itr.Text)
                        itr_sec = itr_main + itr_p1 + itr_p2
                        itr_sec = itr_sec / 3
                        itr_sec = Math.Round(itr_sec, 2)
                        project_ZZ.cb40x.Text = itr_sec.ToString




                        Exit While
                    End If
                End While
                Finally
                parser.Close()
                parser.Dispose()
                End Try
            End If
        End If

    End Sub
End Module
