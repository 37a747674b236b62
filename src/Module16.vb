' Reads the cash-flow file named by ucf with the shared parser and fills two form fields from the
' operating-cash row. One field gets the first numeric column and the other gets a value computed
' by cag from the a6 and a2 columns. Rows use the module-level Data and a1–a6 variables, and
' commas are removed before Val so that grouped numbers parse in full.
Imports System
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.TextFieldParser
Imports System.Web
Module Module16

    Public Sub cf_main_edit()

        If ucf = "" Then Exit Sub

        Dim fd As Boolean = File.Exists(ucf)
        If fd = False Then
            MsgBox("The Cash Flow File does not exist!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        'load the file
        parser = My.Computer.FileSystem.OpenTextFieldParser(ucf)
        parser.Delimiters = delimiters
        Try


        Do While Not parser.EndOfData

            'update the data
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

            'net cashflow
            If a1 = "Net Cash From Operating Activities" Then
                ' a2 already holds Val's result, so this shows the comma-free numeric form of the
                ' first column.
                project_ZZ_edit.cb9.Text = a2
            End If

            If a1 = "Net Cash From Operating Activities" Then
                Dim old, recent As Double
                old = Val(a2)
                recent = Val(a6)

                cag(recent, old, 5)

                project_Z_edit.cb73.Text = cagr.ToString
            End If


            'closing cash
            If a1 = "Closing Cash & Cash Equivalents" Then
                ' Exit Sub at the closing-cash row stops reading, and the Finally block still
                ' closes and disposes the parser.
                Exit Sub
            End If

        Loop

        Finally
        parser.Close()
        parser.Dispose()
        End Try

    End Sub

End Module
