Imports System.IO

Public Class file_menu

    ''' <summary>
    ''' The form is disposed before Close; the shared Source and Destination paths keep their values
    ''' after it goes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Refresh()
        Dispose()
        Close()
    End Sub

    Private Sub butx_Click(sender As Object, e As EventArgs) Handles butx.Click
        OpenFileDialog1.Title = "Open Existing *.equ Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        ' Cancel leaves Source as it was.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            MsgBox("File not found", , "Open Existing *.equ File")
            Exit Sub
        End If
        ' Source and Destination are shared by all the handlers here; cc1 and cc2 only display
        ' them.
        Source = OpenFileDialog1.FileName
        cc1.Text = Source
        OpenFileDialog1.Dispose()
    End Sub

    Private Sub buty_Click(sender As Object, e As EventArgs) Handles buty.Click
        SaveFileDialog1.Title = "Copy *.equ Data File To"
        SaveFileDialog1.Filter = "Equity File|*.equ"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.FileName = ""
        ' Cancel leaves Destination unchanged, so an earlier choice still applies to the next
        ' copy.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            MsgBox("File not found", , "Copy *.equ File To")
            Exit Sub
        End If
        Destination = SaveFileDialog1.FileName
        cc2.Text = Destination
        SaveFileDialog1.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The copy needs a source that exists on disk and a destination that has been chosen.
        If Not File.Exists(Source) Or Destination = "" Then
            MsgBox("File not found", , "Copy Existing *.equ File")
            Exit Sub
        End If
        ' The Save dialog has already asked before an existing file is replaced.
        File.Copy(Source, Destination, True)
        ' File.Copy throws on a failed copy, and nothing here catches it, so this message then
        ' never appears.
        MsgBox("File Copied." & vbCrLf & "From = " & Source & vbCrLf & "To = " & Destination)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Not File.Exists(Source) Then
            MsgBox("File not found", , "Delete Existing *.equ File")
            Exit Sub
        End If
        If MsgBox("Delete " & Source & " ?", MsgBoxStyle.YesNo, "Delete Existing *.equ File") = MsgBoxResult.Yes Then
            File.Delete(Source)
            MsgBox("File Deleted." & vbCrLf & "File Name = " & Source)
            ' Clearing Source makes a later copy or delete report file not found instead of acting
            ' on the removed path.
            Source = ""
            cc1.Text = ""
        End If
    End Sub
End Class
