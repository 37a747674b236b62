''' <summary>
''' Builds a plain-text report from the form's fields, or loads one back from page_2.txt, and moves
''' the user between this form and the project and project_Y forms. printy_Click copies each
''' control's text into shared variables and pairs a caption control with a value control on each
''' line. It joins the lines into zzz, a shared string, and then opens Report_Form modally.
''' Button16_Click fills the same zzz from the file before opening Report_Form, so in both paths zzz
''' is complete before the dialog opens.
''' </summary>
Public Class project_X


    Private Sub project_X_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "Add Project Details"

        fname.Text = "File Name : " & file_name
        fdate.Text = "Date : " & Format(Date.Today, "dd MMMM yyyy")

        ' Centres the group box on the form. For example, a form 800 wide and a box 600 wide gives
        ' Left = (800 - 600) / 2 = 100.
        gb1.Left = (Me.Width - gb1.Width) / 2
        gb1.Top = (Me.Height - gb1.Height) / 2

    End Sub

    Private Sub printy_Click(sender As Object, e As EventArgs) Handles printy.Click

        lf = ""

        Dim b1, b2 As String
        b1 = "------------------------------------------------------------------" & lf & lf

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

        lf = vbCrLf
        b2 = "        Display / Print Stock Details : Page no. 2 of 5" & lf & lf

        ' Captions and values are paired by position in this list, not by matching suffixes. For
        ' example, n1 is paired with cb68, n4 with hp1, sp1 with xp1. Each pair is followed by a
        ' blank line.
        Dim s As String = unx & ":      " & ucb36x & lf & lf

        Dim s1 As String = un1 & ":      " & ucb68 & lf & lf
        Dim s2 As String = un2 & ":      " & ucb1x & lf & lf
        Dim s3 As String = un3 & ":      " & ucb1y & lf & lf
        Dim s4 As String = un4 & ":      " & uhp1 & lf & lf
        Dim s5 As String = un5 & ":      " & ulp1 & lf & lf
        Dim s6 As String = un6 & ":      " & uhp2 & lf & lf
        Dim s7 As String = un7 & ":      " & ulp2 & lf & lf
        Dim s8 As String = un8 & ":      " & uhp3 & lf & lf
        Dim s9 As String = un9 & ":      " & ulp3 & lf & lf
        Dim s10 As String = un10 & ":      " & uhp4 & lf & lf
        Dim s11 As String = un11 & ":      " & ulp4 & lf & lf
        Dim s12 As String = un12 & ":      " & ut1 & lf & lf
        Dim s13 As String = un13 & ":      " & ut2 & lf & lf
        Dim s14 As String = un14 & ":      " & ut3 & lf & lf
        Dim s15 As String = un15 & ":      " & ut4 & lf & lf
        Dim s16 As String = un16 & ":      " & ut5 & lf & lf
        Dim s17 As String = un17 & ":      " & ut6 & lf & lf

        Dim s18 As String = un18 & ":      " & ut7 & lf & lf
        Dim s19 As String = un19 & ":      " & ut8 & lf & lf
        Dim s20 As String = un20 & ":      " & ut9 & lf & lf
        Dim s21 As String = un21 & ":      " & ucb60 & lf & lf
        Dim s22 As String = un22 & ":      " & ucb52 & lf & lf
        Dim s23 As String = usp1 & ":      " & uxp1 & lf & lf
        Dim s24 As String = usp2 & ":      " & uxp2 & lf & lf

        zzz = b2 & b1 & lf & s & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & _
            s11 & s12 & s13

        zzz = zzz & s14 & s15 & s16 & s17 & s18 & s19 & s20 & s21 & s22 & s23 & s24


        zzz = zzz & b1

        ' Shown modally, so this handler waits here until the report window closes.
        Report_Form.ShowDialog()

    End Sub


    Private Sub OK_Click_1(sender As Object, e As EventArgs) Handles OK.Click


        ' Hides this form rather than closing it, so its field values remain for a later visit.
        project.Visible = True
        Me.Visible = False


    End Sub


    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click


        Me.Visible = False
        ' Hidden while project_Y runs as a modal dialog. The next line runs only after that dialog
        ' closes.
        project_Y.ShowDialog()
        Me.Enabled = True

    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click

        apppathx = System.IO.Directory.GetCurrentDirectory()

        Dim fil_n, apnx As String
        apnx = appp & "\page_2.txt"
        Dim oFile_s As System.IO.FileInfo
        oFile_s = New System.IO.FileInfo(apnx)
        ' An existing but empty file gets length 0 and is reported the same way as a missing one.
        Dim n As Single = If(oFile_s.Exists, oFile_s.Length, 0)
        If n = 0 Then
            MsgBox("File not Found", , "File Deleted ? ")
        Else

            zzz = ""
            Dim oReader_s As System.IO.StreamReader
            oReader_s = System.IO.File.OpenText(apnx)

            ' ReadLine drops each line terminator, so vbCrLf is added back. The text in zzz
            ' therefore ends with a CRLF even if the file did not.
            While oReader_s.EndOfStream <> True
                fil_n = oReader_s.ReadLine & vbCrLf
                zzz = zzz & fil_n
            End While
            oReader_s.Close()
            oReader_s.Dispose()


            Report_Form.ShowDialog()


        End If
    End Sub

    ''' <summary>
    ''' Saves through save_work and then confirms with a message box titled with the application's
    ''' name.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs)

        save_work()
        MsgBox("Your Work is Saved.", , "Intrinsic Share Valuation")

    End Sub


End Class
