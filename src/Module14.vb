' Reads the profit-and-loss CSV at upl, matches each row's label, and fills growth figures,
' compound rates and per-share values into the project_Y_Edit, project_Z_edit and project_ZZ_edit
' text boxes, and also sets Sales_Last and depre. Values carry across rows through depre and the
' module fields hhh and ggg, so the order of rows in the file affects the results. A non-positive
' EPS ends the whole program, and reading stops at the Book Value (Rs) row.
Imports System.IO

Module Module14

#Region " Values from Annual Report - PL File "
    Dim ggg, hhh As Double
    ''' <summary>
    ''' Returns without a message when upl is empty. Every row needs at least six fields because
    ''' Data(5) is always read, and the Finally block closes the parser either way.
    ''' </summary>
    Public Sub PL_main_edit()
        If upl <> "" Then
            If File.Exists(upl) = False Then
                MsgBox("The P & L File does not exist!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            parser = My.Computer.FileSystem.OpenTextFieldParser(upl)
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

                ' This check is the first EPS block in the loop body, so a zero or negative EPS
                ' shows the message and End exits the application before any later EPS block fills
                ' its box.
                If a1 = "Earning Per Share (Rs)" Then
                    If Val(a2) <= 0 Then
                        Dim msg, msg1, msg2, msg3 As String
                        msg = "Stock Valuation of Only Profitable company" + vbNewLine
                        msg1 = "will be analyzed. ( EPS > 0.0 )." + vbNewLine
                        msg2 = "EPS = " + a2 + vbNewLine
                        msg3 = "Program Terminated. " + vbNewLine
                        msg += msg1 + msg2 + msg3
                        MsgBox(msg, MsgBoxStyle.OkOnly, "Please Note:")
                        End
                    End If
                End If

                ' Column six is passed as the starting value and column two as the ending value
                ' over 5 periods, and cagr is read back right after the call.
                If a1 = "Earning Per Share (Rs)" Then
                    Dim a, b As Double
                    a = Val(a2)
                    b = Val(a6)
                    cag(b, a, 5)
                    project_Y_Edit.cb12.Text = cagr.ToString()
                End If


                If a1 = "Net Sales" Then
                    Dim a, b As Double
                    a = Val(a2)
                    b = Val(a6)
                    cag(b, a, 5)
                    project_Y_Edit.cb15y.Text = cagr.ToString()
                    'Sales_Last
                    Sales_Last = Val(a3)
                End If

                ' Takes four year-on-year growth rates across the five columns, each with a zero
                ' denominator replaced by 1 as in the single-year blocks.
                If a1 = "Net Sales" Then
                    Dim a, b, c, d, cc, e, w, x, y, z As Double
                    a = Val(a2) : b = Val(a3) : c = Val(a4) : d = Val(a5) : cc = Val(a6)
                    If b = 0 Then b = 1
                    w = ((a / b) - 1) * 100
                    If c = 0 Then c = 1
                    x = ((b / c) - 1) * 100
                    If d = 0 Then d = 1
                    y = ((c / d) - 1) * 100
                    If cc = 0 Then cc = 1
                    z = ((d / cc) - 1) * 100
                    ' ds is the lowest of the four yearly growth rates, floored at 0. For 12, 8,
                    ' 9 and 10 it is 8, and for -3, 5, 6 and 7 it is 0.
                    e = Math.Min(w, x)
                    Dim gp, ds As Double
                    gp = Math.Min(y, z)
                    ds = Math.Min(e, gp)
                    ds = Math.Round(ds, 2)
                    If ds < 0 Then ds = 0
                    project_Z_edit.cb15z.Text = ds.ToString()
                End If

                ' depre keeps the latest depreciation for the cash-EPS calculation further down,
                ' which only sees it if this row comes before the EPS row.
                If a1 = "Depreciation" Then
                    depre = Val(a2)
                    Dim b, c As Double
                    b = Val(a2)
                    c = Val(a3)
                    If c = 0 Then c = 1
                    b = ((b / c) - 1) * 100
                    b = Math.Round(b, 2)
                    project_Z_edit.cb50.Text = b.ToString()
                End If

                If a1 = "Earning Per Share (Rs)" Then
                    project_Y_Edit.cb36.Text = a3
                End If
                If a1 = "Earning Per Share (Rs)" Then
                    project_Y_Edit.cb37.Text = a4
                End If
                If a1 = "Earning Per Share (Rs)" Then
                    project_Y_Edit.cb38.Text = a5
                End If
                If a1 = "Earning Per Share (Rs)" Then
                    project_Y_Edit.cb39.Text = a6
                End If

                If a1 = "Tax" Then
                    Dim a, b As Double
                    a = Val(a2)
                    b = Val(a6)
                    cag(b, a, 5)
                    project_Z_edit.cb49.Text = cagr.ToString()
                End If

                If a1 = "Interest" Then
                    Dim a, b As Double
                    a = Val(a2)
                    b = Val(a3)
                    If b = 0 Then b = 1
                    a = ((a / b) - 1) * 100
                    a = Math.Round(a, 2)
                    project_Z_edit.cb51.Text = a.ToString()
                End If

                If a1 = "Shares in issue (lakhs)" Then
                    ' Converts lakhs to crores by multiplying by 100000 and dividing by 10000000,
                    ' so 250 lakhs becomes 2.5.
                    hhh = Val(a2) * 100000 / 10000000
                    hhh = Math.Round(hhh, 2)
                    project_Y_Edit.cb10.Text = hhh.ToString()
                End If

                ' Adds depreciation per share to EPS using depre and hhh as they stand when this
                ' row is read. If the Depreciation or Shares in issue row has not appeared yet,
                ' earlier values or zero are used, and a zero hhh makes the Double division give
                ' infinity or NaN instead of throwing.
                If a1 = "Earning Per Share (Rs)" Then
                    ggg = Val(a2)
                    ggg = ggg + (depre / hhh)
                    ggg = Math.Round(ggg, 2)
                    project_Z_edit.cb67.Text = ggg.ToString()
                End If

                ' The Book Value text is copied as left after comma removal and Val, and Exit
                ' While then skips every later row.
                If a1 = "Book Value (Rs)" Then
                    project_ZZ_edit.bva.Text = (a2)
                    Exit While
                End If

            End While

            Finally
            parser.Close()
            parser.Dispose()
            End Try

        End If

    End Sub
#End Region

End Module
