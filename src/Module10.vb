''' <summary>
''' Builds sector-average valuation multiples from two peer balance sheets and the main company's
''' form fields. bs_sec reads each peer's delimited balance sheet through the shared parser. It sums
''' cash, debt and capital employed from labeled rows into module fields, and derives each peer's
''' enterprise value when the "Book Value (Rs)" row is reached. The sector EV-to-sales and
''' EV-to-capital-employed averages are computed and written to project_ZZ only while handling peer
''' 2's "Book Value (Rs)" row, so peer 1's figures must already be set by then. The ev_p1, ev_p2 and
''' ev_main values it leaves behind are later read by RA_SEC.
''' </summary>
Module Module10
    Dim itm As String()
    Dim cash As Double = 0
    Dim debt_p1 As Double
    Dim debt_p2 As Double
    Dim debt_main As Double

    Dim cash_p1 As Double
    Dim cash_p2 As Double
    Dim cash_main As Double

    Dim ce_p1 As Double
    Dim ce_p2 As Double
    Dim evbyce_sec As Double
    ''' <summary>
    ''' Clears the cash and debt totals and ev_p1 first, so a peer whose file is skipped or lacks
    ''' the rows contributes 0 rather than amounts from an earlier call.
    ''' </summary>
    Public Sub bs_sec()
        cash = 0
        cash_p1 = 0
        cash_p2 = 0
        cash_main = 0
        debt_p1 = 0
        debt_p2 = 0
        debt_main = 0
        ev_p1 = 0

        ' An empty path skips this peer, which then counts as 0 in the sector averages. A path to a
        ' missing file ends the whole routine before any sector figure is written.
        If (up1bs <> "") Then
            If (Not System.IO.File.Exists(up1bs)) Then
                MsgBox("The Balance Sheet File does not exist for PEER 1.", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                ' The parser splits each line on the shared delimiters, and the Finally below
                ' closes it even when a row throws part way through.
                parser = My.Computer.FileSystem.OpenTextFieldParser(up1bs)
                parser.Delimiters = delimiters

                Try
                While Not parser.EndOfData()
                    Data = parser.ReadFields()

                    ' Every row must have at least six fields, or Data(5) throws and the routine
                    ' stops once the Finally has closed the file.
                    a1 = Data(0)
                    a2 = Data(1)
                    a3 = Data(2)
                    a4 = Data(3)
                    a5 = Data(4)
                    a6 = Data(5)

                    ' Thousands separators are stripped before Val, because Val stops at the first
                    ' comma: "1,234.5" would read as 1, while "1234.5" reads as 1234.5.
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

                    'Cash
                    If (a1 = "Cash and Bank Balance") Then
                        ' Cash is the bank balance plus fixed deposits, each step rounded to 2
                        ' places. cash_p1 is set only on the Fixed Deposits row, so that row must
                        ' follow the bank balance row, or cash_p1 stays 0.
                        cash = Val(a2)
                        cash = Math.Round(cash, 2)
                    End If
                    'Fixed deposit
                    If (a1 = "Fixed Deposits") Then
                        cash = cash + Val(a2)
                        cash = Math.Round(cash, 2)
                        cash_p1 = cash
                    End If
                    'debt
                    If (a1 = "Total Debt") Then
                        ' Debt adds contingent liabilities to total debt. Capital employed starts
                        ' from total debt and adds share capital and reserves. Total Debt must
                        ' come before the other rows because it assigns rather than adds.
                        debt_p1 = Val(a2)
                        ce_p1 = Val(a2)
                    End If
                    If (a1 = "Contingent Liabilities") Then
                        debt_p1 = debt_p1 + Val(a2)
                    End If
                    If (a1 = "Equity Share Capital") Then
                        ce_p1 = ce_p1 + Val(a2)
                    End If
                    If (a1 = "Reserves") Then
                        ce_p1 = ce_p1 + Val(a2)
                    End If

                    If (a1 = "Book Value (Rs)") Then
                        ' EV is market cap plus debt minus cash, e.g. 1000 + 350 - 150 = 1200.
                        ' Reading stops at this row, so later rows are ignored and the input rows
                        ' must come earlier.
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

        ' Peer 1's running cash and any earlier peer 2 debt are cleared, so a row missing from
        ' peer 2's file does not reuse an earlier amount.
        cash = 0
        debt_p2 = 0


        ' Skipping peer 2, whether by an empty path or a file with no "Book Value (Rs)" row,
        ' writes no sector figures, since they are computed only inside that branch.
        If (up2bs <> "") Then
            If (Not System.IO.File.Exists(up2bs)) Then
                MsgBox("The Balance Sheet File does not exist for PEER 2.", MsgBoxStyle.Exclamation)
                Exit Sub
            Else

                parser = My.Computer.FileSystem.OpenTextFieldParser(up2bs)
                parser.Delimiters = delimiters

                Try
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

                    If (a1 = "Cash and Bank Balance") Then
                        cash = Val(a2)
                        cash = Math.Round(cash, 2)
                    End If
                    If (a1 = "Fixed Deposits") Then
                        cash = cash + Val(a2)
                        cash = Math.Round(cash, 2)
                        cash_p2 = cash
                    End If


                    If (a1 = "Total Debt") Then
                        debt_p2 = Val(a2)
                        ce_p2 = Val(a2)
                    End If
                    If (a1 = "Contingent Liabilities") Then
                        debt_p2 = debt_p2 + Val(a2)
                    End If

                    If (a1 = "Equity Share Capital") Then
                        ce_p2 = ce_p2 + Val(a2)
                    End If

                    If (a1 = "Reserves") Then
                        ce_p2 = ce_p2 + Val(a2)
                    End If

                    If (a1 = "Book Value (Rs)") Then
                        ev_p2 = mktcap_p2 + debt_p2 - cash_p2

                        ' The main company's EV takes mktcap_main, adds cb8 and cb8x, and
                        ' subtracts cb7, in the same shape as the peer formula.
                        ev_main = mktcap_main + Val(project_ZZ.cb8.Text) +
                            Val(project_ZZ.cb8x.Text) - Val(project_ZZ.cb7.Text)

                        Dim ttt As Double

                        ' Worked example: EV 600 on sales 1200 is 0.5. With 0.8 and 1.1 for the
                        ' other two, (0.5 + 0.8 + 1.1) / 3 = 0.8. A zero sales figure gives
                        ' Infinity or NaN rather than an error; a peer 1 EV of 0 counts as 0.
                        ttt = If(ev_p1 = 0, 0, ev_p1 / p1sales) + (ev_p2 / p2sales) + (ev_main / sales_main)
                        ttt = ttt / 3
                        ttt = Math.Round(ttt, 2)

                        project_ZZ.cb16.Text = ttt.ToString

                        Dim ttemp As Double

                        ' Main capital employed is project_Y's cb18 plus cb19 plus project_ZZ's
                        ' cb8, so an EV of 1200 over 800 gives 1.5. A peer 1 EV of 0 counts as 0,
                        ' which also avoids 0/0 when its file was skipped.
                        ttemp = Val(project_Y.cb18.Text) + Val(project_Y.cb19.Text) + Val(project_ZZ.cb8.Text)
                        evbyce_sec = (ev_main / ttemp) + If(ev_p1 = 0, 0, ev_p1 / ce_p1) + (ev_p2 / ce_p2)
                        evbyce_sec = evbyce_sec / 3
                        evbyce_sec = Math.Round(evbyce_sec, 2)

                        project_ZZ.cb76.Text = evbyce_sec.ToString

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
