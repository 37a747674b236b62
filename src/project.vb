''' <summary>
''' A form that gathers a project's details: the user picks CSV files for a main stock and two peers
''' and fills in text fields. From it the user can build a text report from those fields, reload a
''' saved report page, or run a chain of routines before opening the project_X form. The picker
''' buttons and the printy handler both write to the same shared u-prefixed variables, and the
''' report text goes out through the shared zzz. The OK handler closes project_X, project_Y,
''' project_Z and project_ZZ, then this form.
''' </summary>
Public Class project
    Private Sub project_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Add Project Details"
        ' file_name is read as it stands at load time, so the label will not change if that value
        ' changes later while the form is open.
        fname.Text = "File Name : " & file_name
        fdate.Text = "Date : " & Format(Date.Today, "dd MMMM yyyy")

        ' Centres the group box in the form's outer size. VB's / gives a Double that is then
        ' converted to the Integer Left. For example, (801 - 600) / 2 = 100.5 becomes 100 by
        ' round-half-to-even, while (803 - 600) / 2 = 101.5 becomes 102.
        gb1.Left = (Me.Width - gb1.Width) / 2
        gb1.Top = (Me.Height - gb1.Height) / 2
    End Sub


    Private Sub OK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Each of the four forms is closed and disposed only if it has not been disposed already,
        ' so pressing OK again after they are gone does not touch a disposed form. This form is
        ' closed last, after the other four.
        If project_X.IsDisposed = False Then
            project_X.Close()
            project_X.Dispose()
        End If
        If project_Y.IsDisposed = False Then
            project_Y.Close()
            project_Y.Dispose()
        End If
        If project_Z.IsDisposed = False Then
            project_Z.Close()
            project_Z.Dispose()
        End If
        If project_ZZ.IsDisposed = False Then
            project_ZZ.Close()
            project_ZZ.Dispose()
        End If
        Me.Close()
        Me.Dispose()


    End Sub


    ''' <summary>
    ''' Refreshes the form and then runs para, followed by the main, secondary and cross routines in
    ''' a fixed order. After that it hides this form and shows project_X modally. Whatever those
    ''' routines need from the u-prefixed variables must already be set by the picker buttons or by
    ''' printy before this runs.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Refresh()
        para()

        bs_main()
        PL_main()
        RA_Main()
        cf_main()
        qr_main()
        PL_sec()
        QR_Sec()
        bs_sec()
        RA_SEC()
        ' Hiding the form before ShowDialog keeps only project_X on screen. The next line runs
        ' only after project_X closes, and it enables the form without making it visible again.
        Me.Visible = False
        project_X.ShowDialog()
        Me.Enabled = True

    End Sub

    Private Sub printy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printy.Click
        ' One local string per report row, plus a for the page header, D for the separator and C
        ' and ean as row holders. Rows are joined later in m1 to m27 order, not in the order of
        ' these names.
        Dim a, z1, z2, z3, z4, z5, z6, z7, z8, z9, y1, Y2, y3, y4, y5, y6, ean, D, C, q1, q2, q3, q4, q5, q6, q7, q8, q9, q10 As String
        ' lf is empty while D is built, so D is only the dash line with no line break after it.
        ' The line breaks around the separators come from the explicit lf in the first join and
        ' from the rows themselves.
        lf = ""
        D = "------------------------------------------------------------------" + lf + lf

        ' Copies every text box back into its shared variable before building the report. This
        ' replaces any value a cancelled picker cleared, so the report always shows what the boxes
        ' currently hold.
        ucbw = cbw.Text
        ucbx = cbx.Text
        ucby = cby.Text
        ucb61 = cb61.Text
        ucbz = cbz.Text
        ucb2 = cb2.Text
        ucb3 = cb3.Text
        ucb11 = cb11.Text
        ucb1 = cb1.Text
        ucb29 = cb29.Text
        ucb65 = cb65.Text

        ' The text of cb66 goes into ucb36x, which becomes the 12th row (z6) of the report.
        ucb36x = cb66.Text

        ubs = bs.Text
        upl = pl.Text
        ucf = cf.Text
        ura = ra.Text
        uqr = qr.Text


        up1bs = p1bs.Text
        up1pl = p1pl.Text
        up1cf = p1cf.Text
        up1ra = p1ra.Text
        up1qr = p1qr.Text

        up2bs = p2bs.Text
        up2pl = p2pl.Text
        up2cf = p2cf.Text
        up2ra = p2ra.Text
        up2qr = p2qr.Text

        ' m1 to m27, plus m5x to m8x, give the label text for each row. Changing a label control
        ' changes the report without touching the row code.
        um1 = m1.Text
        um2 = m2.Text
        um3 = m3.Text
        um4 = m4.Text
        um5 = m5.Text
        um6 = m6.Text
        um7 = m7.Text
        um8 = m8.Text
        um9 = m9.Text
        um10 = m10.Text
        um11 = m11.Text
        um12 = m12.Text
        um13 = m13.Text
        um14 = m14.Text
        um15 = m15.Text
        um16 = m16.Text
        um17 = m17.Text
        um18 = m18.Text
        um19 = m19.Text
        um20 = m20.Text
        um21 = m21.Text
        um22 = m22.Text
        um23 = m23.Text
        um24 = m24.Text
        um25 = m25.Text
        um26 = m26.Text
        um27 = m27.Text
        um5x = m5x.Text
        um6x = m6x.Text
        um7x = m7x.Text
        um8x = m8x.Text


        ' From here on, lf is a CR LF pair, so each row ends with a blank line.
        lf = Chr(13) + Chr(10)

        a = "        Display / Print Stock Details : Page no. 1 of 5" + lf + lf

        z1 = um1 + ":      " + ucbw + lf + lf
        y1 = um2 + ":      " + ucbx + lf + lf
        Y2 = um3 + ":      " + ucby + lf + lf
        y3 = um4 + ":      " + ucb61 + lf + lf
        ' Rows 5 to 8 join two labels with a space and use a doubled separator. For example,
        ' labels "A" and "B" with value "x" give "A B:      :      x" followed by two CR LF pairs.
        y4 = um5 + " " + um5x + ":      :      " + ucbz + lf + lf
        y5 = um6 + " " + um6x + ":      :      " + ucb2 + lf + lf
        C = um7 + " " + um7x + ":      :      " + ucb3 + lf + lf
        z2 = um8 + " " + um8x + ":      :      " + ucb11 + lf + lf
        z3 = um9 + ":      " + ucb1 + lf + lf
        z4 = um10 + ":      " + ucb29 + lf + lf
        z5 = um11 + ":      " + ucb65 + lf + lf
        z6 = um12 + ":      " + ucb36x + lf + lf
        z7 = um13 + ":      " + ubs + lf + lf
        z8 = um14 + ":      " + upl + lf + lf
        z9 = um15 + ":      " + ucf + lf + lf
        ean = um16 + ":      " + ura + lf + lf
        y6 = um17 + ":      " + uqr + lf + lf
        q1 = um18 + ":      " + up1bs + lf + lf
        q2 = um19 + ":      " + up1pl + lf + lf
        q3 = um20 + ":      " + up1cf + lf + lf
        q4 = um21 + ":      " + up1ra + lf + lf
        q5 = um22 + ":      " + up1qr + lf + lf
        q6 = um23 + ":      " + up2bs + lf + lf
        q7 = um24 + ":      " + up2pl + lf + lf
        q8 = um25 + ":      " + up2cf + lf + lf
        q9 = um26 + ":      " + up2ra + lf + lf
        q10 = um27 + ":      " + up2qr + lf + lf

        ' The header, a separator and a bare CR LF come first, then the 27 rows in label order m1
        ' to m27, and a final separator at the end of the text.
        zzz = a + D + lf + z1 + y1 + Y2 + y3 + y4 + y5 + C + z2 + z3 + z4 + z5 + z6 + z7 + z8
        zzz = zzz + z9 + ean + y6 + q1 + q2 + q3 + q4 + q5 + q6 + q7 + q8 + q9 + q10
        zzz = zzz + D
        ' zzz is fully built before Report_Form opens modally, so anything that reads zzz while
        ' that form is open sees this text.
        Report_Form.ShowDialog()

    End Sub

    ''' <summary>
    ''' Loads a saved page file into zzz and shows it in Report_Form. The path is built from appp,
    ''' not from the apppathx value set on the next line.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim myinfo As System.IO.FileInfo
        Dim iFileSize As Single
        apppathx = System.IO.Directory.GetCurrentDirectory

        Dim file1 As String = appp + "\page_1.txt"
        myinfo = New System.IO.FileInfo(file1)
        ' A missing file and a file of zero length both leave iFileSize at 0 and show the same
        ' message, so an empty page is treated as absent.
        If myinfo.Exists Then
            iFileSize = myinfo.Length
        Else
            iFileSize = 0
        End If

        If iFileSize = 0 Then
            MsgBox("File not Found", , "File Deleted ? ")
            Exit Sub
        End If

        ' Clears zzz first so the page is not added to an earlier report.
        zzz = ""
        Dim file As System.IO.StreamReader
        Dim aline As String


        file = System.IO.File.OpenText(file1)
        Do While file.EndOfStream = False
            ' ReadLine removes each line ending, and a CR LF is added back here. This means the
            ' text always ends with CR LF, even when the file's last line had none.
            aline = file.ReadLine & Chr(13) + Chr(10)
            zzz = zzz & aline

        Loop
        ' The reader is closed before the dialog opens, so the file is not held open while the
        ' report is on screen.
        file.Close()
        file.Dispose()

        Report_Form.ShowDialog()


    End Sub

    ''' <summary>
    ''' Sets up the shared OpenFileDialog1 for the main stock's balance sheet: a title, a single
    ''' *.csv filter and an empty file name so no earlier choice is offered. The other picker
    ''' handlers below follow the same pattern for their own box and variable.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Balance Sheet File of Main Stock"
        OpenFileDialog1.Filter = "Balance Sheet File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        ' Any result other than Cancel counts as a choice: the path goes into the box and its
        ' shared variable. On Cancel only the variable is cleared and the box keeps its old path,
        ' so printy will copy that path back.
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            bs.Text = OpenFileDialog1.FileName
            ubs = bs.Text
        Else
            ubs = ""
            MsgBox("File not found", , "Create New Project File")
            ' Exit Sub skips the Dispose below, so the dialog is disposed only after a file was
            ' picked.
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Profit and loss file of the main stock, same pattern, filling pl and upl.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open P & L File of Main Stock"
        OpenFileDialog1.Filter = "P & L File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            pl.Text = OpenFileDialog1.FileName
            upl = pl.Text
        Else
            upl = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Cash flow file of the main stock, filling cf and ucf.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Cash Flow File of Main Stock"
        OpenFileDialog1.Filter = "Cash Flow File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            cf.Text = OpenFileDialog1.FileName
            ucf = cf.Text
        Else
            ucf = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Ratio analysis file of the main stock, filling ra and ura.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Ratio Analysis File of Main Stock"
        OpenFileDialog1.Filter = "Ratio Analysis File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            ra.Text = OpenFileDialog1.FileName
            ura = ra.Text
        Else
            ura = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Quarterly result file of the main stock, filling qr and uqr.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Quaterly Result File of Main Stock"
        OpenFileDialog1.Filter = "Quaterly Result File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            qr.Text = OpenFileDialog1.FileName
            uqr = qr.Text
        Else
            uqr = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' First peer's balance sheet, filling p1bs and up1bs. The Peer_1 handlers from here use the p1
    ''' boxes and up1 variables.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Balance Sheet File of Peer_1 Stock"
        OpenFileDialog1.Filter = "Balance Sheet File Peer 1|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            p1bs.Text = OpenFileDialog1.FileName
            up1bs = p1bs.Text
        Else
            up1bs = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' First peer's profit and loss file, filling p1pl and up1pl.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open P & L File of Peer_1 Stock"
        OpenFileDialog1.Filter = "P & L File of Peer_1|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            p1pl.Text = OpenFileDialog1.FileName
            up1pl = p1pl.Text
        Else
            up1pl = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' First peer's cash flow file, filling p1cf and up1cf.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Cash Flow File of Peer_1 Stock"
        OpenFileDialog1.Filter = "Cash Flow File of Peer_1|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            p1cf.Text = OpenFileDialog1.FileName
            up1cf = p1cf.Text
        Else
            up1cf = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' First peer's ratio analysis file, filling p1ra and up1ra.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Ratio Analysis File of Peer_1 Stock"
        OpenFileDialog1.Filter = "Ratio Analysis File of Peer_1|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            p1ra.Text = OpenFileDialog1.FileName
            up1ra = p1ra.Text
        Else
            up1ra = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' First peer's quarterly result file, filling p1qr and up1qr.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Quaterly Result File of Peer_1 Stock"
        OpenFileDialog1.Filter = "Quaterly Result File of Peer_1|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            p1qr.Text = OpenFileDialog1.FileName
            up1qr = p1qr.Text
        Else
            up1qr = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Second peer's balance sheet, filling p2bs and up2bs. The Peer_2 handlers from here use the
    ''' p2 boxes and up2 variables.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Balance Sheet File of Peer_2 Stock"
        OpenFileDialog1.Filter = "Balance Sheet File Peer 2|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            p2bs.Text = OpenFileDialog1.FileName
            up2bs = p2bs.Text
        Else
            up2bs = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Second peer's profit and loss file, filling p2pl and up2pl.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open P & L File of Peer_2 Stock"
        OpenFileDialog1.Filter = "P & L File of Peer_2|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            p2pl.Text = OpenFileDialog1.FileName
            up2pl = p2pl.Text
        Else
            up2pl = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Second peer's cash flow file, filling p2cf and up2cf.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Cash Flow File of Peer_2 Stock"
        OpenFileDialog1.Filter = "Cash Flow File of Peer_2|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            p2cf.Text = OpenFileDialog1.FileName
            up2cf = p2cf.Text
        Else
            up2cf = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Second peer's ratio analysis file, filling p2ra and up2ra.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Ratio Analysis File of Peer_2 Stock"
        OpenFileDialog1.Filter = "Ratio Analysis File of Peer_2|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            p2ra.Text = OpenFileDialog1.FileName
            up2ra = p2ra.Text
        Else
            up2ra = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Second peer's quarterly result file, filling p2qr and up2qr.
    ''' </summary>
    Private Sub b13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b13.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Quaterly Result File of Peer_2 Stock"
        OpenFileDialog1.Filter = "Quaterly Result File of Peer_2|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            p2qr.Text = OpenFileDialog1.FileName
            up2qr = p2qr.Text
        Else
            up2qr = ""
            MsgBox("File not found", , "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()

    End Sub
    ''' <summary>
    ''' These handlers have empty bodies. Clicking Button17 or m13, or editing bs or pl, does
    ''' nothing beyond the control's default behaviour.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click

    End Sub

    Private Sub m13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m13.Click

    End Sub

    ''' <summary>
    ''' Typing a path into bs does not update ubs here. ubs changes only through Button1 or printy.
    ''' </summary>
    Private Sub bs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bs.TextChanged

    End Sub

    Private Sub pl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pl.TextChanged

    End Sub
End Class
