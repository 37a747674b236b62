''' <summary>
''' Shows a browser form that opens Buffett.htm when the form loads, joining the file name to
''' apppathx with a forward slash. The toolbar buttons go back, go forward and refresh the page, and
''' exitx closes and disposes the form.
''' </summary>
Public Class f3

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        WebBrowser1.GoBack()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        WebBrowser1.GoForward()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        WebBrowser1.Refresh()
    End Sub

    Private Sub f3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim pix As String
        pix = apppathx + "/Buffett.htm"
        WebBrowser1.Navigate(pix)
    End Sub

    Private Sub exitx_Click(sender As Object, e As EventArgs) Handles exitx.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
