''' <summary>
''' Shows a local HTML page in an embedded web browser. On load it navigates to npm_project.htm
''' under apppathx, the toolbar buttons step back, step forward or reload, and the exit control
''' closes the form.
''' </summary>
Public Class npm

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        WebBrowser1.GoBack()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        WebBrowser1.GoForward()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        WebBrowser1.Refresh()
    End Sub

    ''' <summary>
    ''' The Handles clause on MyBase.Load makes this run when this form loads, whatever the method
    ''' is named.
    ''' </summary>
    Private Sub f3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' apppathx must already hold a path when the form opens, or the browser gets an incomplete
        ' address.
        Dim z As String = apppathx + "/npm_project.htm"
        WebBrowser1.Navigate(z)
    End Sub
    Private Sub exitx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitx.Click

        Me.Close()
        Me.Dispose()

    End Sub


End Class
