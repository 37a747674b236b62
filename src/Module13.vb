' Reads the balance-sheet CSV at ubs row by row, matches each row's label in the first column, and
' writes figures derived from the numeric columns into text boxes on project_Y_Edit,
' project_Z_edit and project_ZZ_edit, and also sets networth. Column two is used as the latest
' value, column three as the previous one and column six as the start of a five-period span.
' Reading stops at the Book Value (Rs) row, so any row placed after it is ignored.
Imports System.IO

Module Module13

#Region " View Selected Annual Report - BS File "
    Dim itm() As String
    Dim cash As Double = 0
    ''' <summary>
    ''' Does nothing when ubs is empty, and warns and returns when the file is missing. The parser
    ''' is closed in the Finally block even if a row with fewer than six fields makes Data(5) throw.
    ''' </summary>
    Public Sub bs_main_edit()

        If ubs <> "" Then

            Dim _15y5, _15y3 As Double
            Dim _63a, _63b As Double
            Dim _64a, _64b As Double
            cash = 0

            If File.Exists(ubs) = False Then
                MsgBox("The Balance Sheet File does not exist!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            parser = My.Computer.FileSystem.OpenTextFieldParser(ubs)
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

                ' Commas are stripped first because Val stops at the first character it cannot
                ' read, so "1,234" would become 1 rather than 1234.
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

                If a1 = "Equity Share Capital" Then project_Y_Edit.cb18.Text = Val(a2)
                If a1 = "Reserves" Then project_Y_Edit.cb19.Text = Val(a2)

                If a1 = "Networth" Then networth = Val(a2)

                ' This row resets cash and the Fixed Deposits row adds to it, so Fixed Deposits
                ' must come after it in the file. Cash starts at 0 on each call.
                If a1 = "Cash and Bank Balance" Then cash = Val(a2) : cash = Math.Round(cash, 2) : project_ZZ_edit.cb7.Text = cash.ToString()

                If a1 = "Fixed Deposits" Then cash += Val(a2) : cash = Math.Round(cash, 2) : project_ZZ_edit.cb7.Text = cash.ToString()

                If a1 = "Total Debt" Then project_ZZ_edit.cb8.Text = Val(a2)

                ' Gives growth from the previous value to the latest, in percent. A zero previous
                ' value is replaced by 1, so 120 against 100 gives 20, but 50 against 0 gives
                ' 4900.
                If a1 = "Loans and Advances" Then
                    _15y5 = Val(a2)
                    _15y3 = Val(a3)
                    If _15y3 = 0 Then _15y3 = 1
                    _15y5 = ((_15y5 / _15y3) - 1) * 100
                    _15y5 = Math.Round(_15y5, 2)
                    project_Z_edit.cb59.Text = _15y5.ToString()
                End If


                If a1 = "Net Current Assets" Then project_Z_edit.cb48.Text = Val(a2)

                If a1 = "Gross Block" Then project_Z_edit.cb70.Text = Val(a2)

                If a1 = "Inventories" Then
                    _63a = Val(a2)
                    _63b = Val(a3)
                    If _63b = 0 Then _63b = 1
                    _63a = ((_63a / _63b) - 1) * 100
                    _63a = Math.Round(_63a, 2)
                    project_Z_edit.cb62.Text = _63a.ToString()
                End If

                If a1 = "Contingent Liabilities" Then project_ZZ_edit.cb8x.Text = Val(a2)


                ' Passes column six as the start and column two as the end over 5 periods, then
                ' reads cagr right after cag returns.
                If a1 = "Contingent Liabilities" Then
                    Dim a, b As Double
                    a = Val(a2)
                    b = Val(a6)
                    cag(b, a, 5)
                    project_Z_edit.cb8y.Text = cagr.ToString()
                End If

                If a1 = "Book Value (Rs)" Then
                    Dim a, b As Double
                    a = Val(a2)
                    b = Val(a6)
                    cag(b, a, 5)
                    project_ZZ_edit.cb64.Text = cagr.ToString()
                End If

                ' Both Book Value blocks run for the same row before Exit While ends the loop.
                If a1 = "Book Value (Rs)" Then
                    _64a = Val(a2)
                    _64b = Val(a3)
                    If _64b = 0 Then _64b = 1
                    _64a = ((_64a / _64b) - 1) * 100
                    _64a = Math.Round(_64a, 2)
                    project_Z_edit.cb63.Text = _64a.ToString()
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
