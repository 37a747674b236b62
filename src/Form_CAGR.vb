Public Class Form_CAGR

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' cag needs a positive number of years: zero makes its exponent infinite.
        If Val(g3.Text) <= 0.0 Then
            MsgBox("Number of Years cannot be < = 0.0", , "Data Error")
            g3.Focus()
            Exit Sub
        End If
        ' cag (Module1) leaves the rate in %, rounded to two places, in cagr.
        cag(Val(g1.Text), Val(g2.Text), Val(g3.Text))
        sss.Text = cagr.ToString
    End Sub
End Class
