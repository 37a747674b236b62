' Reads the cash flow CSV named by ucf, splitting and cleaning rows the same way as RA_Main. It
' fills two figures from the Net Cash From Operating Activities row: the column 1 value goes to
' project_ZZ.cb9, and the cag rate from columns 5 and 1 goes to project_Z.cb73. Reading stops at
' the Closing Cash & Cash Equivalents row, so later rows are never processed.
Imports Microsoft.VisualBasic.FileIO

Module Module6
    Sub cf_main()

        ' An empty ucf skips the whole routine without a message.
        If ucf <> "" Then

            If Not IO.File.Exists(ucf) Then
                MsgBox("The Cash Flow File does not exist!", vbExclamation)
                Exit Sub
            End If
            parser = My.Computer.FileSystem.OpenTextFieldParser(ucf)
            Try

            parser.Delimiters = delimiters

            ' As in RA_Main, each row needs six fields, and the Finally block closes the parser
            ' even when a short row throws.
            While Not parser.EndOfData
                Data = parser.ReadFields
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

                If a1 = "Net Cash From Operating Activities" Then
                    project_ZZ.cb9.Text = a2
                End If

                If a1 = "Net Cash From Operating Activities" Then
                    Dim y1, y6 As Double
                    y1 = Val(a2)
                    y6 = Val(a6)
                    cag(y6, y1, 5)
                    project_Z.cb73.Text = cagr.ToString

                End If

                If a1 = "Closing Cash & Cash Equivalents" Then
                    Exit While
                End If

            End While
            Finally
            parser.Close()
            parser.Dispose()
            End Try
        End If

    End Sub
End Module
