''' <summary>
''' Reads the profit and loss CSV files of two peer companies and turns their figures into sector
''' averages shown on the project_ZZ_edit form. PL_sec_edit walks each file row by row with the
''' shared parser. It matches the label in the first field, takes the latest value from the second
''' field, the previous one from the third and the oldest from the sixth. Peer results go into
''' module fields and shared globals such as eps_y_p1 and mktcap_p1, which the quarterly routine in
''' Module19 later reads. When peer 2's Book Value row is reached, each peer figure is averaged with
''' the main company's value read from project_edit, project_Y_Edit and project_ZZ_edit.
''' </summary>
Module Module18

                ''' <summary>
                ''' hhh holds the share count while it is converted; the other fields keep per-peer
                ''' and main-company results until the peer 2 Book Value step combines them.
                ''' </summary>
                Dim ggg, hhh As Double
                Dim p1_sh, p2_sh As Double
                ''' <summary>
                ''' Fields ending in _g hold five-period compound growth from cag, while fields
                ''' ending in _y hold year-on-year percentage growth.
                ''' </summary>
                Dim p1_sales_g, p2_sales_g, main_sales_g As Double
                Dim p1_sales_y, p2_sales_y, main_sales_y As Double
                ''' <summary>
                ''' Price to book value for each peer, the main company and their sector average.
                ''' </summary>
                Dim pbv1, pbv2, pbv_main, pbv_sec As Double
                ''' <summary>
                ''' EPS compound growth per company, with the sector averages of compound and
                ''' year-on-year EPS growth.
                ''' </summary>
                Dim eps_g_p1, eps_g_p2, eps_g_main, eps_g_sec, eps_y_sec As Double

    ''' <summary>
    ''' This routine must run before QR_Sec_edit, which divides by the eps_y_p1, eps_y_p2 and
    ''' eps_y_main values set here. A blank path skips that peer.
    ''' </summary>
    Sub PL_sec_edit()

                Dim msg1, msg2, msg3, msg4 As String
                Dim epsLatest1, epsOldest1, epsCurrent1, epsPrevious1, price1, salesLatest1, salesOldest1, salesCurrent1, salesPrevious1, bookPrice1 As Double
                Dim msg5, msg6, msg7, msg8 As String
                Dim epsLatest2, epsOldest2, epsCurrent2, epsPrevious2, price2, salesLatest2, salesOldest2, salesCurrent2, salesPrevious2, bookPrice2, mainPrice, avgPriceToSales, avgSalesGrowth, avgSalesYoY, mainSharePrice, mainShares As Double

                ' The share counts and the peer 1 figures are reset here, so an empty peer 1 path
                ' counts as 0. Peer 2's are not: the averages are written only from peer 2's file.
                p1_sh = 0
                p2_sh = 0
                eps_g_p1 = 0 : eps_y_p1 = 0 : mktcap_p1 = 0 : p1sales = 0 : p1_sales_g = 0 : p1_sales_y = 0 : pbv1 = 0

                If up1pl <> "" Then
                    ' A path that is set but names no file stops the routine before peer 2 is
                    ' read, so no sector field on the form is updated.
                    If Not IO.File.Exists(up1pl) Then
                        MsgBox("The P & L File does not exist For PEER 1.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    parser = My.Computer.FileSystem.OpenTextFieldParser(up1pl)
                    Try
                    parser.Delimiters = delimiters
                    ' The loop leaves at the Book Value row, so the EPS, share and Net Sales rows
                    ' must come before it or they are never read.
                    Do While Not parser.EndOfData
                        ' Each row must have at least six fields, because Data(5) is read for
                        ' every row.
                        Data = parser.ReadFields
                        a1 = Data(0)
                        a2 = Data(1)
                        a3 = Data(2)
                        a4 = Data(3)
                        a5 = Data(4)
                        a6 = Data(5)
                        ' Thousand separators are removed first because Val stops at the first
                        ' comma: Val("1,234") gives 1, while Val("1234") gives 1234.
                        a2 = (a2.Replace(",", ""))
                        a3 = (a3.Replace(",", ""))
                        a4 = (a4.Replace(",", ""))
                        a5 = (a5.Replace(",", ""))
                        a6 = (a6.Replace(",", ""))
                        a2 = Val(a2)
                        a3 = Val(a3)
                        a4 = Val(a4)
                        a5 = Val(a5)
                        a6 = Val(a6)

                        ' A latest EPS of zero or less ends the whole application through End, so
                        ' no later row and no peer 2 data are processed.
                        If a1 = "Earning Per Share (Rs)" Then
                            If Val(a2) <= 0 Then
                                msg1 = "Stock Valuation of Only Profitable company" & vbCrLf
                                msg2 = "will be analyzed. ( EPS > 0.0 )." & vbCrLf
                                msg3 = "EPS = " & (a2) & vbCrLf
                                msg4 = "Program Terminated. " & vbCrLf
                                msg1 = msg1 & msg2 & msg3 & msg4
                                MsgBox(msg1, MsgBoxStyle.OkOnly, "Please Note:")
                                End
                            End If
                        End If

                        If a1 = "Earning Per Share (Rs)" Then
                            epsLatest1 = Val(a2) : epsOldest1 = Val(a6)
                            ' cag receives the oldest value, the latest value and a period count
                            ' of 5, and its result is read from the shared cagr right away, before
                            ' the next call replaces it.
                            cag(epsOldest1, epsLatest1, 5)
                            eps_g_p1 = cagr
                        End If

                        If a1 = "Earning Per Share (Rs)" Then
                            epsCurrent1 = Val(a2)
                            epsPrevious1 = Val(a3)
                            ' A zero or negative previous EPS is replaced by 1 to avoid dividing by zero.
                            ' Growth is then measured against 1. Example: 12 against 10 gives
                            ' (12/10 - 1) * 100 = 20%.
                            If epsPrevious1 <= 0 Then epsPrevious1 = 1
                            epsCurrent1 = (epsCurrent1 / epsPrevious1 - 1) * 100
                            epsCurrent1 = Math.Round(epsCurrent1, 2)
                            eps_y_p1 = epsCurrent1
                        End If

                        If a1 = "Shares in issue (lakhs)" Then
                            ' Converts lakhs to crores, because multiplying by 100000 and dividing
                            ' by 10000000 divides by 100. For example, 2500 lakhs becomes 25.
                            hhh = Val(a2) * 100000 / 10000000
                            hhh = Math.Round(hhh, 2)
                            p1_sh = hhh
                            project_ZZ_edit.xp3.Text = p1_sh.ToString
                            price1 = Val(project_X_edit.xp1.Text)
                            ' Market cap multiplies the share count by the peer price typed into
                            ' xp1, so 25 shares at 400 give 10000.
                            mktcap_p1 = p1_sh * price1
                            mktcap_p1 = Math.Round(mktcap_p1, 2)
                        End If

                        ' The latest sales figure is kept for the price-to-sales average computed
                        ' in the peer 2 branch.
                        If a1 = "Net Sales" Then p1sales = Val(a2)

                        If a1 = "Net Sales" Then
                            salesLatest1 = Val(a2)
                            salesOldest1 = Val(a6)
                            cag(salesOldest1, salesLatest1, 5)
                            p1_sales_g = cagr
                        End If

                        If a1 = "Net Sales" Then
                            salesCurrent1 = Val(a2)
                            salesPrevious1 = Val(a3)
                            If salesPrevious1 <= 0 Then salesPrevious1 = 1
                            salesCurrent1 = (salesCurrent1 / salesPrevious1 - 1) * 100
                            salesCurrent1 = Math.Round(salesCurrent1, 2)
                            p1_sales_y = salesCurrent1
                        End If

                        ' P/BV divides the xp1 price by this row's book value, so 400 over 80
                        ' gives 5.
                        If a1 = "Book Value (Rs)" Then
                            bookPrice1 = Val(project_X_edit.xp1.Text)
                            pbv1 = bookPrice1 / Val(a2)
                            pbv1 = Math.Round(pbv1, 2)
                            Exit Do
                        End If
                    Loop
                    Finally
                    ' Runs even when a row throws, so the shared parser is always released before
                    ' peer 2 reuses it.
                    parser.Close()
                    parser.Dispose()
                    End Try
                End If

                If up2pl <> "" Then
                    If Not IO.File.Exists(up2pl) Then
                        MsgBox("The P & L File does not exist For PEER 2.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    parser = My.Computer.FileSystem.OpenTextFieldParser(up2pl)
                    Try
                    parser.Delimiters = delimiters
                    Do While Not parser.EndOfData
                        Data = parser.ReadFields
                        a1 = Data(0)
                        a2 = Data(1)
                        a3 = Data(2)
                        a4 = Data(3)
                        a5 = Data(4)
                        a6 = Data(5)
                        a2 = (a2.Replace(",", ""))
                        a3 = (a3.Replace(",", ""))
                        a4 = (a4.Replace(",", ""))
                        a5 = (a5.Replace(",", ""))
                        a6 = (a6.Replace(",", ""))
                        a2 = Val(a2)
                        a3 = Val(a3)
                        a4 = Val(a4)
                        a5 = Val(a5)
                        a6 = Val(a6)

                        If a1 = "Earning Per Share (Rs)" Then
                            If Val(a2) <= 0 Then
                                msg5 = "Stock Valuation of Only Profitable company" & vbCrLf
                                msg6 = "will be analyzed. ( EPS > 0.0 )." & vbCrLf
                                msg7 = "EPS = " & (a2) & vbCrLf
                                msg8 = "Program Terminated. " & vbCrLf
                                msg5 = msg5 & msg6 & msg7 & msg8
                                MsgBox(msg5, MsgBoxStyle.OkOnly, "Please Note:")
                                End
                            End If
                        End If

                        If a1 = "Earning Per Share (Rs)" Then
                            epsLatest2 = Val(a2) : epsOldest2 = Val(a6)
                            cag(epsOldest2, epsLatest2, 5)
                            eps_g_p2 = cagr
                        End If

                        If a1 = "Earning Per Share (Rs)" Then
                            epsCurrent2 = Val(a2)
                            epsPrevious2 = Val(a3)
                            ' As for peer 1, a negative previous EPS is also replaced by 1 here.
                            If epsPrevious2 <= 0 Then epsPrevious2 = 1
                            epsCurrent2 = (epsCurrent2 / epsPrevious2 - 1) * 100
                            epsCurrent2 = Math.Round(epsCurrent2, 2)
                            eps_y_p2 = epsCurrent2
                        End If

                        If a1 = "Shares in issue (lakhs)" Then
                            hhh = Val(a2) * 100000 / 10000000
                            hhh = Math.Round(hhh, 2)
                            p2_sh = hhh
                            ' Peer 2's share count is shown in xp4, next to peer 1's count in xp3.
                            project_ZZ_edit.xp4.Text = p2_sh.ToString
                            price2 = Val(project_X_edit.xp2.Text)
                            mktcap_p2 = p2_sh * price2
                            mktcap_p2 = Math.Round(mktcap_p2, 2)
                        End If

                        If a1 = "Net Sales" Then p2sales = Val(a2)

                        If a1 = "Net Sales" Then
                            salesLatest2 = Val(a2)
                            salesOldest2 = Val(a6)
                            cag(salesOldest2, salesLatest2, 5)
                            p2_sales_g = cagr
                        End If

                        If a1 = "Net Sales" Then
                            salesCurrent2 = Val(a2)
                            salesPrevious2 = Val(a3)
                            ' As for peer 1, a negative previous sales figure is also replaced by
                            ' 1 here.
                            If salesPrevious2 <= 0 Then salesPrevious2 = 1
                            salesCurrent2 = (salesCurrent2 / salesPrevious2 - 1) * 100
                            salesCurrent2 = Math.Round(salesCurrent2, 2)
                            p2_sales_y = salesCurrent2
                        End If

                        ' Every sector average is computed here, on peer 2's last needed row, so
                        ' each one uses the peer 1 values set earlier in this same call.
                        If a1 = "Book Value (Rs)" Then
                            mainSharePrice = Val(project_edit.cb1.Text)
                            mainShares = Val(project_Y_Edit.cb10.Text)
                            mktcap_main = mainShares * mainSharePrice
                            mktcap_main = Math.Round(mktcap_main, 2)

                            sales_main = Val(project_Y_Edit.cb13.Text)
                            ' Price to sales for the main company, peer 1 and peer 2. A peer 1
                            ' with zero market cap adds 0 instead of being divided, yet the sum is
                            ' still divided by 3. For example, 2, 0 and 4 give 2.
                            avgPriceToSales = (mktcap_main / sales_main) + If(mktcap_p1 = 0, 0, mktcap_p1 / p1sales) + (mktcap_p2 / p2sales)
                            avgPriceToSales /= 3
                            avgPriceToSales = Math.Round(avgPriceToSales, 2)
                            project_ZZ_edit.cb27.Text = avgPriceToSales.ToString

                            main_sales_g = Val(project_Y_Edit.cb15y.Text)
                            main_sales_y = Val(project_Y_Edit.cb13x.Text)

                            ' Peer 1's growth fields were reset at the start, so when there is no
                            ' peer 1 file it still counts as one of the three, with value 0.
                            avgSalesGrowth = (main_sales_g) + (p1_sales_g) + (p2_sales_g)
                            avgSalesGrowth /= 3
                            avgSalesGrowth = Math.Round(avgSalesGrowth, 2)
                            project_ZZ_edit.cb55.Text = avgSalesGrowth.ToString

                            avgSalesYoY = (main_sales_y) + (p1_sales_y) + (p2_sales_y)
                            avgSalesYoY /= 3
                            avgSalesYoY = Math.Round(avgSalesYoY, 2)
                            project_ZZ_edit.cb54.Text = avgSalesYoY.ToString

                            bookPrice2 = Val(project_X_edit.xp2.Text)
                            pbv2 = bookPrice2 / Val(a2)
                            pbv2 = Math.Round(pbv2, 2)

                            mainPrice = Val(project_edit.cb1.Text)
                            ' The main company's P/BV divides the cb1 price by the book value in
                            ' bva on project_ZZ_edit.
                            pbv_main = mainPrice / Val(project_ZZ_edit.bva.Text)
                            pbv_sec = pbv_main + pbv1 + pbv2
                            pbv_sec /= 3
                            pbv_sec = Math.Round(pbv_sec, 2)
                            project_ZZ_edit.cb25.Text = pbv_sec.ToString

                            eps_g_main = Val(project_Y_Edit.cb12.Text)
                            eps_g_sec = eps_g_main + eps_g_p1 + eps_g_p2
                            eps_g_sec /= 3
                            eps_g_sec = Math.Round(eps_g_sec, 2)
                            project_ZZ_edit.cb56.Text = eps_g_sec.ToString

                            ' eps_y_main is also read by QR_Sec_edit for the main company's PEG.
                            eps_y_main = Val(project_Y_Edit.cb6x.Text)
                            eps_y_sec = eps_y_main + eps_y_p1 + eps_y_p2
                            eps_y_sec /= 3
                            eps_y_sec = Math.Round(eps_y_sec, 2)
                            project_ZZ_edit.cb24.Text = eps_y_sec.ToString

                            ' Stops reading so that later rows in peer 2's file are ignored.
                            Exit Do
                        End If
                    Loop
                    Finally
                    parser.Close()
                    parser.Dispose()
                    End Try
                End If

    End Sub
End Module
