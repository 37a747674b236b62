' A form that shows a local HTML page in a WebBrowser when it loads, with toolbar buttons for
' back, forward, refresh and closing.
Imports System.Windows.Forms
Public Class learn
  
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        WebBrowser1.GoBack()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        WebBrowser1.GoForward()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        WebBrowser1.Refresh()
    End Sub

    Private Sub cii_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The path is built by plain string joining, so apppathx is expected to have no trailing
        ' backslash.
        Dim filename As String = apppathx & "\learn\learn.htm"
        WebBrowser1.Navigate(filename)
    End Sub

  
    Private Sub exitx_Click(sender As Object, e As EventArgs) Handles exitx.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
