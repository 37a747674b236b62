Public Class break_interest

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim eps As Double, cmp As Double, rate As Double
        eps = Val(g1.Text)
        cmp = Val(g2.Text)
        If cmp <= 0.0 Then
            MsgBox("CMP cannot be < = 0.0", , "Data Error")
            g2.Focus()
            Exit Sub
        End If
        ' Earnings yield: a deposit at this rate earns what the share earns. EPS 50 at CMP 800
        ' gives 6.25%.
        rate = eps / cmp * 100
        rate = Math.Round(rate, 2)
        sss.Text = rate.ToString
    End Sub
End Class
