''' <summary>
''' Runs the screens that read a share's data file through the global file_name, presses Button2,
''' and checks the text Modal captures, either the report window's text or the single message box
''' that refuses a figure. Each test puts the data in place before the form is created and shown.
''' UseSample points file_name at the shipped sample. PickEqu writes a copy with chosen fields
''' changed and points file_name at that copy. Scores are checked through the report's True/False
''' lines and its closing total.
''' </summary>
Public Class MissingFormsDataTests

    <Fact>
    Public Sub RelativePricesShareAtSectorMultiples()
        UseSample()
        Dim f As New relative
        f.Show()
        ' The report window is the first window opened, so shown(0) is the whole report.
        Dim shown = Modal(Sub() f.Button2.PerformClick())
        ' Sample: sector P/E 21.96 x EPS 110; sector EV/EBITDA 13.37 x (15 % of sales 825000),
        ' less debt 24000 + 15000, plus cash 40000, over 600 shares.
        Assert.Contains("Share Price at Sector P/E:      2415.6" & vbCrLf, shown(0))
        Assert.Contains("Share Price at Sector EV / EBITDA:      2759.23" & vbCrLf, shown(0))
        Assert.Contains("Average Relative Share Price:      2478" & vbCrLf, shown(0))
        ' The sample's CMP of 2420 is below 2478.
        Assert.Contains("CMP < Relative Share Price : Undervalued : BUY", shown(0))
        f.Close()
    End Sub

    <Fact>
    Public Sub RelativeRefusesFiguresNotAboveZero()
        UseSample()
        Dim f As New relative
        f.Show()
        ' Each zero is met by its own check; the checks run EPS, book value, sales, shares.
        Dim boxes = {f.cb10, f.cb13, f.bva, f.cb6}
        Dim names = {"# of Shares", "Sales", "Book Value", "EPS"}
        For k As Integer = 0 To 3
            boxes(k).Text = "0"
            Dim shown = Modal(Sub() f.Button2.PerformClick())
            Assert.Equal({"Value of " & names(k) & " cannot be < = 0.0"}, shown.ToArray())
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub CompareSetsCompanyBesideSector()
        UseSample()
        Dim f As New compare
        f.Show()
        Dim shown = Modal(Sub() f.Button2.PerformClick())
        ' Sample: CMP 2420, EPS 110, EPS growth 10, OPM 15, sales growth 5 years 9.67.
        Assert.Contains("P/E:      22      Sector:      21.96      Worse", shown(0))
        Assert.Contains("PEG:      2.2      Sector:      1.95      Worse", shown(0))
        Assert.Contains("OPM in %:      15      Sector:      14.93      Better", shown(0))
        Assert.Contains("Sales_G_Last_5_Year in %:      9.67      Sector:      8.24      Better", shown(0))
        f.Close()
    End Sub

    <Fact>
    Public Sub BanksScoresPickedFile()
        ' NPA 3 fails; ROE 18, P/BV 2400 / 1200 = 2 against 2.5, P/E 2400 / 120 = 20 against 25
        ' and CAGR 12 hold.
        PickEqu(48, "3", 109, "18", 8, "2400", 117, "1200", 128, "2.5", 111, "120", 132, "25", 53, "12")
        Dim f As New Banks
        f.Show()
        Dim shown = Modal(Sub() f.Button2.PerformClick())
        Assert.Contains(" NPA < = 2:      False", shown(0))
        Assert.Contains(" P/BV < = Sector P/BV:      True", shown(0))
        ' Four of the five checks hold, and four still falls short of a good bank stock.
        Assert.Contains("Total Points out of 5 = 4  Not a Good Bank Stock.", shown(0))
        f.Close()
    End Sub

    <Fact>
    Public Sub ValueBuy1ScoresPickedFile()
        ' Normalized ROE 36 / (1000 / 500) = 18, P/E 20 and P/BV 2 hold; D/E 1.5 fails.
        PickEqu(8, "1000", 117, "500", 109, "36", 111, "50", 132, "25", 128, "2.5", 79, "1.5")
        Dim f As New Value_Buy_1
        f.Show()
        Dim shown = Modal(Sub() f.Button2.PerformClick())
        Assert.Contains(" Normalized ROE > 15:      True", shown(0))
        Assert.Contains(" D/E < = 1:      False", shown(0))
        Assert.Contains("Total Points out of 4 = 3  Not a Value Buy.", shown(0))
        f.Close()
    End Sub

    <Fact>
    Public Sub ValueBuy2ScoresSample()
        UseSample()
        Dim f As New Value_Buy_2
        f.Show()
        Dim shown = Modal(Sub() f.Button2.PerformClick())
        Assert.Contains(" Earning Yield > Risk Free Return:      False", shown(0))
        Assert.Contains(" EPS > EPS_2_Year_Back:      True", shown(0))
        Assert.Contains("Total Points out of 4 = 2  Not a Value Buy.", shown(0))
        f.Close()
    End Sub

End Class
