''' <summary>
''' Reads the profit and loss file row by row, stops the program when the latest earning per share
''' is not positive, and fills text boxes on the project_Y, project_Z and project_ZZ forms with raw
''' figures and growth rates. It also sets the shared Sales_Last and depre values. Cash earnings per
''' share combine depre with the share count hhh, so the Depreciation and Shares in issue rows must
''' come before the Earning Per Share row. Reading stops at the Book Value row.
''' </summary>
Module Module4
    ''' <summary>
    ''' hhh holds the share count in crores and ggg the cash earnings per share; both keep their
    ''' values between calls.
    ''' </summary>
    Dim ggg, hhh As Double
    Sub PL_main()
        If upl = "" Then Exit Sub
        If Not (System.IO.File.Exists(upl)) Then
            MsgBox("The P & L File does not exist!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        '
        parser = My.Computer.FileSystem.OpenTextFieldParser(upl)
        Try
        parser.Delimiters = delimiters
        '
        Dim c1, c2, c3, c4, c5, c6, c7, c8, c9, c10, c11, c12, c13, c14, c15, c16, c17, c18, c19, c20, c21 As Double
        '
        While Not parser.EndOfData
            Data = parser.ReadFields()
            a1 = Data(0)
            a2 = Data(1)
            a3 = Data(2)
            a4 = Data(3)
            a5 = Data(4)
            a6 = Data(5)
            '
            a2 = a2.Replace(",", "")
            a3 = a3.Replace(",", "")
            a4 = a4.Replace(",", "")
            a5 = a5.Replace(",", "")
            a6 = a6.Replace(",", "")
            '
            a2 = Val(a2)
            a3 = Val(a3)
            a4 = Val(a4)
            a5 = Val(a5)
            a6 = Val(a6)
            '
            If a1 = "Earning Per Share (Rs)" Then
                ' A zero or negative EPS shows a notice, and then End stops the whole application
                ' at once.
                If Val(a2) <= 0 Then
                    Dim mess1 As String
                    mess1 = "Stock Valuation of Only Profitable company" & vbCrLf
                    Dim mess2 As String
                    mess2 = "will be analyzed. ( EPS > 0.0 )." & vbCrLf
                    Dim mess3 As String
                    mess3 = "EPS = " & a2 & vbCrLf
                    Dim mess4 As String
                    mess4 = "Program Terminated. " & vbCrLf
                    Dim mess As String
                    mess = mess1 & mess2 & mess3 & mess4
                    MsgBox(mess, MsgBoxStyle.OkOnly, "Please Note:")
                    End
                End If
            End If
            '
            If a1 = "Earning Per Share (Rs)" Then
                c1 = Val(a2)
                c2 = Val(a6)
                cag(c2, c1, 5)
                project_Y.cb12.Text = cagr.ToString
            End If
            If a1 = "Net Sales" Then ' for consideration in valuation
                c1 = Val(a2)
                c2 = Val(a6)
                cag(c2, c1, 5)
                project_Y.cb15y.Text = cagr.ToString
                ' Sales_Last takes the third field, not the latest value in the second.
                Sales_Last = Val(a3)
                '
            End If
            If a1 = "Net Sales" Then
                c1 = Val(a2)
                c2 = Val(a3)
                c3 = Val(a4)
                c4 = Val(a5)
                c5 = Val(a6)
                '
                If c2 = 0 Then c2 = 1
                ' Four consecutive growth rates are worked out, and the smallest, floored at 0, is
                ' shown; for example 110, 100, 80, 90, 75 give 10, 25, -11.11 and 20, so the
                ' minimum of -11.11 becomes 0.
                c6 = (c1 / c2 - 1) * 100
                If c3 = 0 Then c3 = 1
                c7 = (c2 / c3 - 1) * 100
                If c4 = 0 Then c4 = 1
                c8 = (c3 / c4 - 1) * 100
                If c5 = 0 Then c5 = 1
                c9 = (c4 / c5 - 1) * 100
                'added on sept 12, 2021
                c10 = Math.Min(c6, c7)
                c11 = Math.Min(c8, c9)
                c12 = Math.Min(c10, c11)
                c12 = Math.Round(c12, 2)
                If c12 < 0 Then c12 = 0
                project_Z.cb15z.Text = c12.ToString
                '
            End If
            '
            If a1 = "Depreciation" Then
                ' depre must be set before the Earning Per Share row is read, because the cash EPS
                ' below adds depre per share.
                depre = Val(a2)
                c1 = Val(a2)
                c2 = Val(a3)
                If c2 = 0 Then c2 = 1
                c1 = (c1 / c2 - 1) * 100
                c1 = Math.Round(c1, 2)
                project_Z.cb50.Text = c1.ToString
            End If
            '
            If a1 = "Earning Per Share (Rs)" Then project_Y.cb36.Text = a3
            ' The third to sixth EPS fields fill the four older-period boxes.
            If a1 = "Earning Per Share (Rs)" Then project_Y.cb37.Text = a4
            If a1 = "Earning Per Share (Rs)" Then project_Y.cb38.Text = a5
            If a1 = "Earning Per Share (Rs)" Then project_Y.cb39.Text = a6
            '
            If a1 = "Tax" Then 'added on Sept 13, 2021
                c1 = Val(a2)
                c2 = Val(a6)
                cag(c2, c1, 5)
                project_Z.cb49.Text = cagr.ToString
            End If
            '
            If a1 = "Interest" Then 'added on Sept 13, 2021
                c1 = Val(a2)
                c2 = Val(a3)
                If c2 = 0 Then c2 = 1
                c1 = (c1 / c2 - 1) * 100
                c1 = Math.Round(c1, 2)
                project_Z.cb51.Text = c1.ToString
            End If
            '
            If a1 = "Shares in issue (lakhs)" Then
                ' Converts lakhs to crores by multiplying by 100000 and dividing by 10000000, so
                ' 500 lakhs gives 5.
                hhh = (Val(a2) * 100000) / 10000000
                hhh = Math.Round(hhh, 2)
                project_Y.cb10.Text = hhh.ToString
            End If
            '
            If a1 = "Earning Per Share (Rs)" Then
                ggg = Val(a2)
                ' Adds depreciation per share to EPS; if hhh is still 0, this Double division
                ' gives infinity or NaN rather than raising an error.
                ggg += (depre / hhh)
                ggg = Math.Round(ggg, 2)
                project_Z.cb67.Text = ggg.ToString
            End If
            '
            If a1 = "Book Value (Rs)" Then
                project_ZZ.bva.Text = a2
                Exit While
            End If
            '
        End While
        Finally
        ' Closes and disposes the parser whether the loop ends, exits early or throws.
        parser.Close()
        parser.Dispose()
        End Try
        '
    End Sub
End Module
