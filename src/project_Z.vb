''' <summary>
''' A form for one page of project details that turns what the user entered into report text,
''' reached from project_Y and leading on to project_ZZ. On load it shows the file name and today's
''' date and centres gb1 in the window. The print handler copies each caption and entry into the
''' u-prefixed variables, joins them into zzz, and opens Report_Form. The OK handler clears a9 to
''' a32 and goes back to project_Y. Further buttons load help text from page_4.txt into zzz, move on
''' to project_ZZ, or call save_work.
''' </summary>
Public Class project_Z

    Private Sub project_Z_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Add Project Details"

        fname.Text = "File Name : " & file_name
        fdate.Text = "Date : " & Format(Date.Today(), "dd MMMM yyyy")
        ' Centring uses half the spare space on each axis; for example, a 900-wide form and a
        ' 600-wide box put the box at Left 150.
        gb1.Left = (Me.Width - gb1.Width) / 2
        gb1.Top = (Me.Height - gb1.Height) / 2
    End Sub

    Private Sub printy_Click(sender As System.Object, e As System.EventArgs) Handles printy.Click
        ' lf is empty while the dashed line is built, so the separator carries no line breaks of
        ' its own.
        lf = ""
        Dim line As String = "------------------------------------------------------------------" & lf & lf
        ' Each entry's text is copied into its u-prefixed variable before the report is built; the
        ' rows below read these variables, not the controls.
        ucb34 = cb34.Text
        ucb35 = cb35.Text
        ucb40 = cb40.Text
        ucb41 = cb41.Text
        ucb42 = cb42.Text
        ucb43 = cb43.Text
        ucb43x = cb43x.Text
        ucb58 = cb58.Text
        ucb44 = cb44.Text
        ucb46 = cb46.Text
        ucb47 = cb47.Text
        ucb57 = cb57.Text
        ucb48 = cb48.Text
        ucb50 = cb50.Text
        ucb49 = cb49.Text
        ucb51 = cb51.Text
        ucb67 = cb67.Text
        ucb30x = cb30x.Text
        ucb15z = cb15z.Text
        ucb20z = cb20z.Text
        ucb69 = cb69.Text
        ucb70 = cb70.Text
        ucb8y = cb8y.Text
        ucb53 = cb53.Text
        ucb21y = cb21y.Text
        ucb59 = cb59.Text
        ucb61 = cb73.Text
        ucb62 = cb62.Text
        ucb63 = cb63.Text

        ' These captions are paired with the entries above by position: ub1 with ucb34, ub2 with
        ' ucb35, and so on to ub29 with ucb63.
        ub1 = b1.Text
        ub2 = b2.Text
        ub3 = b3.Text
        ub4 = b4.Text
        ub5 = b5.Text
        ub6 = b6.Text
        ub7 = b7.Text
        ub8 = b8.Text
        ub9 = b9.Text
        ub10 = b10.Text
        ub11 = b11.Text
        ub12 = b12.Text
        ub13 = b13.Text
        ub14 = b14.Text
        ub15 = b15.Text
        ub16 = b16.Text
        ub17 = b17.Text
        ub18 = b18.Text
        ub19 = b19.Text
        ub20 = b20.Text
        ub21 = b21.Text
        ub22 = b22.Text
        ub23 = b23.Text
        ub24 = b24.Text
        ub25 = b25.Text
        ub26 = b26.Text
        ub27 = b27.Text
        ub28 = b28.Text
        ub29 = b29.Text

        ' From here lf is a real line break, so each row ends with a blank line.
        lf = vbCrLf
        Dim HEAD44 As String = "        Display / Print Stock Details : Page no. 4 of 5" + lf + lf
        ' Each row is caption, colon, six spaces and value; for example, caption "Cost" and value
        ' "500" give "Cost:      500" followed by two CRLFs.
        Dim col34 As String = ub1 & ":      " & ucb34 & lf & lf
        Dim col35 As String = ub2 & ":      " & ucb35 & lf & lf
        Dim col40 As String = ub3 & ":      " & ucb40 & lf & lf
        Dim col41 As String = ub4 & ":      " & ucb41 & lf & lf
        Dim col42 As String = ub5 & ":      " & ucb42 & lf & lf
        Dim col43 As String = ub6 & ":      " & ucb43 & lf & lf
        Dim col43x As String = ub7 & ":      " & ucb43x & lf & lf
        Dim col58 As String = ub8 & ":      " & ucb58 & lf & lf
        Dim col44 As String = ub9 & ":      " & ucb44 & lf & lf
        Dim col46 As String = ub10 & ":      " & ucb46 & lf & lf
        Dim col47 As String = ub11 & ":      " & ucb47 & lf & lf
        Dim col57 As String = ub12 & ":      " & ucb57 & lf & lf
        Dim col48 As String = ub13 & ":      " & ucb48 & lf & lf
        Dim col50 As String = ub14 & ":      " & ucb50 & lf & lf
        Dim col49 As String = ub15 & ":      " & ucb49 & lf & lf
        Dim col51 As String = ub16 & ":      " & ucb51 & lf & lf
        Dim col67 As String = ub17 & ":      " & ucb67 & lf & lf
        Dim col30x As String = ub18 & ":      " & ucb30x & lf & lf
        Dim col15z As String = ub19 & ":      " & ucb15z & lf & lf
        Dim col20z As String = ub20 & ":      " & ucb20z & lf & lf
        Dim col69 As String = ub21 & ":      " & ucb69 & lf & lf
        Dim col70 As String = ub22 & ":      " & ucb70 & lf & lf
        Dim col8y As String = ub23 & ":      " & ucb8y & lf & lf
        Dim col53 As String = ub24 & ":      " & ucb53 & lf & lf
        Dim col21y As String = ub25 & ":      " & ucb21y & lf & lf
        Dim col59 As String = ub26 & ":      " & ucb59 & lf & lf
        Dim col61 As String = ub27 & ":      " & ucb61 & lf & lf
        Dim col62 As String = ub28 & ":      " & ucb62 & lf & lf
        Dim col63 As String = ub29 & ":      " & ucb63 & lf & lf
        ' The rows are appended in the same order as the b1 to b29 captions, not in the numeric
        ' order of the cb suffixes.
        zzz = HEAD44 & line & lf & col34 & col35 & col40 & col41 & col42 & col43 & col43x & col58 & col44 & col46 & col47 & col57 & col48 & col50
        zzz = zzz & col49 & col51 & col67 & col30x & col15z & col20z & col69 & col70 & col8y & col53 & col21y & col59 & col61 & col62 & col63
        zzz = zzz & line
        ' The dialog opens only after zzz holds the full text, and this handler waits until the
        ' dialog closes.
        Report_Form.ShowDialog()

    End Sub

    Private Sub OK_Click_1(sender As System.Object, e As System.EventArgs) Handles OK.Click
        ' a9 through a32 are emptied before leaving, so the next pass starts from blank values.
        a9 = ""
        a10 = ""
        a11 = ""
        a12 = ""
        a13 = ""
        a14 = ""
        a15 = ""
        a16 = ""
        a17 = ""
        a18 = ""
        a19 = ""
        a20 = ""
        a21 = ""
        a22 = ""
        a23 = ""
        a24 = ""
        a25 = ""
        a26 = ""
        a27 = ""
        a28 = ""
        a29 = ""
        a30 = ""
        a31 = ""
        a32 = ""

        ' The form is hidden rather than closed, so its entries are still there if it is shown
        ' again.
        Me.Visible = False
        project_Y.Visible = True
    End Sub

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        Me.Visible = False
        ' ShowDialog blocks until project_ZZ closes; afterwards this form is enabled but stays
        ' hidden.
        project_ZZ.ShowDialog()
        Me.Enabled = True
    End Sub

    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button16.Click
        apppathx = System.IO.Directory.GetCurrentDirectory()
        Dim helpFile As String = appp & "\page_4.txt"
        Dim TextLine As String = ""
        Dim objReader As System.IO.FileInfo = New System.IO.FileInfo(helpFile)
        ' A missing file gives length 0, so an empty file gets the same "not found" message.
        Dim fsize As Single = If(objReader.Exists, objReader.Length, 0)
        If fsize = 0 Then
            MsgBox("File not Found", , "File Deleted ? ")

        Else
            ' Each line read is added back with CRLF, so the text always ends with a line break
            ' whatever endings the file used.
            zzz = ""
            Dim objReader2 As System.IO.StreamReader
            objReader2 = IO.File.OpenText(helpFile)
            Do While objReader2.EndOfStream = False
                Dim y As String
                y = objReader2.ReadLine
                TextLine = y & vbCrLf
                zzz = zzz + TextLine
            Loop
            ' The reader is closed before the dialog opens, so the file is not held open while the
            ' text is shown.
            objReader2.Close()
            objReader2.Dispose()
            Report_Form.ShowDialog()

        End If

    End Sub

    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        ' The confirmation appears whenever save_work returns, since no result from it is checked.
        save_work()
        MsgBox("Your Work is Saved.", , "Intrinsic Share Valuation")


    End Sub
End Class
