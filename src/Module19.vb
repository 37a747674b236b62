''' <summary>
''' Reads the quarterly result CSV files of the two peers to derive price-to-earnings and PEG
''' ratios. It writes their three-way sector averages to project_ZZ_edit. QR_Sec_edit uses the same
''' shared parser and row layout as the P&amp;L routine and relies on it having already set
''' eps_y_p1, eps_y_p2 and eps_y_main, which the P/E values are divided by. Peer 1's results wait in
''' module fields until peer 2's file is read, where the averages are formed and shown.
''' </summary>
Module Module19

                ''' <summary>
                ''' P/E is price over trailing EPS, and PEG is P/E over year-on-year EPS growth in
                ''' percent.
                ''' </summary>
                Dim pe_main, pe_p1, pe_p2, pe_sec As Double
                Dim peg_p1, peg_p2, peg_main, peg_sec As Double

    Sub QR_Sec_edit()

                Dim dilutedEps1, dilutedEps2 As Double
                ' Only peer 1 is reset, so a missing peer 1 counts as 0 in both averages, while
                ' the sums are still divided by 3.
                pe_p1 = 0 : peg_p1 = 0

                If up1qr <> "" Then
                    If Not IO.File.Exists(up1qr) Then
                        MsgBox("The Quarterly Result File does not exist For PEER 1.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    parser = My.Computer.FileSystem.OpenTextFieldParser(up1qr)
                    Try
                    parser.Delimiters = delimiters
                    ' The loop leaves at the shareholding row, so the Diluted EPS row must come
                    ' before it.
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

                        If a1 = "Diluted EPS" Then
                            ' Adds the four quarterly columns into a trailing EPS and leaves a6
                            ' unused. For example, 2 + 3 + 2.5 + 2.5 = 10, and a price of 150 then
                            ' gives a P/E of 15.
                            dilutedEps1 = Val(a2) + Val(a3) + Val(a4) + Val(a5)
                            pe_p1 = Val(project_X_edit.xp1.Text) / dilutedEps1
                            pe_p1 = Math.Round(pe_p1, 2)
                        End If

                        If a1 = "- Per. of shares (as a % of the total Share Cap. of the company)" Then
                            ' Divides P/E by peer 1's year-on-year EPS growth from PL_sec_edit, so
                            ' 15 over 20 gives 0.75. Unlike pe_p1, the result is not rounded.
                            peg_p1 = pe_p1 / eps_y_p1
                            Exit Do
                        End If
                    Loop
                    Finally
                    parser.Close()
                    parser.Dispose()
                    End Try
                End If

                If up2qr <> "" Then
                    If Not IO.File.Exists(up2qr) Then
                        MsgBox("The Quarterly Result File does not exist For PEER 2.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    parser = My.Computer.FileSystem.OpenTextFieldParser(up2qr)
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

                        If a1 = "Diluted EPS" Then
                            dilutedEps2 = Val(a2) + Val(a3) + Val(a4) + Val(a5)
                            pe_p2 = Val(project_X_edit.xp2.Text) / dilutedEps2
                            pe_p2 = Math.Round(pe_p2, 2)
                        End If

                        If a1 = "- Per. of shares (as a % of the total Share Cap. of the company)" Then
                            ' The main company's P/E divides the cb1 price by the EPS shown in cb6
                            ' on project_ZZ_edit.
                            pe_main = Val(project_edit.cb1.Text) / Val(project_ZZ_edit.cb6.Text)

                            pe_sec = pe_main + pe_p1 + pe_p2
                            pe_sec /= 3
                            pe_sec = Math.Round(pe_sec, 2)
                            project_ZZ_edit.cb23.Text = pe_sec.ToString

                            peg_p2 = pe_p2 / eps_y_p2
                            peg_main = pe_main / eps_y_main
                            ' Sector PEG is the plain mean of the three PEGs, so 0.75, 1 and 1.25
                            ' give 1.
                            peg_sec = peg_main + peg_p1 + peg_p2
                            peg_sec /= 3
                            peg_sec = Math.Round(peg_sec, 2)
                            project_ZZ_edit.cb72.Text = peg_sec.ToString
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
