''' <summary>
''' Divides 72 by the number typed into g1, rounds it to two decimals and shows it in sss. Blank or
''' non-numeric text gives zero, and the division then yields infinity.
''' </summary>
Public Class double_me

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim rv As Double, dv As Double
        rv = Val(g1.Text)
        dv = 72 / (rv)
        dv = Math.Round(dv, 2)
        sss.Text = dv.ToString
    End Sub
End Class
