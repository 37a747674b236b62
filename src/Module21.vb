''' <summary>
''' Averages profitability ratios and an EV-to-operating-profit multiple across two peer
''' ratio-analysis files and the main company's form values. RA_SEC_edit reads each peer file row by
''' row into per-peer module fields and stops at its "Book Value" row. When peer 2 reaches that row,
''' it reads the main company's figures from project_ZZ_edit and project_Y_Edit, combines them with
''' the peer fields and writes rounded averages back to project_ZZ_edit. The EV multiples use the
''' ev_ values that bs_sec_edit stores, so that routine must run first for them to match the current
''' files.
''' </summary>
Module Module21
    ''' <summary>
    ''' Per-company ratio values and their sector averages. The _p1 and _p2 fields are reset on each
    ''' run, so a skipped peer contributes 0 to every average, which is still divided by 3.
    ''' </summary>
    Dim roe_p1, roe_p2, roe_main, roe_sec, npm_p1, npm_p2, npm_main, npm_sec, opm_p1, opm_p2, opm_main, roce_p1, roce_p2, roce_sec As Double
    Dim err_p1, err_p2, err_main, err_sec, itr_p1, itr_p2, itr_main, itr_sec, eveb_p1, eveb_p2, eveb_main, eveb_sec As Double


    ''' <summary>
    ''' As in the balance-sheet routine, an empty path skips a peer. A path to a missing file warns
    ''' and exits, leaving every output field unchanged.
    ''' </summary>
    Sub RA_SEC_edit()
        roe_p1 = 0 : npm_p1 = 0 : opm_p1 = 0 : roce_p1 = 0 : err_p1 = 0 : itr_p1 = 0 : eveb_p1 = 0
        roe_p2 = 0 : npm_p2 = 0 : opm_p2 = 0 : roce_p2 = 0 : err_p2 = 0 : itr_p2 = 0 : eveb_p2 = 0

        If up1ra <> "" Then                                                                             'Secondary Calculations of Bal for PEER 1
            If IO.File.Exists(up1ra) = False Then
                MsgBox("The Ratio Analysis File does not exist For PEER 1.", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                parser = My.Computer.FileSystem.OpenTextFieldParser(up1ra)
                Try
                parser.Delimiters = delimiters
                While Not parser.EndOfData
                    ' Rows need at least six fields. The label in Data(0) selects the ratio, and
                    ' the comma-stripped first value column supplies it.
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

                    If a1 = "Operating Profit Margin(%)" Then
                        Dim opmp1 As Double

                        opm_p1 = Val(a2)
                        ' The margin is turned back into operating profit: 20% on sales of 500
                        ' gives 100, and an EV of 1500 then yields a multiple of 15. A zero or
                        ' negative margin records 0 instead. Zero sales with a positive margin
                        ' gives Infinity or NaN.
                        opmp1 = (opm_p1 * p1sales) / 100
                        If opm_p1 <= 0 Then
                            eveb_p1 = 0
                        Else
                            eveb_p1 = ev_p1 / opmp1
                        End If
                    End If
                    If a1 = "Return On Capital Employed(%)" Then
                        roce_p1 = Val(a2)
                    End If
                    If a1 = "Net Profit Margin(%)" Then
                        npm_p1 = Val(a2)
                    End If
                    If a1 = "Return On Net Worth(%)" Then
                        roe_p1 = Val(a2)
                    End If
                    If a1 = "Inventory Turnover Ratio" Then
                        itr_p1 = Val(a2)
                    End If
                    ' The Return On Net Worth row must come earlier in the file. Otherwise roe_p1
                    ' is still 0.
                    If a1 = "Earning Retention Ratio" Then
                        ' A retention value of 0.6 with a return on net worth of 20 stores 12.
                        err_p1 = Val(a2) * roe_p1
                    End If
                    ' This row ends the read, so every ratio row used must come before it.
                    If a1 = "Book Value" Then
                        Exit While
                    End If
                End While
                Finally
                parser.Close()
                parser.Dispose()
                End Try
            End If

        End If

        If up2ra <> "" Then                                                                             'Secondary Calculations of Bal for PEER 2
            If IO.File.Exists(up2ra) = False Then
                MsgBox("The Ratio Analysis File does not exist For PEER 2.", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                parser = My.Computer.FileSystem.OpenTextFieldParser(up2ra)
                Try
                parser.Delimiters = delimiters
                While Not parser.EndOfData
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
                    If a1 = "Operating Profit Margin(%)" Then
                        opm_p2 = Val(a2)
                        Dim opmp2 As Double
                        opmp2 = (opm_p2 * p2sales) / 100
                        If opm_p2 <= 0 Then
                            eveb_p2 = 0
                        Else
                            eveb_p2 = ev_p2 / opmp2
                        End If

                    End If
                    If a1 = "Return On Capital Employed(%)" Then
                        roce_p2 = Val(a2)
                    End If
                    If a1 = "Net Profit Margin(%)" Then
                        npm_p2 = Val(a2)
                    End If
                    If a1 = "Return On Net Worth(%)" Then
                        roe_p2 = Val(a2)
                    End If
                    If a1 = "Inventory Turnover Ratio" Then
                        itr_p2 = Val(a2)
                    End If
                    If a1 = "Earning Retention Ratio" Then
                        err_p2 = Val(a2) * roe_p2
                    End If

                    ' The averages are produced only here, so they are refreshed only when a peer
                    ' 2 file is given and contains this row.
                    If a1 = "Book Value" Then
                        ' roe_main here and err_main below both read cb4, so one form value serves
                        ' as the main company's return figure in both averages.
                        roe_main = Val(project_ZZ_edit.cb4.Text)
                        roe_sec = roe_main + roe_p1 + roe_p2
                        roe_sec = roe_sec / 3
                        roe_sec = Math.Round(roe_sec, 2)

                        project_ZZ_edit.cb26.Text = roe_sec.ToString


                        npm_main = Val(project_Y_Edit.cb20.Text)
                        npm_sec = npm_main + npm_p1 + npm_p2
                        npm_sec = npm_sec / 3
                        npm_sec = Math.Round(npm_sec, 2)

                        project_ZZ_edit.cb28.Text = npm_sec.ToString
                        Dim opmp_main As Double

                        opm_main = Val(project_Y_Edit.cb21.Text)
                        ' The main company's operating profit is derived from sales_main exactly
                        ' as the peers' are from their sales.
                        opmp_main = (opm_main * sales_main) / 100
                        ' A zero or negative margin records a multiple of 0, as for the peers.
                        If opm_main <= 0 Then
                            eveb_main = 0
                        Else
                            eveb_main = ev_main / opmp_main
                        End If
                        eveb_sec = eveb_main + eveb_p1 + eveb_p2
                        eveb_sec = eveb_sec / 3
                        eveb_sec = Math.Round(eveb_sec, 2)
                        project_ZZ_edit.cb45.Text = eveb_sec.ToString

                        ' The main company's margin, ROCE and turnover come straight from form
                        ' text via Val, so blank fields count as 0 in these averages.
                        opm_sec = opm_p1 + opm_p2 + opm_main
                        opm_sec = opm_sec / 3
                        opm_sec = Math.Round(opm_sec, 2)
                        project_ZZ_edit.cb74.Text = opm_sec.ToString

                        roce_sec = Val(project_Y_Edit.cb22.Text) + roce_p1 + roce_p2
                        roce_sec = roce_sec / 3
                        roce_sec = Math.Round(roce_sec, 2)
                        project_ZZ_edit.cb75.Text = roce_sec.ToString

                        ' Each company contributes retention times return, and the sum is divided
                        ' by 300 rather than 3. For example, products of 3000, 2400 and 3600 give
                        ' 9000 / 300 = 30.
                        err_main = Val(project_ZZ_edit.cb5.Text) * Val(project_ZZ_edit.cb4.Text)
                        err_sec = err_main + err_p1 + err_p2
                        err_sec = err_sec / (6 * 50)
                        err_sec = Math.Round(err_sec, 2)
                        project_ZZ_edit.cb71.Text = err_sec.ToString

                        itr_main = Val(project_ZZ_edit.itr.Text)
                        itr_sec = itr_main + itr_p1 + itr_p2
                        itr_sec = itr_sec / 3
                        itr_sec = Math.Round(itr_sec, 2)
                        project_ZZ_edit.cb40x.Text = itr_sec.ToString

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
