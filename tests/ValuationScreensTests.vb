Imports System.Reflection

''' <summary>
''' The screens of the Share Valuation_1 and Share Valuation_2 menus, each opened as its menu
''' handler opens it, on the shipped sample or on a picked .equ.
''' </summary>
Public Class ValuationScreensTests

    ''' <summary>The report line that starts with the given label.</summary>
    Private Shared Function LineOf(report As String, label As String) As String
        ' Splits on CRLF with empty entries dropped. Returns Nothing when no line starts with the
        ' label, which makes the caller's Assert.Equal fail on that line.
        For Each line As String In report.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            If line.StartsWith(label) Then Return line
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub ShareNormalReportsCostOfEquityAndRefusesZeroROE()
        UseSample()
        Dim f As New Share_Normal
        f.Show()
        ' These are read after Show, so they are the values the form's Load put into the boxes.
        Dim rf = Val(f.cbz.Text), m = Val(f.cb2.Text), b = Val(f.cb3.Text)
        ' Cost of equity is rf + b × (m − rf), rounded and held as Single so that CStr matches the
        ' report's text.
        Dim cofe As Single = CSng(Math.Round(CSng(rf + b * (m - rf)), 2))
        ' Growth is cb5 × ROE / 100, with ROE taken from cb4.
        Dim growth As Single = CSng(Math.Round(CSng(Val(f.cb5.Text) * Val(f.cb4.Text) / 100), 2))
        Dim report = Modal(Sub() f.Button2.PerformClick())(0)
        Assert.Equal("Cost of Equity in %:      " & CStr(cofe), LineOf(report, "Cost of Equity in %"))
        Assert.Equal("Expected Growth in Income per Year in %:      " & CStr(growth), LineOf(report, "Expected Growth"))
        Assert.DoesNotContain("NaN", report)
        ' A zero ROE is refused by a single message box, with no report.
        f.cb4.Text = "0"
        Assert.Equal({"Value of ROE cannot be < = 0.0"}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        f.Close()
    End Sub

    <Fact>
    Public Sub ShareDDMReportsGrowthAndRefusesZeroEPS()
        UseSample()
        Dim f As New share_DDM
        f.Show()
        ' This is the same growth product as in Share_Normal. Year one EPS is EPS × (1 + growth /
        ' 100); for example, 110 at 10 % gives 121.
        Dim growth As Single = CSng(Math.Round(CSng(CSng(Val(f.cb5.Text) / 100) * Val(f.cb4.Text)), 2))
        Dim eps1 As Double = Math.Round(Val(f.cb6.Text) * CSng(growth / 100 + 1), 2)
        Dim report = Modal(Sub() f.Button2.PerformClick())(0)
        Assert.Equal("Expected Growth in Income per Year in %:      " & growth, LineOf(report, "Expected Growth"))
        Assert.Equal("EPS in Year No. 1:      " & eps1, LineOf(report, "EPS in Year No. 1"))
        f.cb6.Text = "0"
        Assert.Equal({"Value of EPS cannot be < = 0.0"}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        f.Close()
    End Sub

    <Fact>
    Public Sub ShareCyclicalReportsItsOwnLinesOnlyAndRefusesZeroCashFlow()
        UseSample()
        Dim f As New share_cyclical
        f.Show()
        ' ep is the cost of equity; rg is cb12 − cb11, held at 0 when negative.
        Dim ep As Single = CSng(Math.Round(CSng(Val(f.cbz.Text) + Val(f.cb3.Text) * (Val(f.cb2.Text) - Val(f.cbz.Text))), 2))
        Dim rg As Single = CSng(Math.Round(CSng(Val(f.cb12.Text) - Val(f.cb11.Text)), 2))
        If rg < 0 Then rg = 0
        ' EV = cash flow × (1 + rg/100) × (1 − rg/ep) / ((ep − rg)/100).
        Dim ev As Double = Val(f.cb9.Text) * CSng(rg / 100 + 1) * (1 - rg / ep) / (ep / 100 - rg / 100)
        ev = Math.Round(ev, 2)
        ' a4 is preset with a stray line. Its absence from the report shows this screen builds the
        ' report afresh instead of appending to a4.
        a4 = "Line left by another screen" + vbCrLf
        Dim report = Modal(Sub() f.Button2.PerformClick())(0)
        Assert.DoesNotContain("Line left by another screen", report)
        Assert.Equal("Present Value of Enterprise (EV):      " & ev, LineOf(report, "Present Value of Enterprise"))
        ' cb12 at 99 lifts rg to or past ep, which is refused.
        f.cb12.Text = "99"
        Assert.Equal({"Real Expected Growth cannot be > = Cost of Equity"}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        ' cb12 is still 99, yet only the cash flow message appears, so that check runs before the
        ' growth check.
        f.cb9.Text = "0"
        Assert.Equal({"Value of Net Cash Flow cannot be < = 0.0"}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        f.Close()
    End Sub

    <Fact>
    Public Sub ShareGrowthReportsSalesAfterFiveYearsAndRefusesZeroEVToSales()
        UseSample()
        Dim f As New share_growth
        f.Show()
        ' The growth rate is held at 3 % at least. With cb14 at 2, x1 = 1.03, and sales grow by
        ' 1.03^5 ≈ 1.159.
        Dim x1 As Single = CSng(Math.Max(Val(f.cb14.Text), 3) / 100 + 1)
        Dim sales As Double = Math.Round(Val(f.cb13.Text) * x1 ^ 5, 2)
        Dim report = Modal(Sub() f.Button2.PerformClick())(0)
        Assert.Equal("Expected Sales after 5 Years:      " & sales, LineOf(report, "Expected Sales after"))
        f.cb16.Text = "0"
        Assert.Equal({"Value of EV/Sales cannot be < = 0.0"}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        f.Close()
    End Sub

    <Fact>
    Public Sub GrahamValueFromEPSGrowthAndRate()
        UseSample()
        Dim f As New bg_iv
        f.Show()
        ' EPS × (8.5 + 2 × growth) × 4.4 / rate, rounded to two places.
        Dim expected = Math.Round(Val(f.g1.Text) * (8.5 + 2 * Val(f.g2.Text)) * 4.4 / Val(f.g3.Text), 2)
        f.Button2.PerformClick()
        Assert.Equal(expected.ToString, f.sss.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub CigarButtValueAndRefusalOfANegativeValue()
        UseSample()
        Dim f As New cigar_butt
        f.Show()
        ' (g1 − g2 − g3) / g4 × 2/3.
        Dim expected = Math.Round((Val(f.g1.Text) - Val(f.g2.Text) - Val(f.g3.Text)) / Val(f.g4.Text) * 2 / 3, 2)
        ' A feasible case opens no window and no message box; the value only lands in sss.
        Assert.Empty(Modal(Sub() f.Button2.PerformClick()))
        Assert.Equal(expected.ToString, f.sss.Text)
        ' g2 one above g1, with g3 at zero, makes the numerator −1, which is refused.
        f.g2.Text = CStr(Val(f.g1.Text) + 1)
        f.g3.Text = "0"
        Assert.Equal({"This Approach is not Feasible"}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        f.Close()
    End Sub

    <Fact>
    Public Sub BuffettPageIsOpenedFromTheDataFolder()
        UseSample()
        Dim f As New f3
        ' Watch goes in before Show, so the navigation made while the form loads is recorded.
        Dim pages = NavigationRecorder.Watch(f.WebBrowser1)
        f.Show()
        ' The page path is apppathx joined with a forward slash.
        Assert.Equal({apppathx + "/Buffett.htm"}, pages.ToArray())
        Assert.True(File.Exists(pages(0)))
        f.Close()
    End Sub

    <Fact>
    Public Sub HistoricPEOfAPickedFileAndRefusalOfAZeroHighPrice()
        ' With no changes, this is a plain copy of the sample in a new folder.
        PickEqu()
        Dim f As New pe
        f.Show()
        ' Each year's P/E is the midpoint of high and low over that year's EPS, and the five are
        ' averaged.
        Dim mid = Function(h As TextBox, l As TextBox, eps As TextBox) 0.5 * (Val(h.Text) + Val(l.Text)) / Val(eps.Text)
        Dim avpe = Math.Round((mid(f.cb1x, f.cb1y, f.cb6) + mid(f.hp1, f.lp1, f.cb36) + mid(f.hp2, f.lp2, f.cb37) +
                               mid(f.hp3, f.lp3, f.cb38) + mid(f.hp4, f.lp4, f.cb39)) / 5, 2)
        Dim report = Modal(Sub() f.Button2.PerformClick())(0)
        Assert.Equal("Historic Average P / E of Last 5 Years = " & avpe.ToString, LineOf(report, "Historic Average"))
        f.Close()
        ' Field 35 set to zero is caught by the high price check; a new form reads the new file.
        PickEqu(35, "0")
        f = New pe
        f.Show()
        Assert.Equal({"High Price cannot be < = 0.0"}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        f.Close()
    End Sub

    <Fact>
    Public Sub NPMSalesGrowthLowerValueAndRefusalOfZeroEPS()
        UseSample()
        Dim f As New NPM_Sales_G
        f.Show()
        Dim least As Double = Double.MaxValue
        ' The lowest of thirteen growth figures sets the rate, raised to half of ucb65 when it
        ' falls below that.
        For Each box In {f.cb20, f.cb21x, f.cb21y, f.cb28, f.cb6y, f.cb12, f.cb24, f.cb15x, f.cb13x, f.cb15y, f.cb54, f.cb56, f.cb55}
            least = Math.Min(least, Val(box.Text))
        Next
        least = Math.Max(least, 0.5 * Val(ucb65))
        Dim x = least / 100 + 1
        ' Five times EPS compounded for five years at that rate.
        Dim low = Math.Round(5 * (Val(f.cb6.Text) * x * x * x * x * x), 2)
        Dim report = Modal(Sub() f.Button2.PerformClick())(0)
        Assert.Equal("Conservative Lower Limiting Value of Stock = " & low.ToString, LineOf(report, "Conservative Lower"))
        f.cb6.Text = "0"
        Assert.Equal({"EPS cannot be < = 0.0"}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        f.Close()
    End Sub

    ''' <summary>Module22.balance fills the default FCF instance from the P and L file, so the test opens that one.</summary>
    <Fact>
    Public Sub FreeCashFlowOfAPickedFileAndRefusalOfANegativeCashFlow()
        PickEqu()
        ' This is the default instance. Once it is closed and disposed, AppForms.FCF gives a new
        ' one for the second file.
        Dim f As FCF = AppForms.FCF
        f.Show()
        Dim shares = Val(f.cb10.Text)
        ' (cash flow − (bva − sbv) × shares × 0.5 + dep) / shares.
        Dim fcf = Math.Round((Val(f.cb9.Text) - (Val(f.bva.Text) - Val(f.sbv.Text)) * shares * 0.5 + Val(f.dep.Text)) / shares, 2)
        Dim report = Modal(Sub() f.Button2.PerformClick())(0)
        ' The test never sets sbv, so a non-empty value shows the form filled it when it opened.
        Assert.NotEqual("", f.sbv.Text)
        Assert.Equal("Free Cash Flow Per Share = " & fcf, LineOf(report, "Free Cash Flow Per Share"))
        f.Close()
        ' Field 115 at −5 gives a negative cash flow, refused with one message.
        PickEqu(115, "-5")
        f = AppForms.FCF
        f.Show()
        Assert.Equal({"Cash Flow is -ve."}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        f.Close()
    End Sub

    <Fact>
    Public Sub TechnicalsScoreTheUpTrendAndRefuseAZeroAverageVolume()
        UseSample()
        Dim f As New technicals
        f.Show()
        Assert.Equal("Up", f.t4.Text)
        ' The test checks that t4 is Up before counting a fixed 17. Another 17 each comes from t1
        ' Up, t2 Up and t3 Yes, and 16 each from the two checks below, so the top score is 100.
        Dim points = 17 + If(f.t1.Text = "Up", 17, 0) + If(f.t2.Text = "Up", 17, 0) + If(f.t3.Text = "Yes", 17, 0)
        ' Volume must be above one and a half times the average and above 100000.
        If Val(f.t5.Text) > 1.5 * Val(f.t6.Text) And Val(f.t5.Text) > 100000 Then points += 16
        If Val(f.t9.Text) > Val(f.t8.Text) And Val(f.t8.Text) > Val(f.t7.Text) Then points += 16
        Dim report = Modal(Sub() f.Button2.PerformClick())(0)
        Assert.StartsWith("Total Points out of 100 = " & points & "  Up Trend is ", LineOf(report, "Total Points"))
        f.t6.Text = "0"
        Assert.Equal({"Value of Ave. Volume cannot be < = 0.0"}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        f.Close()
    End Sub

    ''' <summary>The EBIT term takes the EBIT amount, margin x sales / 100, over the gross block.</summary>
    <Fact>
    Public Sub ZScoreOfALargeManufacturerAndRefusalOfZeroEPS()
        UseSample()
        Dim f As New Z_Scroe
        f.Show()
        ' debt joins the two debt fields. In the Z sum below, four terms divide by assets and one
        ' divides by debt.
        Dim assets = Val(f.cb70.Text), shares = Val(f.cb10.Text), debt = Val(f.cb8.Text) + Val(f.cb8x.Text)
        Dim ebit = Val(f.cb69.Text) * Val(f.cb13.Text) / 100
        ' The terms are cb48/assets, (EPS × shares × cb5/100)/assets, EBIT/assets, cb1 ×
        ' shares/debt and sales/assets.
        Dim z = 1.2 * (Val(f.cb48.Text) / assets) + 1.4 * (Val(f.cb6.Text) * shares * Val(f.cb5.Text) / 100 / assets) +
                3.3 * (ebit / assets) + 0.6 * (Val(f.cb1.Text) * shares / debt) + 0.999 * (Val(f.cb13.Text) / assets)
        Dim report = Modal(Sub() f.Button2.PerformClick())(0)
        ' The report's Z line ends with the value rounded to two places.
        Assert.EndsWith(":      " & CStr(Math.Round(z, 2)), LineOf(report, "Z Value is"))
        f.cb6.Text = "0"
        Assert.Equal({"Value of EPS cannot be < = 0.0"}, Modal(Sub() f.Button2.PerformClick()).ToArray())
        f.Close()
    End Sub

    <Fact>
    Public Sub AssetRatingOfAnInterestCover()
        Dim f As New asset_rating
        f.Show()
        f.ic.Text = "5"
        f.Button2.PerformClick()
        ' An interest cover of 5 gives rating A- and 0.97 in sf.
        Assert.Equal({"A-", "0.97"}, {f.rate.Text, f.sf.Text})
        f.Close()
    End Sub

    <Fact>
    Public Sub ProjectedEPSAndPEPageIsOpenedFromTheDataFolder()
        UseSample()
        Dim f As New project_pe
        Dim pages = NavigationRecorder.Watch(f.WebBrowser1)
        f.Show()
        Assert.Equal({apppathx + "/pe_project.htm"}, pages.ToArray())
        Assert.True(File.Exists(pages(0)))
        f.Close()
    End Sub

    <Fact>
    Public Sub ProjectedNPMPageIsOpenedFromTheDataFolder()
        UseSample()
        Dim f As New npm
        Dim pages = NavigationRecorder.Watch(f.WebBrowser1)
        f.Show()
        Assert.Equal({apppathx + "/npm_project.htm"}, pages.ToArray())
        Assert.True(File.Exists(pages(0)))
        f.Close()
    End Sub

    <Fact>
    Public Sub NextYearPEFromPriceEPSAndGrowth()
        UseSample()
        Dim f As New next_pe
        f.Show()
        ' Load fills g1 with ucb1 / ucb6, rounded to two places.
        Assert.Equal(Math.Round(Val(ucb1) / Val(ucb6), 2).ToString, f.g1.Text)
        ' The result is g1 plus half of g2.
        Dim expected = Math.Round(Val(f.g1.Text) + 0.5 * Val(f.g2.Text), 2)
        f.Button2.PerformClick()
        Assert.Equal(expected.ToString, f.sss.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub NormalizedROEIsROEOverPriceToBook()
        UseSample()
        Dim f As New normal_roe
        f.Show()
        ' g1 / (g2 / g3); with 36, 1000 and 500 this is 36 / 2 = 18.
        Dim expected = Math.Round(Val(f.g1.Text) / (Val(f.g2.Text) / Val(f.g3.Text)), 2)
        f.Button2.PerformClick()
        Assert.Equal(expected.ToString, f.sss.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub YearsToDoubleByTheRuleOf72()
        Dim f As New double_me
        f.Show()
        f.g1.Text = "9"
        f.Button2.PerformClick()
        ' 72 / 9 = 8 years.
        Assert.Equal(Math.Round(72 / 9, 2).ToString, f.sss.Text)
        f.Close()
    End Sub

End Class
