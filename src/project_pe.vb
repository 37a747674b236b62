''' <summary>
''' Shows a local HTML page in an embedded browser, with back, forward, refresh and close buttons on
''' a toolbar. On load it opens pe_project.htm under Module1.apppathx, and the buttons then move
''' through that browser's own history.
''' </summary>
Public Class project_pe

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' With no earlier page in the history, GoBack returns False and the page stays as it is.
        WebBrowser1.GoBack()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        WebBrowser1.GoForward()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        WebBrowser1.Refresh()

    End Sub

    Private Sub f3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim paurl As String

        ' The file name is joined with a forward slash and no check that the file exists.
        paurl = Module1.apppathx & "/pe_project.htm"
        WebBrowser1.Navigate(paurl)

    End Sub

    Private Sub exitx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitx.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
