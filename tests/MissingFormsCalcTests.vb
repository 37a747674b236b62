Imports System.Linq

''' <summary>The six small forms of "The eleven missing forms", each opened as its menu handler does.</summary>
Public Class MissingFormsCalcTests

    <Fact>
    Public Sub DisclaimerSaysDemoAndNoAdvice()
        ' Button1 must close the form, and a form opened with Show is disposed on Close, so
        ' IsDisposed is the visible result.
        Dim f As New disclaimer
        f.Show()
        Assert.True(f.tx.ReadOnly)
        Assert.Contains("demo version", f.tx.Text)
        Assert.Contains("no advice to buy or sell", f.tx.Text)
        f.Button1.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub CagrShowsRateAndRefusesYearsNotAboveZero()
        Dim f As New Form_CAGR
        f.Show()
        ' Start 100, end 200 over 3 years gives 2^(1/3) = 1.25992, so the rate shown is 25.99 %.
        f.g1.Text = "100" : f.g2.Text = "200" : f.g3.Text = "3"
        f.Button2.PerformClick()
        Assert.Equal("25.99", f.sss.Text)
        ' sss is blanked first, so an empty box afterwards proves the refused press wrote nothing.
        f.g3.Text = "0" : f.sss.Text = ""
        Dim shown = Modal(Sub() f.Button2.PerformClick())
        Assert.Equal({"Number of Years cannot be < = 0.0"}, shown.ToArray())
        Assert.Equal("", f.sss.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ROneqShowsCostOfEquity()
        Dim f As New r_oneq
        f.Show()
        f.g1.Text = "7" : f.g2.Text = "12" : f.g3.Text = "1.2"
        f.Button2.PerformClick()
        ' g1 + g3 × (g2 − g1) = 7 + 1.2 × 5 = 13.
        Assert.Equal("13", f.sss.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub BreakInterestShowsEarningsYieldAndRefusesCmpNotAboveZero()
        Dim f As New break_interest
        f.Show()
        f.g1.Text = "50" : f.g2.Text = "800"
        f.Button2.PerformClick()
        ' g1 over g2 as a percentage: 50 / 800 × 100 = 6.25.
        Assert.Equal("6.25", f.sss.Text)
        f.g2.Text = "0" : f.sss.Text = ""
        Dim shown = Modal(Sub() f.Button2.PerformClick())
        Assert.Equal({"CMP cannot be < = 0.0"}, shown.ToArray())
        Assert.Equal("", f.sss.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PivotShowsPivotSupportsAndResistances()
        Dim f As New pivot
        f.Show()
        f.g1.Text = "110" : f.g2.Text = "90" : f.g3.Text = "105"
        f.Button2.PerformClick()
        ' High 110, low 90, close 105 give pivot P = 305 / 3 = 101.67, R1 = 2P − low = 113.33, S1
        ' = 2P − high = 93.33, R2 = P + range = 121.67, S2 = P − range = 81.67.
        Assert.Equal({"101.67", "113.33", "93.33", "121.67", "81.67"},
                     {f.sss.Text, f.r1.Text, f.s1.Text, f.r2.Text, f.s2.Text})
        f.Close()
    End Sub

    <Fact>
    Public Sub FileMenuCopiesThenDeletesAnEqu()
        Dim folder As String = NewFolder()
        ' What the two pick buttons set from their dialogs.
        Source = Path.Combine(folder, "picked.equ")
        Destination = Path.Combine(folder, "copy.equ")
        File.WriteAllText(Source, "Test Co,1,2,3")
        ' Kept apart from Source, so the check after DELETE names the file written here, whatever
        ' the handler leaves in Source.
        Dim picked As String = Source
        Dim f As New file_menu
        f.Show()
        ' Button2 copies Source to Destination and reports it in a message box.
        Dim shown = Modal(Sub() f.Button2.PerformClick())
        Assert.Contains("File Copied.", shown(0))
        Assert.Equal("Test Co,1,2,3", File.ReadAllText(Destination))
        ' DELETE asks Yes/No: answer Yes, then OK.
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               ' ToArray takes a snapshot, because each click closes a form and
                               ' changes OpenForms.
                               For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToArray()
                                   box.Controls.OfType(Of Button)().First(Function(c) c.Text = "Yes" OrElse c.Text = "OK").PerformClick()
                               Next
                           End Sub
        t.Start()
        f.Button3.PerformClick()
        t.Stop()
        ' DELETE removes the picked source only; the copy stays.
        Assert.False(File.Exists(picked))
        Assert.True(File.Exists(Destination))
        f.Close()
    End Sub

End Class
