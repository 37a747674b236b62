''' <summary>
''' Builds and shows the fifth page of project details, using values held in shared variables
''' outside this class. On load it sets the caption and file and date labels, and centres the group
''' box. printy_Click copies each field's text into shared variables, joins them into the shared zzz
''' report text and opens Report_Form to show it. Button16_Click instead fills zzz from a saved page
''' file. OK hides this form and shows project_Z_edit, and Button1_Click calls save_work_edit.
''' </summary>
Public Class project_ZZ_edit

    Private Sub project_ZZ_edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Add Project Details"
        fname.Text = "File Name : " & file_name
        fdate.Text = "Date : " & Format(Date.Today, "dd MMMM yyyy")
        ' Centres gb1 by halving the spare width and height; for example, a width of 800 and a
        ' group box of 600 give a Left of 100, and CInt rounds any half-pixel result.
        gb1.Left = CInt((Me.Width - gb1.Width) / 2)
        gb1.Top = CInt((Me.Height - gb1.Height) / 2)
    End Sub
    Private Sub printy_Click(sender As Object, e As EventArgs)

        ' lf is empty at this point, so the dashed divider in a4 carries no line breaks; the
        ' breaks around it come from the lf added where zzz is joined.
        lf = ""
        Dim a4, a As String
        a4 = "------------------------------------------------------------------" & lf & lf

        ' The control texts are first copied into shared u-prefixed variables, and every report
        ' line below is built only from those copies.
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


        ' From here lf is a real line break, so each label and value pair that follows ends with a
        ' blank line.
        lf = vbNewLine
        a = "        Display / Print Stock Details : Page no. 5 of 5" & lf & lf
        Dim h4, h3, h2, h1, h, h5, h6, h7, h8, h9, h0, ha, hb, hc, hd, he, hf, ya1, ya2, ya3, ya4, ya5 As String
        ' Each line pairs a label from a c control with a value; if c1 reads "Name" and cb4 reads
        ' "X", h4 becomes "Name:" then six spaces, "X" and two line breaks. The pairing does not
        ' follow control numbers, so c9 takes bva and c10 takes itr.
        h4 = uc1 & ":      " & ucb4 & lf & lf
        h3 = uc2 & ":      " & ucb5 & lf & lf
        h2 = uc3 & ":      " & ucb6 & lf & lf
        h1 = uc4 & ":      " & ucb7 & lf & lf
        h = uc5 & ":      " & ucb8 & lf & lf
        h5 = uc6 & ":      " & ucb8x & lf & lf
        h6 = uc7 & ":      " & ucb9 & lf & lf
        h7 = uc8 & ":      " & ucb64 & lf & lf
        h8 = uc9 & ":      " & ubva & lf & lf
        h9 = uc10 & ":      " & uitr & lf & lf
        h0 = uc11 & ":      " & ucb24 & lf & lf
        ha = uc12 & ":      " & ucb56 & lf & lf
        hb = uc13 & ":      " & ucb26 & lf & lf
        hc = uc14 & ":      " & ucb27 & lf & lf
        hd = uc15 & ":      " & ucb28 & lf & lf
        he = uc16 & ":      " & ucb45 & lf & lf
        hf = uc17 & ":      " & ucb71 & lf & lf
        ya1 = uc18 & ":      " & ucb54 & lf & lf
        ya2 = uc19 & ":      " & ucb55 & lf & lf
        ya3 = uc20 & ":      " & ucb25 & lf & lf
        ya4 = uc21 & ":      " & ucb40x & lf & lf
        ya5 = uc22 & ":      " & ucb72 & lf & lf


        Dim dye, dye1, dye2, dye3, dye4 As String
        dye = uc23 & ":      " & ucb16 & lf & lf
        dye1 = uc24 & ":      " & ucb23 & lf & lf
        dye2 = uc25 & ":      " & ucb74 & lf & lf
        dye3 = uc26 & ":      " & ucb75 & lf & lf
        dye4 = uc27 & ":      " & ucb76 & lf & lf
        Dim pxpx, pxpx0 As String
        pxpx = uc28 & ":      " & uxp3 & lf & lf
        pxpx0 = uc29 & ":      " & uxp4 & lf & lf

        ' zzz is the shared text that Report_Form shows, so it must be fully assembled before
        ' ShowDialog is called; it is wrapped between two dashed dividers.
        zzz = a & a4 & lf & h4 & h3 & h2 & h1 & h & h5 & h6 & h7 & h8 & h9 & h0 & ha & hb & hc
        zzz = zzz & hd & he & hf & ya1 & ya2 & ya3 & ya4 & ya5 & dye & dye1 & dye2 & dye3 & dye4 & pxpx & pxpx0
        zzz = zzz & a4

        Report_Form.ShowDialog()
    End Sub

    Private Sub OK_Click_1(sender As Object, e As EventArgs) Handles OK.Click
        Me.Visible = False
        project_Z_edit.Visible = True
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        apppathx = System.IO.Directory.GetCurrentDirectory()
        Dim file As String = appp & "\page_5.txt"
        Dim fi As New System.IO.FileInfo(file)

        ' A file of zero length is handled the same as a missing one, so an empty page file also
        ' shows the not-found message.
        Dim f1 As Single = If(fi.Exists, fi.Length, 0)
        If (f1 = 0) Then
            MsgBox("File not Found", MsgBoxStyle.OkOnly, "File Deleted ? ")
        Else
            Dim itemm As String
            zzz = ""
            Dim filer As System.IO.StreamReader
            filer = System.IO.File.OpenText(file)
            ' Each line read gets vbNewLine appended, so the loaded text in zzz ends with a line
            ' break even when the file does not.
            Do While filer.EndOfStream <> True
                itemm = filer.ReadLine() & vbNewLine
                zzz = zzz & itemm
            Loop
            filer.Close()
            filer.Dispose()

            Report_Form.ShowDialog()
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

        ' Only the message is shown here; the saving itself is done by save_work_edit.
        save_work_edit()
        MsgBox("Your Work is Saved : Back to 4th Page.", MsgBoxStyle.OkOnly, "Exit From 1st Page Only.")

    End Sub
End Class
