''' <summary>
''' Computes floor pivot levels from the high, low and close in g1 to g3, each rounded to two
''' places; 110, 90 and 100 give pivot 100, R1 110, S1 90, R2 120 and S2 80.
''' </summary>
Public Class pivot

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim h As Double, l As Double, c As Double, p As Double
        h = Val(g1.Text)
        l = Val(g2.Text)
        c = Val(g3.Text)
        ' Floor pivot from the last session's high, low and close.
        p = (h + l + c) / 3
        sss.Text = Math.Round(p, 2).ToString
        r1.Text = Math.Round(2 * p - l, 2).ToString
        s1.Text = Math.Round(2 * p - h, 2).ToString
        r2.Text = Math.Round(p + (h - l), 2).ToString
        s2.Text = Math.Round(p - (h - l), 2).ToString
    End Sub
End Class
