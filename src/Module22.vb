''' <summary>
''' Copies two figures from a balance-sheet file into the FCF form: the Depreciation row's first
''' value column into dep, and the Book Value (Rs) row's second value column into sbv.
''' </summary>
Module Module22

    ''' <summary>
    ''' Unlike the other readers, an empty path or missing file exits without a message and leaves
    ''' both FCF fields as they were. Reading stops at the Book Value (Rs) row, so Depreciation must
    ''' come before it.
    ''' </summary>
    Sub balance()                                                               'Secondary Calculation for PEER 1 Loss Condition
        If upl <> "" Then
            If IO.File.Exists(upl) = False Then
                Exit Sub
            Else
                parser = My.Computer.FileSystem.OpenTextFieldParser(upl)
                parser.Delimiters = delimiters
                Try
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
                    If a1 = "Depreciation" Then
                        ' The text shown is the comma-stripped, Val-converted value, so "1,250"
                        ' appears as 1250.
                        FCF.dep.Text = a2
                    End If
                    If a1 = "Book Value (Rs)" Then
                        FCF.sbv.Text = a3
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
