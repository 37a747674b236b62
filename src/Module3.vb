''' <summary>
''' Reads a delimited balance sheet file row by row and copies chosen figures, or growth rates built
''' from them, into text boxes on the project_Y, project_Z and project_ZZ forms. It also sets the
''' shared networth value. Each row has a label in its first field and five numeric values after it.
''' Year-on-year growth compares the second and third fields, and cag is given the sixth and second
''' fields.
''' </summary>
Module Module3
    Dim itm() As String
    ''' <summary>
    ''' Running cash total, reset at the start of each call so an earlier file's amount does not
    ''' carry over.
    ''' </summary>
    Dim cash As Double = 0
    Sub bs_main()
        If ubs = "" Then Exit Sub
        If Not (System.IO.File.Exists(ubs)) Then
            MsgBox("The Balance Sheet File does not exist!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        '
        parser = My.Computer.FileSystem.OpenTextFieldParser(ubs)
        Try
        parser.Delimiters = delimiters
        '
        Dim c1, c2, c3, c4, c5, inv_gr As Double
        cash = 0
        '
        While Not parser.EndOfData
            ' Every row needs at least six fields because Data(5) is always read; a shorter row
            ' throws, and the Finally block still closes the file.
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
            ' Val turns each field, with its thousands separators already stripped, into a number,
            ' and gives 0 for an empty or non-numeric field.
            a3 = Val(a3)
            a4 = Val(a4)
            a5 = Val(a5)
            a6 = Val(a6)
            '
            If a1 = "Equity Share Capital" Then project_Y.cb18.Text = a2
            If a1 = "Reserves" Then project_Y.cb19.Text = a2
            If a1 = "Networth" Then networth = Val(a2)
            ' The Cash and Bank Balance row assigns while the Fixed Deposits row adds, so the sum
            ' is right only when the cash row comes first.
            If a1 = "Cash and Bank Balance" Then cash = Val(a2) : cash = Math.Round(cash, 2) : project_ZZ.cb7.Text = cash.ToString
            If a1 = "Fixed Deposits" Then cash += Val(a2) : cash = Math.Round(cash, 2) : project_ZZ.cb7.Text = cash.ToString
            If a1 = "Total Debt" Then project_ZZ.cb8.Text = a2
            ' loans and advance growth
            If a1 = "Loans and Advances" Then 'added on Sept 13, 21
                c1 = Val(a2)
                c2 = Val(a3)
                ' Growth is (latest / previous - 1) * 100, and a previous value of 0 becomes 1 so
                ' there is no division by zero; for example 120 against 100 gives 20.
                If c2 = 0 Then c2 = 1
                c1 = (c1 / c2 - 1) * 100
                c1 = Math.Round(c1, 2)
                project_Z.cb59.Text = c1.ToString
            End If
            ' net current assets
            If a1 = "Net Current Assets" Then project_Z.cb48.Text = a2
            ' gross block
            If a1 = "Gross Block" Then project_Z.cb70.Text = a2
            ' Inventory growth
            If a1 = "Inventories" Then 'added on Sept 13, 21
                c1 = Val(a2)
                c2 = Val(a3)
                If c2 = 0 Then c2 = 1
                c1 = (c1 / c2 - 1) * 100
                c1 = Math.Round(c1, 2)
                project_Z.cb62.Text = c1.ToString
            End If
            ' Contingent Liabilities - May 17, 2022
            If a1 = "Contingent Liabilities" Then project_ZZ.cb8x.Text = a2
            If a1 = "Contingent Liabilities" Then
                c1 = Val(a2)
                c2 = Val(a6)
                ' cag gets the sixth field as the start value, the second as the end and 5 as the
                ' period, and its result is read back from cagr.
                cag(c2, c1, 5)
                project_Z.cb8y.Text = cagr.ToString
            End If
            If a1 = "Book Value (Rs)" Then
                c1 = Val(a2)
                c2 = Val(a6)
                cag(c2, c1, 5)
                project_ZZ.cb64.Text = cagr.ToString
            End If
            If a1 = "Book Value (Rs)" Then
                c1 = Val(a2)
                c2 = Val(a3)
                If c2 = 0 Then c2 = 1
                c1 = (c1 / c2 - 1) * 100
                c1 = Math.Round(c1, 2)
                project_Z.cb63.Text = c1.ToString
                ' Leaving the loop here means no row after Book Value is ever read.
                Exit While
            End If
        End While
        Finally
        parser.Close()
        parser.Dispose()
        End Try
        '
    End Sub
End Module
