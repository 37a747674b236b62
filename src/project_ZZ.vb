''' <summary>
''' Builds a text report from pairs of form fields, or loads one from a saved text file, and shows
''' it through Report_Form. The print handler copies every field into shared variables, formats them
''' as "label:      value" lines and assembles them in the shared string zzz. The load handler fills
''' zzz from page_5.txt instead. Both handlers set zzz before they open Report_Form modally.
''' </summary>
Public Class project_ZZ

    Private Sub project_ZZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Add Project Details"
        fname.Text = "File Name : " & file_name
        fdate.Text = "Date : " & Format(Date.Today, "dd MMMM yyyy")
        ' Centres the group box on the form, e.g. a form 800 wide with a box 600 wide gives Left =
        ' 100.
        gb1.Left = (Me.Width - gb1.Width) / 2
        gb1.Top = (Me.Height - gb1.Height) / 2
    End Sub

    Private Sub printy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printy.Click
        ' With lf empty at this point, line holds only the dashes and no line breaks.
        lf = ""
        Dim line As String = "------------------------------------------------------------------" & lf & lf
        ' Copies each control's text into shared variables so the values stay available outside
        ' this form after the click.
        ucb4 = cb4.Text
        ucb5 = cb5.Text
        ucb6 = cb6.Text
        ucb7 = cb7.Text
        ucb8 = cb8.Text
        ucb8x = cb8x.Text
        ucb9 = cb9.Text
        ucb64 = cb64.Text
        ucb16 = cb16.Text
        ucb23 = cb23.Text
        ucb24 = cb24.Text
        ucb56 = cb56.Text
        ucb26 = cb26.Text
        ucb27 = cb27.Text
        ucb28 = cb28.Text
        ucb45 = cb45.Text
        ucb71 = cb71.Text
        ucb54 = cb54.Text
        ucb55 = cb55.Text
        ucb25 = cb25.Text
        ucb40x = cb40x.Text
        ucb72 = cb72.Text
        uxp3 = xp3.Text
        uxp4 = xp4.Text
        ubva = bva.Text
        uitr = itr.Text
        ucb74 = cb74.Text
        ucb75 = cb75.Text
        ucb76 = cb76.Text
        uc1 = c1.Text
        uc2 = c2.Text
        uc3 = c3.Text
        uc4 = c4.Text
        uc5 = c5.Text
        uc6 = c6.Text
        uc7 = c7.Text
        uc8 = c8.Text
        uc9 = c9.Text
        uc10 = c10.Text
        uc11 = c11.Text
        uc12 = c12.Text
        uc13 = c13.Text
        uc14 = c14.Text
        uc15 = c15.Text
        uc16 = c16.Text
        uc17 = c17.Text
        uc18 = c18.Text
        uc19 = c19.Text
        uc20 = c20.Text
        uc21 = c21.Text
        uc22 = c22.Text
        uc23 = c23.Text
        uc24 = c24.Text
        uc25 = c25.Text
        uc26 = c26.Text
        uc27 = c27.Text
        uc28 = c28.Text
        uc29 = c29.Text

        ' Only strings built from here on get line breaks from lf.
        lf = vbCrLf
        Dim title As String = "        Display / Print Stock Details : Page no. 5 of 5" & lf & lf

        Dim l1, l2, l3, l4, l5, l6, l7, l8, l9, l10, l11, l12, l13, l14, l15, l16, l17, l18, l19, l20, l21, l22, l23, l24, l25, l26, l27, l28, l29 As String

        ' Each entry has the form label, colon, six spaces, value, then a blank line. For example,
        ' "Qty" and "5" give "Qty:      5" followed by two vbCrLf.
        l1 = uc1 & ":      " & ucb4 & lf & lf
        l8 = uc2 & ":      " & ucb5 & lf & lf
        l15 = uc3 & ":      " & ucb6 & lf & lf
        l16 = uc4 & ":      " & ucb7 & lf & lf
        l17 = uc5 & ":      " & ucb8 & lf & lf
        l18 = uc6 & ":      " & ucb8x & lf & lf
        l19 = uc7 & ":      " & ucb9 & lf & lf
        l20 = uc8 & ":      " & ucb64 & lf & lf
        l21 = uc9 & ":      " & ubva & lf & lf
        l2 = uc10 & ":      " & uitr & lf & lf
        l3 = uc11 & ":      " & ucb24 & lf & lf
        l4 = uc12 & ":      " & ucb56 & lf & lf
        l5 = uc13 & ":      " & ucb26 & lf & lf
        l6 = uc14 & ":      " & ucb27 & lf & lf
        l7 = uc15 & ":      " & ucb28 & lf & lf
        l9 = uc16 & ":      " & ucb45 & lf & lf
        l10 = uc17 & ":      " & ucb71 & lf & lf
        l11 = uc18 & ":      " & ucb54 & lf & lf
        l12 = uc19 & ":      " & ucb55 & lf & lf
        l13 = uc20 & ":      " & ucb25 & lf & lf
        l14 = uc21 & ":      " & ucb40x & lf & lf
        l22 = uc22 & ":      " & ucb72 & lf & lf
        l23 = uc23 & ":      " & ucb16 & lf & lf
        l24 = uc24 & ":      " & ucb23 & lf & lf
        l25 = uc25 & ":      " & ucb74 & lf & lf
        l26 = uc26 & ":      " & ucb75 & lf & lf
        l27 = uc27 & ":      " & ucb76 & lf & lf
        l28 = uc28 & ":      " & uxp3 & lf & lf
        l29 = uc29 & ":      " & uxp4 & lf & lf

        ' The l-variables are joined in the order l1, l8, l15–l21, l2–l7, l9–l14, l22–l29, which
        ' puts the output in the order uc1 through uc29.
        zzz = title & line & lf & l1 & l8 & l15 & l16 & l17 & l18 & l19 & l20 & l21 & l2 & l3 & l4 & l5 & l6
        zzz = zzz & l7 & l9 & l10 & l11 & l12 & l13 & l14 & l22 & l23 & l24 & l25 & l26 & l27 & l28 & l29
        zzz = zzz & line

        Report_Form.ShowDialog()
    End Sub

    Private Sub OK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Hides this form rather than closing it and returns to project_Z.
        Me.Visible = False
        project_Z.Visible = True
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        apppathx = System.IO.Directory.GetCurrentDirectory()
        Dim file As String = appp & "\page_5.txt"
        Dim fi As New System.IO.FileInfo(file)
        Dim len As Single = 0
        ' A missing file and an empty file both leave len at 0, so both show the same message.
        If fi.Exists Then len = fi.Length()
        If (len = 0) Then
            MsgBox("File not Found", , "File Deleted ? ")
        Else
            ' Clears zzz so the file's text replaces any report already built.
            zzz = ""
            Dim varFile As System.IO.StreamReader
            varFile = System.IO.File.OpenText(file)
            Do While Not varFile.EndOfStream
                ' ReadLine drops each line ending, so vbCrLf is added back, including after the
                ' last line.
                Dim AllData As String = varFile.ReadLine() & vbCrLf
                zzz = zzz & AllData
            Loop
            ' The reader is closed before the modal dialog opens, so the file is not held open
            ' while the report is shown.
            varFile.Close()
            varFile.Dispose()
            Report_Form.ShowDialog()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The confirmation appears only after save_work returns, and this form stays visible.
        save_work()
        MsgBox("Your Work is Saved : Back to 4th Page.", , "Exit From 1st Page Only.")
    End Sub
End Class
