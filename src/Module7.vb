' Reads the quarterly results CSV named by uqr, splitting and cleaning rows as RA_Main does. It
' fills growth percentages, sums of the four newest columns and a shareholding figure. It reads
' project_Y.cb36 and project_ZZ.bva, which are filled elsewhere, and it overwrites project_Y.cb6x
' and project_ZZ.cb4, which RA_Main also writes, so the order of these routines decides what the
' forms finally show.
Imports Microsoft.VisualBasic.FileIO

Module Module7

    Dim yy1 As Double = 0
    Dim nn As String = "001"
    Dim yy2 As Double = 0

    Sub qr_main()

        Dim yy_eps_4qtr As Double

        If uqr <> "" Then

            If Not IO.File.Exists(uqr) Then
                MsgBox("The Quarterly Result File does not exist!", vbExclamation)
                Exit Sub
            End If
            parser = My.Computer.FileSystem.OpenTextFieldParser(uqr)
            Try

            parser.Delimiters = delimiters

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


                ' Percentage change from column 5 to column 1: 3 against 2.5 gives (3 / 2.5 - 1) *
                ' 100 = 20. A zero in column 5 is replaced by 1.
                If a1 = "Diluted EPS" Then

                    Dim x, y As Double
                    x = Val(a2)
                    y = Val(a6)
                    If y = 0 Then
                        y = 1
                    End If
                    x = ((x / y) - 1) * 100
                    x = Math.Round(x, 2)


                    project_Y.cb6y.Text = x.ToString
                End If

                If a1 = "Diluted EPS" Then
                    ' Sums the four newest columns into cb6 and compares that sum with cb36, using
                    ' 1 when cb36 is blank or zero. The result replaces whatever RA_Main put in
                    ' cb6x.
                    yy_eps_4qtr = Val(a2) + Val(a3) + Val(a4) + Val(a5)
                    yy_eps_4qtr = Math.Round(yy_eps_4qtr, 2)
                    project_ZZ.cb6.Text = yy_eps_4qtr.ToString

                    Dim y, z, x As Double
                    y = yy_eps_4qtr
                    z = Val(project_Y.cb36.Text)
                    If z = 0 Then
                        z = 1
                    End If
                    x = ((y / z) - 1) * 100
                    x = Math.Round(x, 2)


                    project_Y.cb6x.Text = x.ToString
                End If

                If a1 = "Net Sales/Income from operations" Then

                    Dim x, y As Double
                    x = Val(a2)
                    y = Val(a6)
                    If y = 0 Then
                        y = 1
                    End If
                    x = ((x / y) - 1) * 100
                    x = Math.Round(x, 2)

                    project_Y.cb15x.Text = x.ToString

                    Dim yy_sales As Double

                    ' Sales_Last is declared outside this module. A zero or negative value is
                    ' replaced by 1, and it stays 1 afterwards because the variable itself is
                    ' changed.
                    yy_sales = Val(a2) + Val(a3) + Val(a4) + Val(a5)
                    yy_sales = Math.Round(yy_sales, 2)
                    project_Y.cb13.Text = yy_sales.ToString

                    If Sales_Last <= 0 Then Sales_Last = 1

                    x = ((yy_sales / Sales_Last) - 1) * 100
                    x = Math.Round(x, 2)

                    project_Y.cb13x.Text = x.ToString


                End If

                If a1 = "Share Holding (%)" Then

                    ' Subtracts the first column from 100, so 62.5 leaves 37.5.
                    yy2 = 100 - Val(a2)
                    yy2 = Math.Round(yy2, 2)
                    project_Z.cb30x.Text = yy2.ToString

                End If

                ' This runs for every row, whatever its label, so cb4 ends as trailing EPS times
                ' 100 over bva. A blank or zero bva leaves cb4 as it was.
                Dim z1 As Double

                z1 = Val(project_ZZ.cb6.Text)

                If Val(project_ZZ.bva.Text) <> 0 Then
                    z1 = z1 * 100 / Val(project_ZZ.bva.Text)
                    z1 = Math.Round(z1, 2)

                    project_ZZ.cb4.Text = z1.ToString
                End If

                ' A positive first column sets cb30 to Yes and anything else sets it to No.
                ' Reading then stops, so later rows are ignored.
                If a1 = "- Per. of shares (as a % of the total sh. of prom. and promoter group)" And nn = "001" Then
                    If Val(a2) > 0 Then
                        project_Y.cb30.Text = "Yes"
                    Else
                        project_Y.cb30.Text = "No"
                    End If
                    Exit While
                End If



            End While
            Finally
            ' The parser is closed here on a normal end, an early exit or an exception.
            parser.Close()
            parser.Dispose()
            End Try
        End If

    End Sub


End Module
