''' <summary>
''' Closes and disposes this form when Button1 is clicked.
''' </summary>
Public Class disclaimer

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
