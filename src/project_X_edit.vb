''' <summary>
''' A form for one page of project details. On load it shows the file name and today's date and
''' centers the group box. The print handler copies the page's captions and values into variables
''' declared outside the method. It pairs each caption with its value as "caption:      value" plus
''' two line breaks, then joins the pairs in zzz between separator lines before showing Report_Form
''' modally. Another button refills zzz from page_2.txt and shows the same form, while the rest
''' switch to project_edit or project_Y_Edit or call save_work_edit.
''' </summary>
Public Class project_X_edit

    Private Sub project_X_edit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "Add Project Details"
        fname.Text = "File Name : " & file_name
        fdate.Text = "Date : " & Format(Date.Today, "dd MMMM yyyy")
        ' Left and Top take the Double from "/" rounded to even, so a width of 801 with a 600-wide
        ' box gives 100.5, stored as 100.
        gb1.Left = (Me.Width - gb1.Width) / 2
        gb1.Top = (Me.Height - gb1.Height) / 2
    End Sub
    Private Sub printy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' lf is empty while s is built, so the separator holds only dashes with no line breaks of
        ' its own.
        lf = ""
        Dim tx1, txn2, s, tx, tx11, tx22 As String

        s = "------------------------------------------------------------------" & lf & lf

        unx = nx.Text
        un1 = n1.Text
        un2 = n2.Text
        un3 = n3.Text
        un4 = n4.Text
        un5 = n5.Text
        un6 = n6.Text
        un7 = n7.Text
        un8 = n8.Text
        un9 = n9.Text
        un10 = n10.Text
        un11 = n11.Text
        un12 = n12.Text
        un13 = n13.Text
        un14 = n14.Text
        un15 = n15.Text
        un16 = n16.Text
        un17 = n17.Text
        un18 = n18.Text
        un19 = n19.Text
        un20 = n20.Text
        un21 = n21.Text
        un22 = n22.Text

        usp1 = sp1.Text
        usp2 = sp2.Text
        ucb36x = cb36x.Text
        ucb68 = cb68.Text
        ucb1x = cb1x.Text

        ucb1y = cb1y.Text

        uhp1 = hp1.Text
        ulp1 = lp1.Text
        uhp2 = hp2.Text

        ulp2 = lp2.Text
        uhp3 = hp3.Text
        ulp3 = lp3.Text
        uhp4 = hp4.Text
        ulp4 = lp4.Text
        ut1 = t1.Text
        ut2 = t2.Text
        ut3 = t3.Text
        ut4 = t4.Text
        ut5 = t5.Text
        ut6 = t6.Text
        ut7 = t7.Text
        ut8 = t8.Text
        ut9 = t9.Text
        ucb60 = cb60.Text
        ucb52 = cb52.Text
        uxp1 = xp1.Text
        uxp2 = xp2.Text

        ' From here on, each pair ends in a blank line because lf is appended twice as vbCrLf.
        lf = vbCrLf
        txn2 = "        Display / Print Stock Details : Page no. 2 of 5" & lf & lf

        tx11 = unx & ":      " & ucb36x & lf & lf
        tx1 = un1 & ":      " & ucb68 & lf & lf
        tx = un2 & ":      " & ucb1x & lf & lf
        tx22 = un3 & ":      " & ucb1y & lf & lf
        Dim hh1, hh2, hh3, hh4, hh5, hh6, hh7, hh8, hh9, hh10, hh11, hh12, hh13, hh14, hh15, hh16, hh17, hh18, hh19, hh20, hh21, hh22 As String
        hh1 = un4 & ":      " & uhp1 & lf & lf
        hh2 = un5 & ":      " & ulp1 & lf & lf
        hh3 = un6 & ":      " & uhp2 & lf & lf
        hh4 = un7 & ":      " & ulp2 & lf & lf
        hh5 = un8 & ":      " & uhp3 & lf & lf
        hh6 = un9 & ":      " & ulp3 & lf & lf
        hh7 = un10 & ":      " & uhp4 & lf & lf
        hh8 = un11 & ":      " & ulp4 & lf & lf
        hh9 = un12 & ":      " & ut1 & lf & lf
        hh10 = un13 & ":      " & ut2 & lf & lf
        hh11 = un14 & ":      " & ut3 & lf & lf
        hh12 = un15 & ":      " & ut4 & lf & lf
        hh13 = un16 & ":      " & ut5 & lf & lf
        hh14 = un17 & ":      " & ut6 & lf & lf
        hh15 = un18 & ":      " & ut7 & lf & lf
        hh16 = un19 & ":      " & ut8 & lf & lf
        hh17 = un20 & ":      " & ut9 & lf & lf
        hh18 = un21 & ":      " & ucb60 & lf & lf
        hh19 = un22 & ":      " & ucb52 & lf & lf
        hh20 = usp1 & ":      " & uxp1 & lf & lf
        hh21 = usp2 & ":      " & uxp2 & lf & lf

        ' The join order fixes the report layout: the heading, the separator, one empty lf, the
        ' four cb pairs, the twenty-one hh pairs and then the closing separator.
        zzz = txn2 & s & lf & tx11 & tx1 & tx & tx22 & _
        hh1 & hh2 & hh3 & hh4 & hh5 & hh6

        zzz = zzz & hh7 & hh8 & hh9 & hh10 & hh11 & hh12 & hh13 & hh14 & hh15 & hh16 & hh17 & hh18 & hh19 & hh20 & hh21
        zzz = zzz & s
        Report_Form.ShowDialog()
    End Sub

    Private Sub OK_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click
        project_edit.Visible = True
        Me.Visible = False
    End Sub


    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Visible = False
        project_Y_Edit.ShowDialog()
        ' This runs only after the modal dialog closes, and the form is still hidden because
        ' Visible was set False before the dialog opened.
        Me.Enabled = True
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        apppathx = IO.Directory.GetCurrentDirectory

        Dim path, str As String
        path = appp & "\page_2.txt"

        Dim f1 As New System.IO.FileInfo(path)

        Dim x As Single
        ' x keeps its default of 0 when the file is absent, so a missing file and an empty file
        ' both take the message-and-exit path.
        If f1.Exists Then x = f1.Length
        If x = 0 Then MsgBox("File not Found", , "File Deleted ? ") : Exit Sub

        zzz = ""
        Dim objReader As IO.StreamReader
        objReader = IO.File.OpenText(path)
        Do Until objReader.EndOfStream = True
            ' ReadLine drops line endings, so appending vbNewLine gives each line one break back,
            ' including the last line read.
            str = objReader.ReadLine & vbNewLine
            zzz = zzz & str
        Loop
        objReader.Close()
        objReader.Dispose()

        Report_Form.ShowDialog()

    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The confirmation appears only after save_work_edit returns, so an exception thrown there
        ' skips it.
        save_work_edit()
        MsgBox("Your Work is Saved.", , "Intrinsic Share Valuation")
    End Sub
End Class
