' Collects one page of labelled project details from paired controls, builds a text report in the
' shared string zzz and shows Report_Form modally, or reloads page_3.txt into zzz and shows it
' instead. Other buttons hide this form and show project_X or project_Z, or call save_work. The
' handlers share data only through variables declared outside this class, so zzz is filled before
' Report_Form opens.
Imports System.IO
Public Class project_Y

    Private Sub project_Y_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Add Project Details"

        fname.Text = "File Name : " & file_name
        ' Gives the day, the full month name and a four-digit year.
        fdate.Text = "Date : " & Format(Date.Today, "dd MMMM yyyy")

        ' Centres the group box: a form 800 wide with a group 600 wide gives Left 100. The Double
        ' from / is rounded when stored.
        gb1.Left = (Me.Width - gb1.Width) / 2
        gb1.Top = (Me.Height - gb1.Height) / 2
    End Sub


    Private Sub printy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printy.Click
        Dim ss, sc, sd, se, sf, sg, sh, si, sj, sl, sm, sn, so, sp, sq, sr, ss1, st, su, sv, sw, sx, sy, Sz, saa, sab, sac, sad, sae As String
        Dim dt As String

        ' lf is still empty when dt is built, so dt holds only the dashes with no line breaks
        ' after them. lf becomes CR LF further down.
        lf = ""

        dt = "------------------------------------------------------------------" & lf & lf

        ' Copies each control's text into variables declared outside this method, so the values
        ' outlive this click.
        ucb10 = cb10.Text
        ucb12 = cb12.Text
        ucb13 = cb13.Text
        ucb14 = cb14.Text
        ucb15 = cb15.Text
        ucb17 = cb17.Text
        ucb18 = cb18.Text
        ucb19 = cb19.Text
        ucb20 = cb20.Text
        ucb20x = cb20x.Text
        ucb20y = cb20y.Text
        ucb21 = cb21.Text
        ucb21x = cb21x.Text
        ucb22 = cb22.Text
        ucb6x = cb6x.Text
        ucb6y = cb6y.Text
        ucb36 = cb36.Text
        ucb37 = cb37.Text
        ucb38 = cb38.Text
        ucb39 = cb39.Text
        ucb30 = cb30.Text
        ucb31 = cb31.Text
        ucb32 = cb32.Text
        ucb15x = cb15x.Text
        ucb13x = cb13x.Text
        ucb15y = cb15y.Text
        ucb33 = cb33.Text
        ucb33x = cb33x.Text

        us1 = s1.Text
        us2 = s2.Text
        us3 = s3.Text
        us4 = s4.Text
        us5 = s5.Text
        us6 = s6.Text
        us7 = s7.Text
        us8 = s8.Text
        us9 = s9.Text
        us10 = s10.Text
        us11 = s11.Text
        us12 = s12.Text
        us13 = s13.Text
        us14 = s14.Text
        us15 = s15.Text
        us16 = s16.Text
        us17 = s17.Text
        us18 = s18.Text
        us19 = s19.Text
        us20 = s20.Text
        us21 = s21.Text
        us22 = s22.Text
        us23 = s23.Text
        us24 = s24.Text
        us25 = s25.Text
        us26 = s26.Text
        us27 = s27.Text
        us28 = s28.Text

        lf = Chr(13) & Chr(10)

        ss = "        Display / Print Stock Details : Page no. 3 of 5" & lf & lf

        ' Each entry joins a label from an s control to the value in its cb control with a colon
        ' and six spaces, then two CR LF pairs. For example, "Rate" and "10" give "Rate:      10"
        ' followed by a blank line. The variable names are out of order, and the concatenation
        ' below sets the output order.
        ss1 = us1 & ":      " & ucb10 & lf & lf
        sr = us2 & ":      " & ucb12 & lf & lf
        sac = us3 & ":      " & ucb13 & lf & lf
        st = us4 & ":      " & ucb14 & lf & lf
        su = us5 & ":      " & ucb15 & lf & lf
        sv = us6 & ":      " & ucb17 & lf & lf
        sx = us7 & ":      " & ucb18 & lf & lf
        sy = us8 & ":      " & ucb19 & lf & lf
        Sz = us9 & ":      " & ucb20 & lf & lf
        saa = us10 & ":      " & ucb20x & lf & lf
        sab = us11 & ":      " & ucb20y & lf & lf
        sc = us12 & ":      " & ucb21 & lf & lf
        sd = us13 & ":      " & ucb21x & lf & lf
        se = us14 & ":      " & ucb22 & lf & lf
        sf = us15 & ":      " & ucb6x & lf & lf
        sg = us16 & ":      " & ucb6y & lf & lf
        sh = us17 & ":      " & ucb36 & lf & lf
        si = us18 & ":      " & ucb37 & lf & lf
        sj = us19 & ":      " & ucb38 & lf & lf
        sl = us20 & ":      " & ucb39 & lf & lf
        sm = us21 & ":      " & ucb30 & lf & lf
        sn = us22 & ":      " & ucb31 & lf & lf
        so = us23 & ":      " & ucb32 & lf & lf
        sp = us24 & ":      " & ucb15x & lf & lf
        sq = us25 & ":      " & ucb13x & lf & lf
        sad = us26 & ":      " & ucb15y & lf & lf
        sw = us27 & ":      " & ucb33 & lf & lf
        sae = us28 & ":      " & ucb33x & lf & lf

        ' Output order is the title, the separator, one CR LF, then the 28 entries in s1 to s28
        ' order, then the separator again.
        zzz = ss & dt & lf & ss1 & sr & sac & st & su & sv & sx & sy & Sz & saa & sab & sc & sd & se

        zzz = zzz & sf & sg & sh & si & sj & sl & sm & sn & so & sp & sq & sad & sw & sae

        zzz = zzz & dt

        ' zzz is complete before the modal report opens.
        Report_Form.ShowDialog()
    End Sub

    Private Sub OK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        Me.Visible = False
        project_X.Visible = True

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Visible = False
        ' When project_Z closes, this form is enabled again but stays hidden.
        project_Z.ShowDialog()
        Me.Enabled = True
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        apppathx = System.IO.Directory.GetCurrentDirectory()

        Dim StreamR As StreamReader
        ' The path is built from appp, not from apppathx set above.
        Dim fs_name As String = appp & "\page_3.txt"
        Dim finfo As New System.IO.FileInfo(fs_name)
        Dim len As Single

        ' len keeps its default 0 when the file is missing, so a missing file and an empty file
        ' both show this message.
        If finfo.Exists Then
            len = finfo.Length
        End If
        Dim x As String

        If len = 0 Then
            MsgBox("File not Found", MsgBoxStyle.OkOnly, "File Deleted ? ")
        Else

            ' Clearing zzz stops earlier report text from being kept.
            zzz = ""
            Dim FILE_NAME As String = fs_name
            StreamR = File.OpenText(FILE_NAME)


            Do While StreamR.EndOfStream = False
                ' ReadLine drops line endings, so CR LF is added back and every line, including
                ' the last, ends with one.
                x = StreamR.ReadLine & Chr(13) & Chr(10)
                zzz = zzz & x
            Loop
            StreamR.Close()
            StreamR.Dispose()

            Report_Form.ShowDialog()

        End If

    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Call save_work()
        ' The message appears only after save_work returns without throwing.
        MsgBox("Your Work is Saved.", MsgBoxStyle.OkOnly, "Intrinsic Share Valuation")
    End Sub
End Class
