' Reads the quarterly file named by uqr and fills edit-form fields with growth percentages,
' four-column sums and a Yes/No flag, working row by row on the shared parser, Data and a1–a6
' variables. Some results depend on other form fields: the cb6 sum is compared with cb36, and cb4
' is recomputed from cb6 and bva on every row. Reading stops at the share-percentage row, at end
' of file, or on an exception, and the parser is closed in each case.
Imports System
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.TextFieldParser
Imports System.Web
Module Module17
    Dim yy1 As Double = 0
    Dim nn As String = "001"
    Dim yy2 As Double = 0
    Public Sub qr_main_edit()

        ' a1 and a2 are cleared first, so when uqr is empty and no file is read they hold empty
        ' text instead of values left by an earlier read.
        a1 = ""
        a2 = ""


        If uqr <> "" Then

            Dim fd As Boolean = File.Exists(uqr)
            If fd = False Then
                MsgBox("The Quarterly Result File does not exist!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If


            parser = My.Computer.FileSystem.OpenTextFieldParser(uqr)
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


                'dileuted eps
                If a1 = "Diluted EPS" Then
                    Dim q1, q2 As Double
                    q1 = Val(a2)
                    q2 = Val(a6)

                    ' This is the growth from the a6 column to the a2 column, with the usual
                    ' zero-to-one guard on the divisor.
                    If q2 = 0 Then q2 = 1

                    q1 = ((q1 / q2) - 1) * 100
                    q1 = Math.Round(q1, 2)

                    project_Y_Edit.cb6y.Text = q1.ToString

                End If

                If a1 = "Diluted EPS" Then
                    Dim ttm, last As Double
                    ' This sums the first four numeric columns. For example, 2.5 + 3 + 2 + 3.5 =
                    ' 11, and that total is then compared with cb36 as a percentage change.
                    ttm = Val(a2) + Val(a3) + Val(a4) + Val(a5)
                    ttm = Math.Round(ttm, 2)

                    project_ZZ_edit.cb6.Text = ttm.ToString

                    last = ttm
                    Dim li As Double
                    li = Val(project_Y_Edit.cb36.Text)

                    If li = 0 Then li = 1

                    last = ((last / li) - 1) * 100

                    last = Math.Round(last, 2)
                    project_Y_Edit.cb6x.Text = last.ToString

                End If

                'sales income

                If a1 = "Net Sales/Income from operations" Then
                    Dim slatest, sloldest As Double
                    slatest = Val(a2)
                    sloldest = Val(a6)

                    If sloldest = 0 Then sloldest = 1

                    slatest = ((slatest / sloldest) - 1) * 100

                    slatest = Math.Round(slatest, 2)
                    project_Y_Edit.cb15x.Text = slatest.ToString


                    Dim sales3rd As Double
                    sales3rd = Val(a2) + Val(a3) + Val(a4) + Val(a5)
                    sales3rd = Math.Round(sales3rd, 2)
                    project_Y_Edit.cb13.Text = sales3rd.ToString


                    ' Sales_Last is shared, so a zero or negative value is overwritten with 1 for
                    ' any later reader as well, not only for this division.
                    If Sales_Last <= 0 Then Sales_Last = 1
                    slatest = ((sales3rd / Sales_Last) - 1) * 100

                    slatest = Math.Round(slatest, 2)
                    project_Y_Edit.cb13x.Text = slatest.ToString


                End If

                If a1 = "Share Holding (%)" Then

                    ' The first column is subtracted from 100. For example, 62.5 gives 37.5.
                    yy2 = 100 - Val(a2)

                    yy2 = Math.Round(yy2, 2)

                    project_Z_edit.cb30x.Text = yy2.ToString

                End If


                ' This runs for every row, not only for a matched label. Whenever bva is non-zero,
                ' cb4 is rewritten as cb6 * 100 / bva, so 25 and 200 give 12.5.
                Dim myval As Double = Val(project_ZZ_edit.cb6.Text)


                If Val(project_ZZ_edit.bva.Text) <> 0 Then
                    myval = myval * 100 / Val(project_ZZ_edit.bva.Text)
                    myval = Math.Round(myval, 2)
                    project_ZZ_edit.cb4.Text = myval.ToString
                End If


                If a1 = "- Per. of shares (as a % of the total sh. of prom. and promoter group)" And nn = "001" Then

                    ' Any positive first-column value gives Yes, and zero, blank or negative gives
                    ' No. Exit Sub then ends reading.
                    If Val(a2) > 0 Then project_Y_Edit.cb30.Text = "Yes" Else project_Y_Edit.cb30.Text = "No"

                    Exit Sub

                End If

            Loop

            Finally
            parser.Close()
            parser.Dispose()
            End Try

        End If

    End Sub


End Module
