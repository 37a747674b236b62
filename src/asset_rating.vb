''' <summary>
''' Turns a ratio typed into ic into a letter rating in rate and a factor in sf when Button2 is
''' clicked, while Button1 closes and disposes the form. Each band sets both text boxes together, so
''' rating and factor always stay paired.
''' </summary>
Public Class asset_rating

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim ratio As Double
        ' Val reads only the leading numeric part, so "4.5x" gives 4.5, and empty or non-numeric
        ' text gives 0, which falls into the D band.
        ratio = Val(ic.Text)
        ' Bands run from low (included) to high (excluded) and meet end to end, so exactly one
        ' block writes; for example, 3.2 matches only the 3.0 to 3.5 band, giving BB and 0.88.
        If ratio >= 12.5 Then
            sf.Text = "1.0"
            rate.Text = "AAA"
        End If
        If ratio >= 7.5 And ratio < 12.5 Then
            sf.Text = "0.995"
            rate.Text = "A+"
        End If
        If ratio >= 6.0 And ratio < 7.5 Then
            sf.Text = "0.98"
            rate.Text = "A"
        End If
        If ratio >= 4.5 And ratio < 6.0 Then
            sf.Text = "0.97"
            rate.Text = "A-"
        End If
        If ratio >= 4.0 And ratio < 4.5 Then
            sf.Text = "0.93"
            rate.Text = "BBB"
        End If
        If ratio >= 3.5 And ratio < 4.0 Then
            sf.Text = "0.9"
            rate.Text = "BB+"
        End If
        If ratio >= 3.0 And ratio < 3.5 Then
            sf.Text = "0.88"
            rate.Text = "BB"
        End If
        If ratio >= 2.5 And ratio < 3.0 Then
            sf.Text = "0.8"
            rate.Text = "B+"
        End If
        If ratio >= 2.0 And ratio < 2.5 Then
            sf.Text = "0.725"
            rate.Text = "B"
        End If
        If ratio >= 1.5 And ratio < 2.0 Then
            sf.Text = "0.689"
            rate.Text = "B-"
        End If
        If ratio >= 1.25 And ratio < 1.5 Then
            sf.Text = "0.537"
            rate.Text = "CCC"
        End If
        If ratio >= 0.8 And ratio < 1.25 Then
            sf.Text = "0.458"
            rate.Text = "CC"
        End If
        If ratio >= 0.5 And ratio < 0.8 Then
            sf.Text = "0.348"
            rate.Text = "C+"
        End If
        If ratio < 0.5 Then
            sf.Text = "0.0"
            rate.Text = "D"
        End If
    End Sub
End Class
