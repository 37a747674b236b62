Imports System.IO

Public Class import

    ''' <summary>
    ''' Closes the import form; Dispose releases the form and its controls before Close runs.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Refresh()
        '----------------------------------------------------------------------------------
        Dispose()
        Close()
        '----------------------------------------------------------------------------------
        Refresh()
    End Sub
    ''' <summary>
    ''' Lets the user pick the source CSV and stores its path in the shared field file_name, which
    ''' Button4_Click reads, so a file must be picked before an import.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles butx.Click
        Refresh()
        '--------------------------------------------------------------------------------
        OpenFileDialog1.Title = "Open Existing *.csv Data File"
        OpenFileDialog1.Filter = "Equity File|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        ' Cancel leaves file_name as it was.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            MsgBox("File not found", , "Open Existing *.csv File")
            Exit Sub
        End If
        cc1.Text = OpenFileDialog1.FileName
        file_name = cc1.Text
        '-----------------------------------------------
        OpenFileDialog1.Dispose()
        '--------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Converts the chosen CSV into a file of the same name and folder with the extension "equ",
    ''' keeping only the second field of each row.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Refresh()
        '=======================================================
        Dim tFields() As String
        ' ii numbers the rows read, starting at 1, and decides which separator follows each
        ' written value.
        Dim ii As Integer = 1
        '============================================================
        '  WRITE FILE
        '=============================================================
        Dim my_len As Integer = Len(file_name)
        ' Drops the last three characters to swap the extension, e.g. "C:\d\x.csv" (10 chars)
        ' keeps "C:\d\x." and becomes "C:\d\x.equ". With no file chosen the import stops here
        ' before Left is reached.
        If my_len < 3 Then
            MsgBox("File not found", , "Open Existing *.csv File")
            Exit Sub
        End If
        my_len = my_len - 3
        Dim my_left As String = Microsoft.VisualBasic.Left(file_name, my_len)
        Dim va_file As String = my_left & "equ"

        ' CreateText overwrites any existing file of that name.
        sw = File.CreateText(va_file)
        '=====================================================*
        Dim MyReader As _
         Microsoft.VisualBasic.FileIO.TextFieldParser = _
         My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        MyReader.Delimiters = New String() {","}
        Do While Not MyReader.EndOfData
            ' ReadFields splits one record on the comma delimiter set just above.
            tFields = MyReader.ReadFields()
            '----------------------------
            a1 = tFields(0)
            a2 = tFields(1)
            a3 = tFields(2)
            '--------------------------------------------
            If ii < 138 Then
                ' LTrim removes leading spaces only.
                sw.Write(LTrim(a2) & ",")
            Else
                sw.Write(LTrim(a2) & vbCrLf)
            End If
            '--------------------------------------------
            ii += 1
            '--------------------------------------------
        Loop
        Finally
        ' Runs whether the loop finished or threw, so both the reader and the writer are released
        ' either way.
        MyReader.Close()
        MyReader.Dispose()
        '---------------------------------------------------------------
        sw.Close()
        sw.Dispose()
        End Try
        Refresh()
        '----------------------------------------
        ' Print message to screen
        '----------------------------------------
        Dim mstring As String
        Dim mstring2 As String
        Dim mstring3 As String
        '-----------------------------------------------
        mstring = "File Imported from Template Option." & vbCrLf
        mstring2 = "Use Display / Edit Option to View the File." & vbCrLf
        '
        mstring3 = "File Name = " & va_file
        '-------------------------------
        Dim mAns As String
        ' Joins the three message lines so the user sees the path of the written .equ file.
        mAns = mstring & mstring2 & mstring3

        MsgBox(mAns)
    End Sub
End Class
