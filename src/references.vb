''' <summary>
''' Shows references.htm from the application folder in an embedded web browser, loaded when the
''' form opens. The toolbar buttons move back, forward or reload, and exitx closes the form.
''' </summary>
Public Class references

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' When there is no earlier page in the history, GoBack returns False and the browser stays
        ' where it is.
        WebBrowser1.GoBack()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        WebBrowser1.GoForward()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        WebBrowser1.Refresh()
    End Sub

    Private Sub references_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A forward slash is added directly, so an apppathx that already ends in a separator gives
        ' a doubled one.
        Dim relpath As String = Module1.apppathx + "/references.htm"
        WebBrowser1.Navigate(relpath)

    End Sub

    Private Sub exitx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitx.Click

        Me.Close()
        Me.Dispose()

    End Sub
End Class
