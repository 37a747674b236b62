' Loads one saved project record from the comma-separated file named by file_name into this form
' and four companion pages: project_X_edit, project_Y_Edit, project_Z_edit and project_ZZ_edit.
' Its 138 fields are split across them by fixed column position. Fifteen picker buttons let the
' user replace the paths of the main, first-peer and second-peer financial CSV files. Each choice
' is written both to its textbox and to a matching u-prefixed variable held outside this class.
' The next-page button runs a chain of external edit routines, hides this form and shows
' project_X_edit modally, while OK closes every page. Two report routines fill the shared string
' zzz and then show Report_Form modally, one from this form's fields and one from a saved
' page_1.txt.
Imports System.IO
Imports System.Windows
Imports System.Drawing.Text
Imports System.Math
Imports Microsoft.VisualBasic.FileIO.FileSystem
Public Class project_edit
    ''' <summary>
    ''' Runs clear_me before any reading, so every control starts from its cleared state and then
    ''' takes its value from the file. If the file has no rows, the loop below never runs and every
    ''' control keeps whatever clear_me left in it.
    ''' </summary>
    Private Sub project_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clear_me()
        ''''''''stock file Details 
        Me.Text = "Edit Project Details"
        ' file_name is shared state set before this form opens; the same value is both shown here
        ' and opened by the parser below.
        fname.Text = "File Name : " & file_name
        fdate.Text = "Date : " & Format(Date.Today, "dd MMMM yyyy")
        ' Centres gb1 using the form's outer Width and Height. CInt rounds halves to even, so a
        ' form 801 wide with a 600-wide group box gives (801-600)/2 = 100.5, which becomes 100.
        gb1.Left = CInt((Me.Width - gb1.Width) / 2)
        gb1.Top = CInt((Me.Height - gb1.Height) / 2)
        Dim currentRow As String()
        Dim delimiters As String()
        ' The parser opens file_name immediately, so a missing or locked file throws here, before
        ' the Try block, and the exception leaves Load with no reader left to close.
        Dim MyReader As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        ' Only commas split fields. TextFieldParser honours double-quoted fields by default, so a
        ' quoted path containing a comma still arrives as one field.
        delimiters = {","}
        MyReader.Delimiters = delimiters
        Try
        ' Each row overwrites every control, so with several rows the last one decides what is
        ' shown. A row with fewer than 138 fields throws IndexOutOfRangeException part way
        ' through, leaving earlier controls already set, and the Finally still runs.
        While MyReader.EndOfData = False
            currentRow = MyReader.ReadFields
            ' Columns 0 to 26 belong to this form: twelve project fields, then the five main-stock
            ' paths (bs, pl, cf, ra, qr), then five for the first peer and five for the second, in
            ' the same bs, pl, cf, ra, qr order.
            cbw.Text = currentRow(0)
            cbx.Text = currentRow(1)
            cby.Text = currentRow(2)
            cb61.Text = currentRow(3)
            cbz.Text = currentRow(4)
            cb2.Text = currentRow(5)
            cb3.Text = currentRow(6)
            cb11.Text = currentRow(7)
            cb1.Text = currentRow(8)
            cb29.Text = currentRow(9)
            cb65.Text = currentRow(10)
            cb66.Text = currentRow(11)
            bs.Text = currentRow(12)
            pl.Text = currentRow(13)
            cf.Text = currentRow(14)
            ra.Text = currentRow(15)
            qr.Text = currentRow(16)
            p1bs.Text = currentRow(17)
            p1pl.Text = currentRow(18)
            p1cf.Text = currentRow(19)
            p1ra.Text = currentRow(20)
            p1qr.Text = currentRow(21)
            p2bs.Text = currentRow(22)
            p2pl.Text = currentRow(23)
            p2cf.Text = currentRow(24)
            p2ra.Text = currentRow(25)
            p2qr.Text = currentRow(26)

            ' Columns 27 to 51 go to project_X_edit through its default form instance, which
            ' Visual Basic creates on first access, so that page already holds its values before
            ' Button11 shows it.
            project_X_edit.cb36x.Text = currentRow(27)
            project_X_edit.cb68.Text = currentRow(28)
            project_X_edit.cb1x.Text = currentRow(29)
            project_X_edit.cb1y.Text = currentRow(30)
            project_X_edit.hp1.Text = currentRow(31)
            project_X_edit.lp1.Text = currentRow(32)
            project_X_edit.hp2.Text = currentRow(33)
            project_X_edit.lp2.Text = currentRow(34)
            project_X_edit.hp3.Text = currentRow(35)
            project_X_edit.lp3.Text = currentRow(36)
            project_X_edit.hp4.Text = currentRow(37)
            project_X_edit.lp4.Text = currentRow(38)
            project_X_edit.t1.Text = currentRow(39)
            project_X_edit.t2.Text = currentRow(40)
            project_X_edit.t3.Text = currentRow(41)
            project_X_edit.t4.Text = currentRow(42)
            project_X_edit.t5.Text = currentRow(43)
            project_X_edit.t6.Text = currentRow(44)
            project_X_edit.t7.Text = currentRow(45)
            project_X_edit.t8.Text = currentRow(46)
            project_X_edit.t9.Text = currentRow(47)
            project_X_edit.cb60.Text = currentRow(48)
            project_X_edit.cb52.Text = currentRow(49)
            project_X_edit.xp1.Text = currentRow(50)
            project_X_edit.xp2.Text = currentRow(51)
            ' Columns 52 to 79 belong to project_Y_Edit. The order of these assignments, not the
            ' control names, defines the column layout, so a new field must be appended after
            ' index 137 or every later index shifts.
            project_Y_Edit.cb10.Text = currentRow(52)
            project_Y_Edit.cb12.Text = currentRow(53)
            project_Y_Edit.cb13.Text = currentRow(54)
            project_Y_Edit.cb14.Text = currentRow(55)
            project_Y_Edit.cb15.Text = currentRow(56)
            project_Y_Edit.cb17.Text = currentRow(57)
            project_Y_Edit.cb18.Text = currentRow(58)
            project_Y_Edit.cb19.Text = currentRow(59)
            project_Y_Edit.cb20.Text = currentRow(60)
            project_Y_Edit.cb20x.Text = currentRow(61)
            project_Y_Edit.cb20y.Text = currentRow(62)
            project_Y_Edit.cb21.Text = currentRow(63)
            project_Y_Edit.cb21x.Text = currentRow(64)
            project_Y_Edit.cb22.Text = currentRow(65)
            project_Y_Edit.cb6x.Text = currentRow(66)
            project_Y_Edit.cb6y.Text = currentRow(67)
            project_Y_Edit.cb36.Text = currentRow(68)
            project_Y_Edit.cb37.Text = currentRow(69)
            project_Y_Edit.cb38.Text = currentRow(70)
            project_Y_Edit.cb39.Text = currentRow(71)
            project_Y_Edit.cb30.Text = currentRow(72)
            project_Y_Edit.cb31.Text = currentRow(73)
            project_Y_Edit.cb32.Text = currentRow(74)
            project_Y_Edit.cb15x.Text = currentRow(75)
            project_Y_Edit.cb13x.Text = currentRow(76)
            project_Y_Edit.cb15y.Text = currentRow(77)
            project_Y_Edit.cb33.Text = currentRow(78)
            project_Y_Edit.cb33x.Text = currentRow(79)
            ' Columns 80 to 108 belong to project_Z_edit, twenty-nine fields in the order written
            ' here.
            project_Z_edit.cb34.Text = currentRow(80)
            project_Z_edit.cb35.Text = currentRow(81)
            project_Z_edit.cb40.Text = currentRow(82)
            project_Z_edit.cb41.Text = currentRow(83)
            project_Z_edit.cb42.Text = currentRow(84)
            project_Z_edit.cb43.Text = currentRow(85)
            project_Z_edit.cb43x.Text = currentRow(86)
            project_Z_edit.cb58.Text = currentRow(87)
            project_Z_edit.cb44.Text = currentRow(88)
            project_Z_edit.cb46.Text = currentRow(89)
            project_Z_edit.cb47.Text = currentRow(90)
            project_Z_edit.cb57.Text = currentRow(91)
            project_Z_edit.cb48.Text = currentRow(92)
            project_Z_edit.cb50.Text = currentRow(93)
            project_Z_edit.cb49.Text = currentRow(94)
            project_Z_edit.cb51.Text = currentRow(95)
            project_Z_edit.cb67.Text = currentRow(96)
            project_Z_edit.cb30x.Text = currentRow(97)
            project_Z_edit.cb15z.Text = currentRow(98)
            project_Z_edit.cb20z.Text = currentRow(99)
            project_Z_edit.cb69.Text = currentRow(100)
            project_Z_edit.cb70.Text = currentRow(101)
            project_Z_edit.cb8y.Text = currentRow(102)
            project_Z_edit.cb53.Text = currentRow(103)
            project_Z_edit.cb21y.Text = currentRow(104)
            project_Z_edit.cb59.Text = currentRow(105)
            project_Z_edit.cb73.Text = currentRow(106)
            project_Z_edit.cb62.Text = currentRow(107)
            project_Z_edit.cb63.Text = currentRow(108)
            ' Columns 109 to 137 belong to project_ZZ_edit; index 137 is the highest one read, so
            ' each row needs at least 138 fields.
            project_ZZ_edit.cb4.Text = currentRow(109)
            project_ZZ_edit.cb5.Text = currentRow(110)
            project_ZZ_edit.cb6.Text = currentRow(111)
            project_ZZ_edit.cb7.Text = currentRow(112)
            project_ZZ_edit.cb8.Text = currentRow(113)
            project_ZZ_edit.cb8x.Text = currentRow(114)
            project_ZZ_edit.cb9.Text = currentRow(115)
            project_ZZ_edit.cb64.Text = currentRow(116)
            project_ZZ_edit.bva.Text = currentRow(117)
            project_ZZ_edit.itr.Text = currentRow(118)
            project_ZZ_edit.cb24.Text = currentRow(119)
            project_ZZ_edit.cb56.Text = currentRow(120)
            project_ZZ_edit.cb26.Text = currentRow(121)
            project_ZZ_edit.cb27.Text = currentRow(122)
            project_ZZ_edit.cb28.Text = currentRow(123)
            project_ZZ_edit.cb45.Text = currentRow(124)
            project_ZZ_edit.cb71.Text = currentRow(125)
            project_ZZ_edit.cb54.Text = currentRow(126)
            project_ZZ_edit.cb55.Text = currentRow(127)
            project_ZZ_edit.cb25.Text = currentRow(128)
            project_ZZ_edit.cb40x.Text = currentRow(129)
            project_ZZ_edit.cb72.Text = currentRow(130)
            project_ZZ_edit.cb16.Text = currentRow(131)
            project_ZZ_edit.cb23.Text = currentRow(132)
            project_ZZ_edit.cb74.Text = currentRow(133)
            project_ZZ_edit.cb75.Text = currentRow(134)
            project_ZZ_edit.cb76.Text = currentRow(135)
            project_ZZ_edit.xp3.Text = currentRow(136)
            project_ZZ_edit.xp4.Text = currentRow(137)
        End While
        Finally
        ' Closes and disposes the parser whether the loop finished or threw, releasing the file
        ' handle before the form is shown.
        MyReader.Close()
        MyReader.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Ends the whole edit session by closing and disposing this form and each companion page. The
    ''' IsDisposed checks skip any page that has already been disposed, so such a page is not closed
    ''' again.
    ''' </summary>
    Private Sub OK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        Me.Refresh()
        If Not Me.IsDisposed Then
            Me.Close()
            Me.Dispose()
        End If
        ' The companion pages are default instances shared with the load code above, so closing
        ' them here discards the values that were loaded into them.
        If Not project_X_edit.IsDisposed Then
            project_X_edit.Close()
            project_X_edit.Dispose()
        End If
        If Not project_Y_Edit.IsDisposed Then
            project_Y_Edit.Close()
            project_Y_Edit.Dispose()
        End If
        If Not project_Z_edit.IsDisposed Then
            project_Z_edit.Close()
            project_Z_edit.Dispose()
        End If
        If Not project_ZZ_edit.IsDisposed Then
            project_ZZ_edit.Close()
            project_ZZ_edit.Dispose()
        End If

        Me.Refresh()
        Me.Close()
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' Moves to the next page. The ten edit routines run first, in this fixed order, before this
    ''' form is hidden; ShowDialog then blocks here until project_X_edit closes.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Refresh()
        para_edit()
        bs_main_edit()
        PL_main_edit()
        RA_Main_edit()
        cf_main_edit()
        qr_main_edit()
        PL_sec_edit()
        QR_Sec_edit()
        bs_sec_edit()
        RA_SEC_edit()
        ' Hiding rather than closing keeps this form's controls and their values alive while the X
        ' page is open modally.
        Me.Visible = False
        project_X_edit.ShowDialog()
        ' Mono leaves this hidden page disabled when the dialog closes, so BACK would show it dead.
        Me.Enabled = True

    End Sub
    ''' <summary>
    ''' Builds page 1 of a five-page text report from this form's values into the shared string zzz,
    ''' then shows Report_Form modally once zzz is complete.
    ''' </summary>
    Private Sub printy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' lf is empty while ypage1 is built, so the dashed rule carries no line breaks of its own.
        ' lf becomes vbCrLf before the body lines, and the rule is followed by an explicit lf
        ' where it is first used.
        lf = ""
        Dim vvv As String
        Dim ypage1 As String = "------------------------------------------------------------------" & lf & lf
        ' Copies each control into its shared u-prefixed variable, the same variables the picker
        ' buttons set, so the report reflects what is on screen when it is built.
        ucbw = (cbw.Text)
        ucbx = (cbx.Text)
        ucby = (cby.Text)
        ucb61 = (cb61.Text)
        ucbz = (cbz.Text)
        ucb2 = (cb2.Text)
        ucb3 = (cb3.Text)
        ucb11 = (cb11.Text)
        ucb1 = (cb1.Text)
        ucb29 = (cb29.Text)
        ucb65 = (cb65.Text)
        ucb36x = (cb66.Text)
        ubs = (bs.Text)
        upl = (pl.Text)
        ucf = (cf.Text)
        ura = (ra.Text)
        uqr = (qr.Text)
        up1bs = (p1bs.Text)
        up1pl = (p1pl.Text)
        up1cf = (p1cf.Text)
        up1ra = (p1ra.Text)
        up1qr = (p1qr.Text)
        up2bs = (p2bs.Text)
        up2pl = (p2pl.Text)
        up2cf = (p2cf.Text)
        up2ra = (p2ra.Text)
        up2qr = (p2qr.Text)

        ' The m labels supply the captions, so each report line pairs the caption from one label
        ' with the value copied above.
        um1 = (m1.Text)
        um2 = (m2.Text)
        um3 = (m3.Text)
        um4 = (m4.Text)
        um5 = (m5.Text)
        um6 = (m6.Text)
        um7 = (m7.Text)
        um8 = (m8.Text)
        um9 = (m9.Text)
        um10 = (m10.Text)
        um11 = (m11.Text)
        um12 = (m12.Text)
        um13 = (m13.Text)
        um14 = (m14.Text)
        um15 = (m15.Text)
        um16 = (m16.Text)
        um17 = (m17.Text)
        um18 = (m18.Text)
        um19 = (m19.Text)
        um20 = (m20.Text)
        um21 = (m21.Text)
        um22 = (m22.Text)
        um23 = (m23.Text)
        um24 = (m24.Text)
        um25 = (m25.Text)
        um26 = (m26.Text)
        um27 = (m27.Text)
        um5x = (m5x.Text)
        um6x = (m6x.Text)
        um7x = (m7x.Text)
        um8x = (m8x.Text)

        lf = vbCrLf
        vvv = "        Display / Print Stock Details : Page no. 1 of 5" & lf & lf
        ' Each line is a caption, a colon, six spaces and the value, followed by a blank line.
        ' With um1 = "A" and ucbw = "B", it reads A:      B followed by two CRLFs.
        Dim ua As String = um1 & ":      " & ucbw & lf & lf
        Dim ub As String = um2 & ":      " & ucbx & lf & lf
        Dim uc As String = um3 & ":      " & ucby & lf & lf
        Dim ud As String = um4 & ":      " & ucb61 & lf & lf
        ' The four rows for um5 to um8 join two captions, the base label and its x variant, with a
        ' single space, and use a doubled colon separator before the value.
        Dim ue As String = um5 & " " & um5x & ":      :      " & ucbz & lf & lf
        Dim uf As String = um6 & " " & um6x & ":      :      " & ucb2 & lf & lf
        Dim ug As String = um7 & " " & um7x & ":      :      " & ucb3 & lf & lf
        Dim uh As String = um8 & " " & um8x & ":      :      " & ucb11 & lf & lf
        Dim ui As String = um9 & ":      " & ucb1 & lf & lf
        Dim uj As String = um10 & ":      " & ucb29 & lf & lf
        Dim uk As String = um11 & ":      " & ucb65 & lf & lf
        Dim ul As String = um12 & ":      " & ucb36x & lf & lf
        Dim um As String = um13 & ":      " & ubs & lf & lf
        Dim un As String = um14 & ":      " & upl & lf & lf
        Dim uo As String = um15 & ":      " & ucf & lf & lf
        Dim up As String = um16 & ":      " & ura & lf & lf
        Dim uq As String = um17 & ":      " & uqr & lf & lf
        Dim ur As String = um18 & ":      " & up1bs & lf & lf
        Dim us As String = um19 & ":      " & up1pl & lf & lf
        Dim ut As String = um20 & ":      " & up1cf & lf & lf
        Dim uu As String = um21 & ":      " & up1ra & lf & lf
        Dim uv As String = um22 & ":      " & up1qr & lf & lf
        Dim uw As String = um23 & ":      " & up2bs & lf & lf
        Dim ux As String = um24 & ":      " & up2pl & lf & lf
        Dim uy As String = um25 & ":      " & up2cf & lf & lf
        Dim uz As String = um26 & ":      " & up2ra & lf & lf
        Dim vv As String = um27 & ":      " & up2qr & lf & lf

        ' zzz is assembled in three statements: the title and rule, then the 27 caption lines from
        ' ua to vv, and finally a closing rule with no break after it.
        zzz = vvv & ypage1 & lf & ua & ub & uc & ud & ue & uf & ug & uh & ui & uj & uk & ul & um & un
        zzz = zzz & uo & up & uq & ur & us & ut & uu & uv & uw & ux & uy & uz & vv
        zzz = zzz & ypage1
        Report_Form.ShowDialog()
    End Sub
    ''' <summary>
    ''' Shows a saved page_1.txt from the folder held in appp. A missing file and a zero-byte file
    ''' both leave sizex at 0 and produce the same message, so nothing is read in either case.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        apppathx = IO.Directory.GetCurrentDirectory()
        Dim fn As String = appp & "\" & "page_1.txt"
        Dim fnx As New System.IO.FileInfo(fn)
        ' FileInfo.Length is converted to Single here, and only the test against zero uses the
        ' result.
        Dim sizex As Single = 0
        If fnx.Exists Then sizex = fnx.Length
        If sizex = 0 Then
            MsgBox("File not Found", MsgBoxStyle.OkOnly, "File Deleted ? ")
            Exit Sub
        End If

        ' zzz is cleared first so no earlier report text carries over. Every line read is
        ' re-terminated with vbNewLine, so the text ends up with CRLF endings whatever the file
        ' held, and a non-empty file always ends with one.
        zzz = ""
        Dim sr As System.IO.StreamReader = System.IO.File.OpenText(fn)
        Dim fx As String
        While sr.EndOfStream = False
            fx = sr.ReadLine() & vbNewLine
            zzz = zzz & fx
        End While
        ' The reader is closed before the modal dialog opens, so page_1.txt is not held open while
        ' the report is on screen.
        sr.Close()
        sr.Dispose()
        Report_Form.ShowDialog()

    End Sub
    ''' <summary>
    ''' Picks the main stock's balance sheet CSV. The fourteen other picker handlers below follow
    ''' the same pattern, changing only the title, the filter label and the target pair of textbox
    ''' and shared variable.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Balance Sheet File of Main Stock"
        OpenFileDialog1.Filter = "Balance Sheet File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        ' Clearing FileName stops the previous pick, made through any handler sharing
        ' OpenFileDialog1, from being offered as the default.
        OpenFileDialog1.FileName = ""
        ' Any result other than Cancel counts as a choice. OpenFileDialog returns OK or Cancel, so
        ' on OK both the textbox and ubs receive the chosen path.
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            bs.Text = OpenFileDialog1.FileName
            ubs = bs.Text
        Else
            ubs = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            ' Exit Sub skips the Dispose below, so the dialog component is disposed only after a
            ' successful pick.
            Exit Sub
        End If
        ' Each handler sets Title, Filter, FilterIndex and FileName again before showing the
        ' dialog, so no handler depends on settings left by another.
        OpenFileDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same pattern for the main stock's P &amp; L CSV, filling pl and upl, or clearing upl on
    ''' Cancel.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open P & L File of Main Stock"
        OpenFileDialog1.Filter = "P & L File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            pl.Text = OpenFileDialog1.FileName
            upl = pl.Text
        Else
            upl = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same pattern for the main stock's cash flow CSV, filling cf and ucf.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Cash Flow File of Main Stock"
        OpenFileDialog1.Filter = "Cash Flow File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            cf.Text = OpenFileDialog1.FileName
            ucf = cf.Text
        Else
            ucf = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same pattern for the main stock's ratio analysis CSV, filling ra and ura.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Ratio Analysis File of Main Stock"
        OpenFileDialog1.Filter = "Ratio Analysis File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            ra.Text = OpenFileDialog1.FileName
            ura = ra.Text
        Else
            ura = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Same pattern for the main stock's quarterly result CSV, filling qr and uqr.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Quaterly Result File of Main Stock"
        OpenFileDialog1.Filter = "Quaterly Result File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            qr.Text = OpenFileDialog1.FileName
            uqr = qr.Text
        Else
            uqr = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' The first-peer block (Button2, then Button7 to Button10) fills the p1 textboxes and their
    ''' up1 variables in the order bs, pl, cf, ra, qr.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Balance Sheet File of Peer_1 Stock"
        OpenFileDialog1.Filter = "Balance Sheet File Peer 1|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            p1bs.Text = OpenFileDialog1.FileName
            up1bs = p1bs.Text
        Else
            up1bs = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open P & L File of Peer_1 Stock"
        OpenFileDialog1.Filter = "P & L File of Peer_1|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            p1pl.Text = OpenFileDialog1.FileName
            up1pl = p1pl.Text
        Else
            up1pl = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Cash Flow File of Peer_1 Stock"
        OpenFileDialog1.Filter = "Cash Flow File of Peer_1|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            p1cf.Text = OpenFileDialog1.FileName
            up1cf = p1cf.Text
        Else
            up1cf = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Ratio Analysis File of Peer_1 Stock"
        OpenFileDialog1.Filter = "Ratio Analysis File of Peer_1|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            p1ra.Text = OpenFileDialog1.FileName
            up1ra = p1ra.Text
        Else
            up1ra = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Quaterly Result File of Peer_1 Stock"
        OpenFileDialog1.Filter = "Quaterly Result File of Peer_1|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            p1qr.Text = OpenFileDialog1.FileName
            up1qr = p1qr.Text
        Else
            up1qr = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' The second-peer block (Button15, Button14, Button13, Button12 and b13) fills the p2
    ''' textboxes and their up2 variables in the same bs, pl, cf, ra, qr order.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Balance Sheet File of Peer_2 Stock"
        OpenFileDialog1.Filter = "Balance Sheet File Peer 2|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            p2bs.Text = OpenFileDialog1.FileName
            up2bs = p2bs.Text
        Else
            up2bs = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open P & L File of Peer_2 Stock"
        OpenFileDialog1.Filter = "P & L File of Peer_2|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            p2pl.Text = OpenFileDialog1.FileName
            up2pl = p2pl.Text
        Else
            up2pl = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Cash Flow File of Peer_2 Stock"
        OpenFileDialog1.Filter = "Cash Flow File of Peer_2|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            p2cf.Text = OpenFileDialog1.FileName
            up2cf = p2cf.Text
        Else
            up2cf = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Ratio Analysis File of Peer_2 Stock"
        OpenFileDialog1.Filter = "Ratio Analysis File of Peer_2|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            p2ra.Text = OpenFileDialog1.FileName
            up2ra = p2ra.Text
        Else
            up2ra = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Last picker, for the second peer's quarterly result CSV; on Cancel up2qr is cleared while
    ''' p2qr keeps its loaded text.
    ''' </summary>
    Private Sub b13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b13.Click
        Me.Invalidate()
        OpenFileDialog1.Title = "Open Quaterly Result File of Peer_2 Stock"
        OpenFileDialog1.Filter = "Quaterly Result File of Peer_2|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            p2qr.Text = OpenFileDialog1.FileName
            up2qr = p2qr.Text
        Else
            up2qr = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Create New Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
    End Sub
    Private Sub Button17_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
End Class
