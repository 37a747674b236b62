''' <summary>
''' Turns the quarterly result files of two peers into price-to-earnings and PEG ratios and averages
''' them with the main company's. A peer's P/E is its price from project_X divided by the sum of
''' four quarter columns of its Diluted EPS row. Its PEG divides that P/E by the year-on-year EPS
''' change that PL_sec in Module8 leaves, so PL_sec must run first. The peer 2 file's shareholding
''' row ends its read and writes the three-company P/E and PEG means to project_ZZ.
''' </summary>
Module Module9

    Private pe_main As Double
    Private pe_p1 As Double
    Private pe_p2 As Double
    Private pe_sec As Double

    Private peg_p1 As Double
    Private peg_p2 As Double
    Private peg_main As Double
    Private peg_sec As Double

    ''' <summary>
    ''' These resets mean that a run without a peer 1 file adds 0 to the means; pe_p2 is not reset
    ''' and keeps an earlier call's value if its row is absent.
    ''' </summary>
    Sub QR_Sec()
        Dim dilutedEps1, dilutedEps2 As Double
        pe_p1 = 0 : peg_p1 = 0

        'Quarterly results for PEER 1
        If up1qr <> "" Then

            ' A missing peer 1 file ends the call and leaves project_ZZ.cb23 and project_ZZ.cb72
            ' unchanged.
            If Not System.IO.File.Exists(up1qr) Then
                MsgBox("The Quarterly Result File does not exist for PEER 1.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            parser = My.Computer.FileSystem.OpenTextFieldParser(up1qr)
            Try
            parser.Delimiters = delimiters

            Do While Not parser.EndOfData
                ' As in Module8, each row needs six fields and gets the same comma removal and Val
                ' conversion; only the second to fifth fields are used here.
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

                If a1 = "Diluted EPS" Then
                    ' Four quarters summed give a yearly EPS. Example: 5 + 6 + 4 + 5 = 20, and a
                    ' price of 400 gives a P/E of 20.00; a sum of 0 gives Infinity.
                    dilutedEps1 = Val(a2) + Val(a3) + Val(a4) + Val(a5)
                    pe_p1 = Val(project_X.xp1.Text) / dilutedEps1
                    pe_p1 = Math.Round(pe_p1, 2)
                End If

                ' This row ends the loop, so Diluted EPS must appear above it, or pe_p1 stays 0.
                If a1 = "- Per. of shares (as a % of the total Share Cap. of the company)" Then
                    ' PEG divides P/E by the percent EPS change from PL_sec: 20 / 10 = 2. It is
                    ' not rounded, and a zero change gives Infinity or NaN.
                    peg_p1 = pe_p1 / eps_y_p1
                    Exit Do
                End If
            Loop

            Finally
            parser.Close()
            parser.Dispose()
            End Try

        End If

        'Quarterly results for PEER 2
        If up2qr <> "" Then

            If Not System.IO.File.Exists(up2qr) Then
                MsgBox("The Quarterly Result File does not exist for PEER 2.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            parser = My.Computer.FileSystem.OpenTextFieldParser(up2qr)
            Try
            parser.Delimiters = delimiters

            Do While Not parser.EndOfData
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

                If a1 = "Diluted EPS" Then
                    dilutedEps2 = Val(a2) + Val(a3) + Val(a4) + Val(a5)
                    pe_p2 = Val(project_X.xp2.Text) / dilutedEps2
                    pe_p2 = Math.Round(pe_p2, 2)
                End If

                If a1 = "- Per. of shares (as a % of the total Share Cap. of the company)" Then
                    ' The main P/E takes its price from project.cb1 and its EPS from
                    ' project_ZZ.cb6, and it is not rounded before the mean.
                    pe_main = Val(project.cb1.Text) / Val(project_ZZ.cb6.Text)
                    pe_sec = pe_main + pe_p1 + pe_p2
                    pe_sec = pe_sec / 3
                    pe_sec = Math.Round(pe_sec, 2)
                    project_ZZ.cb23.Text = pe_sec.ToString

                    ' Without a peer 1 file, peg_p1 is 0 from the reset, yet the sum is still
                    ' divided by 3.
                    peg_p2 = pe_p2 / eps_y_p2
                    peg_main = pe_main / eps_y_main
                    peg_sec = peg_main + peg_p1 + peg_p2
                    peg_sec = peg_sec / 3
                    peg_sec = Math.Round(peg_sec, 2)
                    project_ZZ.cb72.Text = peg_sec.ToString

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
