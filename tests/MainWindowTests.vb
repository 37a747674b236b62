Public Class MainWindowTests

    <Fact>
    Public Sub StartOpensMainWindowWithItsMenus()
        UseSample()
        Dim main As Form = AppForms.Valuation_Shares
        main.Show()
        Dim menus = CType(main.Controls("MenuStrip1"), MenuStrip).Items
        Dim names As New List(Of String)
        For Each item As ToolStripItem In menus
            names.Add(item.Text)
        Next
        Assert.Equal({"Info", "Equity Data File", "Share Valuation_1", "Share Valuation_2", "Criteria (1)",
                      "Criteria (2)", "Criteria  (3)", "Time to Sell ?"}, names.ToArray())
        Assert.Equal(Dir, apppathx)
        main.Close()
    End Sub

End Class
