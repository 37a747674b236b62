' Builds and shows a text report for one project details page, and moves between neighbouring
' pages. Control text is copied into module-level u-prefixed variables, formatted as label/value
' pairs, and joined into the shared string zzz before Report_Form opens modally. Navigation hides
' this form and shows another page, so the entered values stay in the form. A second handler
' refills zzz from page_4.txt in the folder held in appp instead of from the controls.
Imports System.IO
Imports System.Drawing.Printing
Public Class project_Z_edit

    Private Sub project_Z_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Add Project Details"
        fname.Text = "File Name : " & file_name

        fdate.Text = "Date : " & Format(Date.Today, "dd MMMM yyyy")

        ' Centres the group box, for example form width 800 and box width 600 give Left 100; the
        ' division yields a Double that is converted on assignment.
        gb1.Left = ((Me.Width - gb1.Width) / 2)
        gb1.Top = (Me.Height - gb1.Height) / 2

    End Sub


    Private Sub printy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' lf is blank while underline is built, so underline holds only dashes; lf becomes a real
        ' line break only once the copying is done.
        lf = ""
        Dim a1 As String
        Dim underline As String = "------------------------------------------------------------------" & lf & lf
        ' The values go into module-level variables so they outlive this handler and other code
        ' can read them.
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

        lf = vbNewLine



        a1 = "        Display / Print Stock Details : Page no. 4 of 5" & lf & lf

        Dim p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13, p14, p15, p16, p17, p18, p19, p20, p21, p22, p23, p24, p25, p26, p27, p28, p29 As String

        ' Each entry reads "label:      value" followed by a blank line; the pN numbers do not
        ' match print order, which is set by the concatenation below.
        p1 = ub1 & ":      " & ucb34 & lf & lf
        p15 = ub2 & ":      " & ucb35 & lf & lf
        p27 = ub3 & ":      " & ucb40 & lf & lf
        p28 = ub4 & ":      " & ucb41 & lf & lf
        p29 = ub5 & ":      " & ucb42 & lf & lf
        p2 = ub6 & ":      " & ucb43 & lf & lf
        p3 = ub7 & ":      " & ucb43x & lf & lf
        p4 = ub8 & ":      " & ucb58 & lf & lf
        p5 = ub9 & ":      " & ucb44 & lf & lf

        p6 = ub10 & ":      " & ucb46 & lf & lf
        p7 = ub11 & ":      " & ucb47 & lf & lf
        p8 = ub12 & ":      " & ucb57 & lf & lf

        p9 = ub13 & ":      " & ucb48 & lf & lf
        p10 = ub14 & ":      " & ucb50 & lf & lf
        p11 = ub15 & ":      " & ucb49 & lf & lf
        p12 = ub16 & ":      " & ucb51 & lf & lf
        p13 = ub17 & ":      " & ucb67 & lf & lf
        p14 = ub18 & ":      " & ucb30x & lf & lf
        p17 = ub19 & ":      " & ucb15z & lf & lf
        p18 = ub20 & ":      " & ucb20z & lf & lf
        p16 = ub21 & ":      " & ucb69 & lf & lf

        p19 = ub22 & ":      " & ucb70 & lf & lf
        p20 = ub23 & ":      " & ucb8y & lf & lf
        p21 = ub24 & ":      " & ucb53 & lf & lf
        p22 = ub25 & ":      " & ucb21y & lf & lf
        p23 = ub26 & ":      " & ucb59 & lf & lf
        p24 = ub27 & ":      " & ucb61 & lf & lf
        p25 = ub28 & ":      " & ucb62 & lf & lf
        p26 = ub29 & ":      " & ucb63 & lf & lf



        ' Order is heading, dashes, then p1, p15, p27, p28, p29, p2 to p14, p17, p18, p16, p19 to
        ' p26, then dashes again.
        zzz = a1 & underline & lf & p1 & p15 & p27
        zzz = zzz & p28 & p29 & p2 & p3 & p4
        zzz = zzz & p5 & p6 & p7 & p8 & p9 & p10
        zzz = zzz & p11 & p12 & p13 & p14 & p17
        zzz = zzz & p18 & p16 & p19 & p20 & p21 & p22 & p23 & p24 & p25 & p26
        zzz = zzz & underline

        ' ShowDialog blocks until the report window is closed.
        Report_Form.ShowDialog()

    End Sub

    Private Sub OK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Hiding rather than closing keeps this form's entered values for a return visit.
        Me.Visible = False
        project_Y_Edit.Visible = True
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Visible = False
        ' The next page opens modally, so the enable line runs only after it closes.
        project_ZZ_edit.ShowDialog()
        Me.Enabled = True
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim xx As String
        apppathx = Directory.GetCurrentDirectory
        xx = appp & "\page_4.txt"

        Dim MyFile = New FileInfo(xx)
        Dim a As Single
        ' a stays 0 when the file is missing, so a missing file and an empty file both give the
        ' same message.
        If MyFile.Exists Then
            a = MyFile.Length
        End If
        If a = 0 Then
            MsgBox("File not Found", , "File Deleted ? ")
        Else
            Dim x As String
            zzz = ""
            Dim objReader As StreamReader
            objReader = File.OpenText(xx)
            ' Each line is re-appended with vbNewLine, which normalises line endings and leaves a
            ' break after the last line.
            While objReader.EndOfStream <> True
                x = objReader.ReadLine & vbNewLine
                zzz = zzz & x
            End While
            ' The reader is released before the modal report opens, so the file is not held open
            ' while it is shown.
            objReader.Close()
            objReader.Dispose()

            Report_Form.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The confirmation appears only if save_work_edit returns without throwing.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'save file when its edited

        save_work_edit()
        MsgBox("Your Work is Saved.", , "Intrinsic Share Valuation")
    End Sub
End Class
