' Reads the ratio file named by ura row by row and copies selected figures, five-column averages,
' growth percentages and derived scores into fields on three edit forms. Each row holds a label
' and then five numeric columns, and each If block matches one label and writes to its own
' controls. All rows share the module-level parser, Data and a1–a6 variables, so ura and
' delimiters must be set before the call. Reading stops at the Book Value row or at end of file,
' and the Finally block closes the parser in every case.
Imports System
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.TextFieldParser
Imports System.Web
Module Module15

    Public Sub RA_Main_edit()

        ' An empty path means no ratio file was chosen, so nothing is read and the form fields
        ' keep their current values.
        If ura = "" Then Exit Sub

        ' A missing file is reported to the user, and the procedure returns before the shared
        ' parser is opened.
        Dim fd As Boolean = File.Exists(ura)
        If fd = False Then
            MsgBox("The Ratio Analysis File does not exist!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        ' The parser is kept in the shared module-level variable, and the Try that follows makes
        ' sure it is closed even if a row fails.
        parser = My.Computer.FileSystem.OpenTextFieldParser(ura)
        Try
        parser.Delimiters = delimiters


        Do While Not parser.EndOfData


            ' Each record must have at least six fields, a label and five numeric columns. A
            ' shorter record makes the Data indexing throw, which ends the procedure after the
            ' Finally block closes the file.
            Data = parser.ReadFields

            a1 = Data(0)
            a2 = Data(1)
            a3 = Data(2)
            a4 = Data(3)
            a5 = Data(4)
            a6 = Data(5)


            ' Thousands separators are removed first because Val stops at the first character it
            ' cannot read as part of a number, so Val("1,234") would give 1 instead of 1234.
            a2 = a2.Replace(",", "")
            a3 = a3.Replace(",", "")
            a4 = a4.Replace(",", "")
            a5 = a5.Replace(",", "")
            a6 = a6.Replace(",", "")

            ' From here on a2–a6 hold Val's output as text. Blank or non-numeric cells become 0
            ' and count as zero in the averages, minimums and growth figures below.
            a2 = Val(a2)
            a3 = Val(a3)
            a4 = Val(a4)
            a5 = Val(a5)
            a6 = Val(a6)


            If a1 = "Dividend Per Share" Then


                Dim abc As Double
                ' This is the plain mean of the five columns rounded to two places. For example,
                ' 2, 2, 3, 4 and 4 give 15 / 5 = 3.
                abc = Val(a2) + Val(a3) + Val(a4) + Val(a5) + Val(a6)

                abc = abc / 5
                abc = Math.Round(abc, 2)

                project_Z_edit.cb46.Text = abc.ToString
            End If

            If a1 = "Dividend Per Share" Then

                project_Z_edit.cb47.Text = Val(a2)

            End If


            If a1 = "Dividend Per Share" Then
                Dim divlast, divprev As Double
                divlast = Val(a2)
                divprev = Val(a3)
                ' A zero previous value is replaced by 1 to avoid division by zero. The growth
                ' then becomes (latest - 1) * 100 instead of an error or infinity.
                If divprev = 0 Then divprev = 1

                ' This is the percentage change from the second column to the first. For example,
                ' 12 over 10 gives (1.2 - 1) * 100 = 20.
                divlast = ((divlast / divprev) - 1) * (100)

                divlast = Math.Round(divlast, 2)

                project_Z_edit.cb57.Text = divlast.ToString

            End If

            'EPS
            If a1 = "Earning Per Share (Rs)" Then
                Dim elast, eprev As Double
                elast = Val(a2)
                eprev = Val(a3)
                If eprev = 0 Then eprev = 1

                elast = ((elast / eprev) - 1) * (100)

                elast = Math.Round(elast, 2)

                project_Y_Edit.cb6x.Text = elast.ToString

            End If


            'Operating Profit Margin(%)
            If a1 = "Operating Profit Margin(%)" Then
                project_Y_Edit.cb21.Text = Val(a2)
            End If

            If a1 = "Operating Profit Margin(%)" Then
                project_Y_Edit.cb21x.Text = Val(a3)
            End If



            If a1 = "Operating Profit Margin(%)" Then
                Dim old, recent As Double
                old = Val(a2)
                recent = Val(a6)

                ' cag receives the a6 value first, then the a2 value, then 5. Its result is read
                ' back from the shared cagr variable, so the call must come directly before that
                ' read.
                cag(recent, old, 5)

                project_Z_edit.cb21y.Text = cagr.ToString
            End If

            If a1 = "Profit Before Interest And Tax Margin(%)" Then
                project_Z_edit.cb69.Text = Val(a2)
            End If



            If a1 = "Net Profit Margin(%)" Then
                project_Y_Edit.cb20.Text = Val(a2)
            End If
            If a1 = "Net Profit Margin(%)" Then
                project_Y_Edit.cb20x.Text = Val(a3)
            End If
            If a1 = "Net Profit Margin(%)" Then
                project_Y_Edit.cb20y.Text = Val(a4)
            End If

            If a1 = "Net Profit Margin(%)" Then
                Dim a11, a22, a33, a55 As Double
                ' The four Min calls reduce the five columns to their smallest value. For example,
                ' 6, 4, 7, 5 and 9 give 4.
                a11 = Math.Min(Val(a2), Val(a3))
                a22 = Math.Min(Val(a4), Val(a5))
                a33 = Math.Min(a11, Val(a6))
                a55 = Math.Min(a33, a22)
                a55 = Math.Round(a55, 2)
                ' A negative or zero minimum is floored at 0 before it is displayed.
                If a55 <= 0 Then a55 = 0
                project_Z_edit.cb20z.Text = a55.ToString
            End If

            'PBDT Margin

            If a1 = "Net Profit Margin(%)" Then
                Dim np, ops As Double
                ' This reads the margin just written to cb20z together with whatever cb15z
                ' currently holds. An empty or non-numeric cb15z reads as 0, which drives mop to 0
                ' and pb to its floor of 3.
                np = Val(project_Z_edit.cb20z.Text)
                ops = Val(project_Z_edit.cb15z.Text)
                Dim mop As Double
                mop = Math.Min(np, ops)
                ' mop is the smaller of the two margins and is then clamped at 0. For example, 8
                ' and 12 give 8.
                mop = Math.Round(mop, 2)

                If mop < 0 Then mop = 0

                project_Y_Edit.cb14.Text = mop.ToString

                Dim pb As Double
                ' This takes half of mop with a floor of 3. For example, mop 8 gives 4, while mop
                ' 5 gives 2.5, which is raised to 3.
                pb = 0.5 * mop
                pb = Math.Round(pb, 2)

                If pb < 3 Then pb = 3
                project_Y_Edit.cb15.Text = pb.ToString


            End If



            'Return On Capital Employed(%)
            If a1 = "Return On Capital Employed(%)" Then
                project_Y_Edit.cb22.Text = Val(a2)
            End If



            If a1 = "Return On Capital Employed(%)" Then


                Dim abc As Double
                abc = Val(a2) + Val(a3) + Val(a4) + Val(a5) + Val(a6)

                abc = abc / 5
                abc = Math.Round(abc, 2)

                project_Y_Edit.cb32.Text = abc.ToString
            End If


            'ROE

            If a1 = "Return On Net Worth(%)" Then
                project_ZZ_edit.cb4.Text = Val(a2)
            End If



            If a1 = "Return On Net Worth(%)" Then


                Dim abc As Double
                abc = Val(a2) + Val(a3) + Val(a4) + Val(a5) + Val(a6)

                abc = abc / 5
                abc = Math.Round(abc, 2)

                project_Y_Edit.cb31.Text = abc.ToString
            End If


            If a1 = "Return On Net Worth(%)" Then
                Dim roelast, roeprev As Double
                roelast = Val(a2)
                roeprev = Val(a3)

                If roeprev = 0 Then roeprev = 1

                roelast = ((roelast / roeprev) - 1) * 100
                roelast = Math.Round(roelast, 2)

                project_Z_edit.cb53.Text = roelast.ToString
            End If

            If a1 = "Return on Assets Including Revaluations" Then
                Dim old, recent As Double
                old = Val(a2)
                recent = Val(a6)

                ' As with the other cag calls, cagr holds this row's result only right after the
                ' call returns.
                cag(recent, old, 5)

                project_Z_edit.cb34.Text = cagr.ToString
            End If


            If a1 = "Asset Turnover Ratio" Then
                Dim old, recent As Double
                old = Val(a2)
                recent = Val(a6)

                cag(recent, old, 5)

                project_Z_edit.cb35.Text = cagr.ToString
            End If

            'current ratio


            If a1 = "Current Ratio" Then
                project_Z_edit.cb43.Text = Val(a2)
            End If

            If a1 = "Current Ratio" Then
                Dim old, recent As Double
                old = Val(a2)
                recent = Val(a6)

                cag(recent, old, 5)

                project_Z_edit.cb43x.Text = cagr.ToString
            End If


            If a1 = "Quick Ratio" Then
                project_Z_edit.cb58.Text = Val(a2)
            End If


            'interest cover
            If a1 = "Interest Cover" Then
                project_Z_edit.cb44.Text = Val(a2)
            End If

            'icr


            If a1 = "Interest Cover" Then
                Dim icr, order As Double


                icr = Val(a2)
                order = 0

                ' The bands run from highest to lowest and do not overlap, so exactly one order
                ' value is set for any icr. For example, 3.2 falls in the 3.0 to 3.5 band and
                ' gives 0.88.
                If icr >= 12.5 Then order = 1
                If icr >= 7.5 And icr < 12.5 Then order = 0.995
                If icr >= 6.0 And icr < 7.5 Then order = 0.98
                If icr >= 4.5 And icr < 6.0 Then order = 0.97
                If icr >= 4.0 And icr < 4.5 Then order = 0.93
                If icr >= 3.5 And icr < 4.0 Then order = 0.9
                If icr >= 3.0 And icr < 3.5 Then order = 0.88
                If icr >= 2.5 And icr < 3.0 Then order = 0.8
                If icr >= 2.0 And icr < 2.5 Then order = 0.725
                If icr >= 1.5 And icr < 2.0 Then order = 0.689
                If icr >= 1.25 And icr < 1.5 Then order = 0.537
                If icr >= 0.8 And icr < 1.25 Then order = 0.458
                If icr >= 0.5 And icr < 0.8 Then order = 0.348
                ' Anything under 0.5, including negative cover, maps to 0.
                If icr < 0.5 Then order = 0


                project_Y_Edit.cb17.Text = order.ToString


            End If

            'long term debt equity ratio 

            If a1 = "Long Term Debt Equity Ratio" Then
                project_Y_Edit.cb33x.Text = Val(a2)
            End If

            If a1 = "Long Term Debt Equity Ratio" Then
                Dim lt1, lt2 As Double
                lt1 = Val(a2)
                lt2 = Val(a3)

                If lt2 = 0 Then lt2 = 1

                lt1 = ((lt1 / lt2) - 1) * 100
                lt1 = Math.Round(lt1, 2)

                project_Y_Edit.cb33.Text = lt1.ToString
            End If


            'inventory Turnover ratio 

            If a1 = "Inventory Turnover Ratio" Then
                project_ZZ_edit.itr.Text = Val(a2)
            End If

            If a1 = "Inventory Turnover Ratio" Then
                Dim lt1, lt2 As Double
                lt1 = Val(a2)
                lt2 = Val(a3)

                If lt2 = 0 Then lt2 = 1

                lt1 = ((lt1 / lt2) - 1) * 100
                lt1 = Math.Round(lt1, 2)

                project_Z_edit.cb40.Text = lt1.ToString
            End If


            'debtors turnover 

            If a1 = "Debtors Turnover Ratio" Then
                Dim lt1, lt2 As Double
                lt1 = Val(a2)
                lt2 = Val(a3)

                If lt2 = 0 Then lt2 = 1

                lt1 = ((lt1 / lt2) - 1) * 100
                lt1 = Math.Round(lt1, 2)

                project_Z_edit.cb41.Text = lt1.ToString
            End If

            'working capital 

            If a1 = "Number of Days In Working Capital" Then
                ' The shared wc_days is set from the first column before the growth figure is
                ' computed with the same zero-to-one divisor guard.
                wc_days = Val(a2)

                Dim lt1, lt2 As Double
                lt1 = Val(a2)
                lt2 = Val(a3)

                If lt2 = 0 Then lt2 = 1

                lt1 = ((lt1 / lt2) - 1) * 100
                lt1 = Math.Round(lt1, 2)

                project_Z_edit.cb42.Text = lt1.ToString
            End If

            If a1 = "Earning Retention Ratio" Then
                project_ZZ_edit.cb5.Text = Val(a2)

            End If

            If a1 = "Book Value" Then
                project_ZZ_edit.bva.Text = Val(a2)


                ' Exit Do ends reading at the Book Value row, so any later rows are ignored, and
                ' the Finally block still closes the parser.
                Exit Do
            End If


        Loop

        Finally
        ' Close and Dispose run when the loop ends normally, after Exit Do, and after any
        ' exception raised inside the loop.
        parser.Close()
        parser.Dispose()
        End Try

    End Sub

End Module
