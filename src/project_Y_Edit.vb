''' <summary>
''' Form that gathers a page of label/value pairs from text boxes and combo boxes and builds them
''' into one report text. It can also load that text from a saved page file, and it switches between
''' neighbouring edit forms. Data moves through shared variables rather than parameters. Both the
''' print and load handlers fill the shared zzz string just before showing Report_Form modally, and
''' the print handler also copies every control's text into the shared us* and ucb* variables.
''' </summary>
Public Class project_Y_Edit

    Private Sub project_Y_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Add Project Details"

        fname.Text = "File Name : " & file_name
        fdate.Text = "Date : " & (Format(Date.Today, "dd MMMM yyyy"))
        ' Centres the group box in the form. For example, a form width of 800 and a box width of
        ' 600 give Left = 100. An odd difference produces a .5 value, which is rounded when it is
        ' stored in the integer property.
        gb1.Left = (Me.Width - gb1.Width) / 2
        gb1.Top = (Me.Height - gb1.Height) / 2
    End Sub

    Private Sub printy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' lf is empty at this point, so the divider l1 is built as bare dashes with no line
        ' breaks. Those breaks only begin once lf is reset to vbCrLf further down, so keep these
        ' two steps in this order.
        lf = ""
        Dim l1 As String = "------------------------------------------------------------------" & lf & lf
        Dim fx As String


        ' The label boxes s1 to s28 are paired with the combo boxes in a fixed order that does not
        ' follow their numbering. For instance, s6 goes with cb17 and s25 with cb13x.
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

        lf = vbCrLf
        fx = "        Display / Print Stock Details : Page no. 3 of 5" & lf & lf

        ' Each row is the label, a colon, six spaces and the value, followed by a blank line. For
        ' example, label "Qty" with value "5" becomes "Qty:      5" followed by two CRLFs.
        Dim s1x As String = us1 & ":      " & ucb10 & lf & lf
        Dim s2x As String = us2 & ":      " & ucb12 & lf & lf
        Dim s3x As String = us3 & ":      " & ucb13 & lf & lf
        Dim s4x As String = us4 & ":      " & ucb14 & lf & lf
        Dim s5x As String = us5 & ":      " & ucb15 & lf & lf
        Dim s6x As String = us6 & ":      " & ucb17 & lf & lf
        Dim s7x As String = us7 & ":      " & ucb18 & lf & lf
        Dim s8x As String = us8 & ":      " & ucb19 & lf & lf
        Dim s9x As String = us9 & ":      " & ucb20 & lf & lf
        Dim s10x As String = us10 & ":      " & ucb20x & lf & lf
        Dim s11x As String = us11 & ":      " & ucb20y & lf & lf
        Dim s12x As String = us12 & ":      " & ucb21 & lf & lf
        Dim s13x As String = us13 & ":      " & ucb21x & lf & lf
        Dim s14x As String = us14 & ":      " & ucb22 & lf & lf
        Dim s15x As String = us15 & ":      " & ucb6x & lf & lf
        Dim s16x As String = us16 & ":      " & ucb6y & lf & lf
        Dim s17x As String = us17 & ":      " & ucb36 & lf & lf
        Dim s18x As String = us18 & ":      " & ucb37 & lf & lf
        Dim s19x As String = us19 & ":      " & ucb38 & lf & lf
        Dim s20x As String = us20 & ":      " & ucb39 & lf & lf
        Dim s21x As String = us21 & ":      " & ucb30 & lf & lf
        Dim s22x As String = us22 & ":      " & ucb31 & lf & lf
        Dim s23x As String = us23 & ":      " & ucb32 & lf & lf
        Dim s24x As String = us24 & ":      " & ucb15x & lf & lf
        Dim s25x As String = us25 & ":      " & ucb13x & lf & lf
        Dim s26x As String = us26 & ":      " & ucb15y & lf & lf
        Dim s27x As String = us27 & ":      " & ucb33 & lf & lf
        Dim s28x As String = us28 & ":      " & ucb33x & lf & lf


        ' The text is built as the heading, the divider, one extra line break, then the 28 rows in
        ' order.
        zzz = fx & l1 & lf & s1x & s2x & s3x & s4x & s5x & s6x & s7x & s8x & s9x & s10x & s11x & s12x & s13x & s14x
        zzz = zzz & s15x & s16x & s17x & s18x & s19x & s20x & s21x & s22x & s23x & s24x & s25x & s26x & s27x & s28x

        ' The closing divider has no trailing break, so the report text ends on the dashes.
        zzz = zzz & l1




        Report_Form.ShowDialog()

    End Sub

    Private Sub OK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Hides this form instead of closing it, so the values typed into its controls stay in
        ' place when project_X_edit is shown.
        Me.Visible = False
        project_X_edit.Visible = True
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Visible = False

        ' ShowDialog blocks until project_Z_edit closes, and only then is this form re-enabled.
        project_Z_edit.ShowDialog()
        Me.Enabled = True

    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        appp = IO.Directory.GetCurrentDirectory()
        ' The path is built from the process's current directory, which is not necessarily the
        ' executable's folder.
        Dim apppath As String = appp & "\page_3.txt"

        Dim fi As New IO.FileInfo(apppath)
        ' A missing file and an empty file both give 0 here, so both produce the "not found"
        ' message.
        Dim fx As Single = If(fi.Exists, fi.Length, 0)

        If fx = 0 Then
            MsgBox("File not Found", , "File Deleted ? ")
        Else
            Dim strmReader As IO.StreamReader

            ' Clears any earlier report text so the file's contents replace it rather than being
            ' appended.
            zzz = ""

            strmReader = IO.File.OpenText(apppath)
            While strmReader.EndOfStream = False
                ' ReadLine strips line terminators, so every line is ended again with CRLF. A file
                ' with LF-only endings therefore comes out with CRLF, and the last line always
                ' gains a trailing CRLF.
                Dim line As String = strmReader.ReadLine & vbCrLf
                zzz = zzz & line
            End While

            strmReader.Close()
            strmReader.Dispose()
            Report_Form.ShowDialog()
        End If

    End Sub


    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        save_work_edit()
        ' This confirmation is shown only after save_work_edit returns.
        MsgBox("Your Work is Saved.", , "Intrinsic Share Valuation")

    End Sub
End Class
