''' <summary>
''' Computes the earnings yield in percent from EPS in g1 and CMP in g2, rounded to two places,
''' after refusing a CMP of zero or less; EPS 10 at CMP 200 gives 5.
''' </summary>
Public Class break_interest

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim eps As Double = Val(g1.Text), cmp As Double = Val(g2.Text)
        If cmp <= 0.0 Then
            MsgBox("CMP cannot be < = 0.0", , "Data Error")
            g2.Focus()
            Exit Sub
        End If
        ' Earnings yield: deposits at this rate earn as much.
        sss.Text = Math.Round(eps / cmp * 100, 2).ToString
    End Sub
End Class
