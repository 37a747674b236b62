Public Class r_oneq

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim rf As Double, rm As Double, beta As Double, roe As Double
        rf = Val(g1.Text)
        rm = Val(g2.Text)
        beta = Val(g3.Text)
        ' Cost of equity, rf + beta * (rm - rf): the stable ROE a share is expected to earn.
        ' For example, 7% risk free, 12% market and beta 1.2 give 13%.
        roe = rf + beta * (rm - rf)
        roe = Math.Round(roe, 2)
        sss.Text = roe.ToString
    End Sub
End Class
