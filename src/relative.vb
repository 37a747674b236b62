''' <summary>
''' Values a share against its sector four ways. Load reads the comma-separated file named by
''' file_name, keeping the last row's fields in shared variables and copying them into editable
''' boxes. Button2 checks the boxes, prices one share at the sector P/E, P/BV, market cap to sales
''' and EV/EBITDA multiples, averages the four, and compares CMP with that average. The whole report
''' is built in the shared zzz before Report_Form is shown. The calculation uses the box texts, so
''' edits made after loading count, while the company header comes from the shared variables.
''' </summary>
Public Class relative

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub relative_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Refresh()
        Dim aa As String()
        ' file_name must name an existing file, which is read each time the form loads.
        Dim parser As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        parser.Delimiters = New String() {","}

        ' Only the fields this form uses are read; the last line of the file stays in effect.
        While Not parser.EndOfData
            ' ReadFields splits on the comma set above; a row with fewer than 133 fields throws at
            ' aa(132), and Finally still closes the parser.
            aa = parser.ReadFields()
            ucbw = aa(0)
            ucbx = aa(1)
            ucby = aa(2)
            ucb61 = aa(3)
            ucb1 = aa(8)
            ucb10 = aa(52)
            ucb13 = aa(54)
            ucb21 = aa(63)
            ucb6 = aa(111)
            ucb7 = aa(112)
            ucb8 = aa(113)
            ucb8x = aa(114)
            ubva = aa(117)
            ucb27 = aa(122)
            ucb45 = aa(124)
            ucb25 = aa(128)
            ucb23 = aa(132)

            ' The boxes are refilled on every row, so they end up holding the last row, matching
            ' the shared variables.
            cb1.Text = ucb1
            cb6.Text = ucb6
            bva.Text = ubva
            cb13.Text = ucb13
            cb10.Text = ucb10
            cb21.Text = ucb21
            ' The debt box shows the sum of the two debt fields, as Share_Normal does.
            cb8.Text = CStr(Val(ucb8) + Val(ucb8x))
            cb7.Text = ucb7
            cb23.Text = ucb23
            cb25.Text = ucb25
            cb27.Text = ucb27
            cb45.Text = ucb45
        End While

        Finally
        parser.Close()
        parser.Dispose()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The checks run in box order and stop at the first failure, putting the focus on that
        ' box; only the share count is a divisor below, but EPS, book value and sales must also be
        ' positive.
        If Val(cb6.Text) <= 0.0 Then
            MsgBox("Value of EPS cannot be < = 0.0", , "Data Error")
            cb6.Focus()
            Exit Sub
        End If
        If Val(bva.Text) <= 0.0 Then
            MsgBox("Value of Book Value cannot be < = 0.0", , "Data Error")
            bva.Focus()
            Exit Sub
        End If
        If Val(cb13.Text) <= 0.0 Then
            MsgBox("Value of Sales cannot be < = 0.0", , "Data Error")
            cb13.Focus()
            Exit Sub
        End If
        If Val(cb10.Text) <= 0.0 Then
            MsgBox("Value of # of Shares cannot be < = 0.0", , "Data Error")
            cb10.Focus()
            Exit Sub
        End If

        lf = vbCrLf
        ' os is positive here because of the check above, so the two per-share divisions are
        ' finite.
        Dim os As Double = Val(cb10.Text)

        ' Each method prices one share at the sector's multiple of the company's own figure.
        Dim pe_price As Double = Math.Round(Val(cb23.Text) * Val(cb6.Text), 2)
        ' For example, a sector P/E of 20 and EPS of 10 give 200; sector P/BV 3 and book value 50
        ' give 150.
        Dim pbv_price As Double = Math.Round(Val(cb25.Text) * Val(bva.Text), 2)
        ' Sector multiple times sales is a market cap, spread over the shares: 2 times 500 over
        ' 100 shares gives 10.
        Dim ps_price As Double = Math.Round(Val(cb27.Text) * Val(cb13.Text) / os, 2)
        ' EBITDA is taken as OPM % of sales; the sector's EV less debt plus cash is the equity value.
        Dim ebitda As Double = Math.Round(Val(cb21.Text) * Val(cb13.Text) / 100, 2)
        ' For example, EV/EBITDA 8, EBITDA 50, debt 100 and cash 20 give (400 - 100 + 20) / 100 =
        ' 3.2; debt above the EV makes this price negative.
        Dim ev_price As Double = Math.Round((Val(cb45.Text) * ebitda - Val(cb8.Text) + Val(cb7.Text)) / os, 2)
        ' All four prices count equally, and each is already rounded, so the average is of rounded
        ' figures.
        Dim ave As Double = Math.Round((pe_price + pbv_price + ps_price + ev_price) / 4, 2)

        Dim hline19 As String = "------------------------------------------------------------------" + lf + lf
        zzz = "        RELATIVE SHARE PRICE VALUATION" + lf + lf
        zzz = zzz + "File Name : " + file_name + lf + lf
        zzz = zzz + "Date : " + Format(DateTime.Today, "dd MMMM yyyy") + lf + lf
        ' The header comes from the shared variables filled at load, not from any box.
        zzz = zzz + "Company:      " + ucbw + lf + lf
        zzz = zzz + "Stick No.:      " + ucbx + lf + lf
        zzz = zzz + "Stock Exchange:      " + ucby + lf + lf
        zzz = zzz + "Reference:      " + ucb61 + lf + lf + hline19

        ' Each line uses its label's text and the box text exactly as typed, unrounded.
        zzz = zzz + lb1.Text + ":      " + cb1.Text + lf + lf
        zzz = zzz + lb2.Text + ":      " + cb6.Text + lf + lf
        zzz = zzz + lb3.Text + ":      " + bva.Text + lf + lf
        zzz = zzz + lb4.Text + ":      " + cb13.Text + lf + lf
        zzz = zzz + lb5.Text + ":      " + cb10.Text + lf + lf
        zzz = zzz + lb6.Text + ":      " + cb21.Text + lf + lf
        zzz = zzz + lb7.Text + ":      " + cb8.Text + lf + lf
        zzz = zzz + lb8.Text + ":      " + cb7.Text + lf + lf
        zzz = zzz + lb9.Text + ":      " + cb23.Text + lf + lf
        zzz = zzz + lb10.Text + ":      " + cb25.Text + lf + lf
        zzz = zzz + lb11.Text + ":      " + cb27.Text + lf + lf
        zzz = zzz + lb12.Text + ":      " + cb45.Text + lf + lf + hline19

        zzz = zzz + "Share Price at Sector P/E:      " + CStr(pe_price) + lf + lf
        zzz = zzz + "Share Price at Sector P/BV:      " + CStr(pbv_price) + lf + lf
        zzz = zzz + "Share Price at Sector Mkt Cap / Sales:      " + CStr(ps_price) + lf + lf
        zzz = zzz + "Share Price at Sector EV / EBITDA:      " + CStr(ev_price) + lf + lf
        zzz = zzz + "Average Relative Share Price:      " + CStr(ave) + lf + lf + hline19

        ' The test is strict: a CMP equal to the average counts as overvalued, and a blank CMP box
        ' reads as 0, which is below any positive average.
        If Val(cb1.Text) < ave Then
            a1 = "CMP < Relative Share Price : Undervalued : BUY" + lf
        Else
            a1 = "CMP > = Relative Share Price : Overvalued." + lf
        End If

        zzz = zzz + a1 + lf + hline19 + "Note :" + lf + lf
        zzz = zzz + "Read this Valuation Report in Conjunction with Other Funda Programs + Technicals." + lf + lf
        zzz = zzz + "This Criteria is suitably modified to suit available parameters." + lf

        ' The report is shown modally, so this handler waits until it is closed.
        Report_Form.ShowDialog()
    End Sub
End Class
