''' <summary>
''' Builds sector-average valuation multiples from two peer balance-sheet files and the main
''' company's figures on the edit forms. bs_sec_edit reads each peer file row by row and gathers
''' that peer's cash, debt and capital into module fields. On the "Book Value (Rs)" row it turns
''' them into an enterprise value using the peer's market cap. Once peer 2 reaches that row, the
''' main company's EV is formed from form fields, and the EV/sales and EV-to-capital averages are
''' written to project_ZZ_edit. The ev_ values it sets are left in shared state, where the ratio
''' routine reads them.
''' </summary>
Module Module20

    Dim itm() As String
    ''' <summary>
    ''' Per-peer totals carried from the row loop to the final calculation: _p1 and _p2 belong to
    ''' the two peers, and ce_ holds equity share capital plus reserves.
    ''' </summary>
    Dim debt_p1, debt_p2, debt_main, cash_p1, cash_p2, cash_main, ce_p1, ce_p2 As Double
    Dim evbyce_sec As Double
    Dim cash As Double = 0


    ''' <summary>
    ''' An empty peer path skips that peer. A non-empty path to a missing file shows a warning and
    ''' ends the whole routine, so nothing after it, including the peer 2 averages, is computed.
    ''' </summary>
    Sub bs_sec_edit()
        cash = 0
        cash_p1 = 0
        cash_p2 = 0
        cash_main = 0

        debt_p1 = 0
        debt_p2 = 0
        debt_main = 0

        cash_p1 = 0
        cash_p2 = 0
        cash_main = 0

        debt_p1 = 0
        debt_p2 = 0
        debt_main = 0
        ' An empty peer 1 path leaves its EV at 0, which counts as 0 in the averages.
        ev_p1 = 0

        If up1bs <> "" Then                                                                             'Secondary Calculations of Bal for PEER 1
            If IO.File.Exists(up1bs) = False Then
                MsgBox("The Balance Sheet File does not exist For PEER 1.", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                parser = My.Computer.FileSystem.OpenTextFieldParser(up1bs)
                Try
                parser.Delimiters = delimiters
                While Not parser.EndOfData
                    ' Each row must have at least six fields, since indexes 0 to 5 are read. A
                    ' shorter row throws, and Finally still closes the parser before the error
                    ' propagates.
                    Data = parser.ReadFields()
                    a1 = Data(0)
                    a2 = Data(1)
                    a3 = Data(2)
                    a4 = Data(3)
                    a5 = Data(4)
                    a6 = Data(5)
                    ' Thousands separators are stripped before Val, so "1,250.50" parses as 1250.5
                    ' rather than stopping at the comma. Only the first value column (a2) feeds
                    ' the results.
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
                    ' Cash and Bank Balance must come before Fixed Deposits, because this row
                    ' assigns cash and the next adds to it and publishes cash_p1. For example,
                    ' 120.5 in cash and 30 in deposits give cash_p1 = 150.5. Without a Fixed
                    ' Deposits row, cash_p1 stays 0.
                    If a1 = "Cash and Bank Balance" Then
                        cash = Val(a2)
                        cash = Math.Round(cash, 2)
                    End If
                    If a1 = "Fixed Deposits" Then
                        cash = cash + Val(a2)
                        cash = Math.Round(cash, 2)
                        cash_p1 = cash
                    End If

                    ' Debt uses the same assign-then-add order, Total Debt then Contingent
                    ' Liabilities, and ce_p1 likewise takes Equity Share Capital then Reserves, so
                    ' reversing either pair loses the first value.
                    If a1 = "Total Debt" Then
                        debt_p1 = Val(a2)
                    End If

                    If a1 = "Contingent Liabilities" Then
                        debt_p1 = debt_p1 + Val(a2)
                    End If
                    If a1 = "Equity Share Capital" Then
                        ce_p1 = Val(a2)
                    End If
                    If a1 = "Reserves" Then
                        ce_p1 = ce_p1 + Val(a2)
                    End If
                    ' This row ends the read, so rows after it are ignored and every needed row
                    ' must come first. With market cap 1000, debt 200 + 50 and cash 150.5, ev_p1 =
                    ' 1000 + 250 - 150.5 = 1099.5.
                    If a1 = "Book Value (Rs)" Then
                        ev_p1 = mktcap_p1 + debt_p1 - cash_p1

                        Exit While
                    End If
                End While
                Finally
                parser.Close()
                parser.Dispose()
                End Try
            End If

        End If

        ' cash is the running sum shared by both peer loops, so it is cleared here to keep peer
        ' 1's balance out of peer 2's total.
        cash = 0
        debt_p2 = 0
        If up2bs <> "" Then                                                                             'Secondary Calculations of Bal for PEER 2
            If IO.File.Exists(up2bs) = False Then
                MsgBox("The Balance Sheet File does not exist For PEER 2.", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                parser = My.Computer.FileSystem.OpenTextFieldParser(up2bs)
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
                    If a1 = "Cash and Bank Balance" Then
                        cash = Val(a2)
                        cash = Math.Round(cash, 2)
                    End If
                    If a1 = "Fixed Deposits" Then
                        cash = cash + Val(a2)
                        cash = Math.Round(cash, 2)
                        cash_p2 = cash
                    End If

                    If a1 = "Total Debt" Then
                        debt_p2 = Val(a2)
                    End If

                    If a1 = "Contingent Liabilities" Then
                        debt_p2 = debt_p2 + Val(a2)
                    End If
                    If a1 = "Equity Share Capital" Then
                        ce_p2 = Val(a2)
                    End If
                    If a1 = "Reserves" Then
                        ce_p2 = ce_p2 + Val(a2)
                    End If
                    ' Both sector averages are computed only inside this branch, so they are
                    ' refreshed only when a peer 2 file is given and reaches this row.
                    If a1 = "Book Value (Rs)" Then
                        ev_p2 = mktcap_p2 + debt_p2 - cash_p2
                        ' The main company's EV has the same shape as a peer's: two form values
                        ' are added to mktcap_main and a third is subtracted. Each goes through
                        ' Val, so blank or non-numeric text counts as 0.
                        ev_main = mktcap_main + Val(project_ZZ_edit.cb8.Text) + Val(project_ZZ_edit.cb8x.Text) - Val(project_ZZ_edit.cb7.Text)
                        ' For example, EV/sales of 2, 3 and 4 average to 3.00. A zero sales figure
                        ' gives Infinity or NaN rather than an error, and that result is shown as
                        ' text. A peer 1 EV of 0 counts as 0.
                        Dim evbys_sec As Double = If(ev_p1 = 0, 0, ev_p1 / p1sales) + (ev_p2 / p2sales) + (ev_main / sales_main)
                        evbys_sec = evbys_sec / 3
                        evbys_sec = Math.Round(evbys_sec, 2)
                        project_ZZ_edit.cb16.Text = evbys_sec.ToString

                        ' The main company's capital base is the sum of two project_Y_Edit fields.
                        ' With ev_main 600 and sep 300 its ratio is 2, and peer ratios of 3 and 4
                        ' then average to 3.00.
                        Dim sep As Double = Val(project_Y_Edit.cb18.Text) + Val(project_Y_Edit.cb19.Text)

                        evbyce_sec = (ev_main / sep) + If(ev_p1 = 0, 0, ev_p1 / ce_p1) + (ev_p2 / ce_p2)
                        evbyce_sec = evbyce_sec / 3
                        evbyce_sec = Math.Round(evbyce_sec, 2)
                        project_ZZ_edit.cb76.Text = evbyce_sec.ToString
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
