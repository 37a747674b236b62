''' <summary>
''' The screens of the menus Criteria (2), Criteria (3) and Time to Sell ?: each opened as its menu
''' handler opens it (the sample file, or a picked file for the items the demo disables), scored
''' by its button, and read in the report window.
''' </summary>
Public Class Criteria23Tests

    <Fact>
    Public Sub TurnAroundScoresPickedFile()
        ' Analysts rate it Buy; the stock is not in an uptrend.
        PickEqu(28, "Buy", 41, "No")
        Dim f As New Turn_Around
        Dim r = Assert.Single(Press(f))
        Assert.Contains("Buy Rating by 3 Analysist:      True", r)
        Assert.Contains("Stock in Uptrend:      False", r)
        Assert.Contains("Total Points out of 6 = 5  Not A Turn Around Stock.", r)
    End Sub

    <Fact>
    Public Sub NewHighScoresPickedFile()
        ' CMP 95 lies within 15 % of the 52 W high 100; volume 1000 is not 1.5 times its average.
        PickEqu(8, "95", 29, "100", 43, "1000", 44, "1000")
        Dim f As New New_High
        Dim r = Assert.Single(Press(f))
        Assert.Contains("CMP Lies within 15 % of 52 W High.:      True", r)
        Assert.Contains("Volume > = 1.5 * Ave. Volume:      False", r)
        Assert.Contains("Total Points out of 5 = 1  Not A New High Momentum Stock.", r)
    End Sub

    <Fact>
    Public Sub SPGrowthScoresPickedFile()
        ' P/E 100 / 10 = 10 is below 1.5 * sector P/E 20.
        PickEqu(28, "Buy", 8, "100", 111, "10", 132, "20")
        Dim f As New SP_G
        Dim r = Assert.Single(Press(f))
        Assert.Contains("Consensus Buy Rating by 3 Analysists:      True", r)
        Assert.Contains("P/E > = 1.5 * P/E_Sector:      False", r)
        Assert.Contains("Total Points out of 4 = 1  Not A  S & P Growth Stock.", r)
    End Sub

    <Fact>
    Public Sub RapidGrowthScoresPickedFile()
        ' Sales grow 20 % a year; EPS grows 10 %, slower than sales.
        PickEqu(76, "20", 66, "10")
        Dim f As New Rapid_Growth
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" Sales_G_Y/Y > 15:      True", r)
        Assert.Contains(" EPS_G_Y/Y > =  Sales_G_Y/Y:      False", r)
        Assert.Contains("Total Points out of 7 = 5  It is not a Rapidly Growing Stock.", r)
    End Sub

    <Fact>
    Public Sub TimelessScoresPickedFile()
        ' Net worth 300 + 200 over gross block 800 holds; P/E 100 / 5 = 20 and E/P 5 % against
        ' twice the bond's 8 % fail.
        PickEqu(58, "300", 59, "200", 101, "800", 8, "100", 111, "5", 4, "8")
        Dim f As New Timeless
        Dim r = Assert.Single(Press(f))
        Assert.Contains("Networth / Gross Block > = 0.50:      True", r)
        Assert.Contains("P/ E < = 10:      False", r)
        Assert.Contains("Total Points out of 3 = 1  Not A Timeless Stock.", r)
    End Sub

    <Fact>
    Public Sub IncomeTaxScoresPickedFile()
        ' Tax growth 5, P/E 10 and yield 2 % hold; P/B 100 / 20 = 5 fails.
        PickEqu(94, "5", 8, "100", 111, "10", 117, "20", 90, "2")
        Dim f As New Income_tax
        Dim r = Assert.Single(Press(f))
        Assert.Contains("Yield > 1 %:      True", r)
        Assert.Contains("P/B < = 2:      False", r)
        Assert.Contains("Total Points out of 4 = 3  Income Tax Criteria is not Satisfied.", r)
    End Sub

    <Fact>
    Public Sub NetCashScoresPickedFile()
        ' Cash 300 is 30 % of market cap 100 x 10; D/E 0.5 fails.
        PickEqu(8, "100", 52, "10", 112, "300", 79, "0.5")
        Dim f As New Net_Cash
        Dim r = Assert.Single(Press(f))
        Assert.Contains("Net Cash / Mkt Cap > = 20 %:      True", r)
        Assert.Contains("D/E <= 0.1:      False", r)
        Assert.Contains("Total Points out of 6 = 3  Cash Selection Criteria Not Satisfied.", r)
    End Sub

    <Fact>
    Public Sub StrongScoresPickedFile()
        ' CR 2.5 holds; ROE 20 fails.
        PickEqu(85, "2.5", 109, "20")
        Dim f As New Strong
        Dim r = Assert.Single(Press(f))
        Assert.Contains("CR > = 2:      True", r)
        Assert.Contains("ROE > = 25:      False", r)
        Assert.Contains("Total Points out of 8 = 5  Not A  Strong Value Stock.", r)
    End Sub

    <Fact>
    Public Sub SPValueScoresPickedFile()
        ' P/BV 100 / 100 = 1 is within 0.75 * 2; P/E 100 / 5 = 20 is above 0.75 * 20.
        PickEqu(8, "100", 117, "100", 128, "2", 111, "5", 132, "20")
        Dim f As New SP_V
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" P/BV < = 0.75 * P/BV_Sector:      True", r)
        Assert.Contains("P/E < = 0.75 * P/E_Sector:      False", r)
        Assert.Contains("Total Points out of 4 = 3  Not A  S & P Value Stock.", r)
    End Sub

    <Fact>
    Public Sub TakeOverScoresPickedFile()
        ' Cash per share 2000 / 10 = 200 is 2 x CMP 100; D/E 1.5 fails.
        PickEqu(8, "100", 52, "10", 112, "2000", 79, "1.5")
        Dim f As New takeover
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" Cash Per Share  > = 1.25 * CMP:      True", r)
        Assert.Contains(" D/E < = 1.0:      False", r)
        Assert.Contains("Total Points out of 4 = 3  Company is not a Take Over Target.", r)
    End Sub

    <Fact>
    Public Sub OurOwnScoresPickedFileAndCountsALossInTheCurrentYear()
        ' A loss this year (EPS -2) fails "No Loss" whatever the price, and its negative PEG fails too.
        PickEqu(111, "-2", 79, "0.4")
        Dim f As New Our_Own
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" D/E < = 0.6:      True", r)
        Assert.Contains(" No Loss in Last 5 Year:      False", r)
        Assert.Contains(" PEG < = 1.0:      False", r)
        Assert.Contains("Total Points out of 32 = 14  Rating : Poor - Avoid.", r)
    End Sub

    <Fact>
    Public Sub BluechipScoresPickedFile()
        ' IC 6 holds; no dividend fails.
        PickEqu(88, "6", 90, "0")
        Dim f As New Bluechip
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" IC > = 5:      True", r)
        Assert.Contains(" DIV > 0:      False", r)
        Assert.Contains("Total Points out of 15 = 8  It is Not a Blue Chip Stock.", r)
    End Sub

    <Fact>
    Public Sub MoatScoresPickedFileWithItsEpsFactor()
        ' P/FCF 15 holds; CAGR EPS 12 beats the sector's 10 but not 1.3 times it.
        PickEqu(9, "15", 53, "12", 120, "10")
        Dim f As New Moat
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" P/FCF > 0:      True", r)
        Assert.Contains(" CAGR_EPS_5_Year > = 1.3 * CAGR_EPS_Sector_5_year:      False", r)
        Assert.Contains("Total Points out of 7 = 5  Company is Not Having Moat.", r)
    End Sub

    <Fact>
    Public Sub UnLovedScoresPickedFile()
        ' Book value grows 4 % a year; a rising ROE (3 %) fails the un-loved rule.
        PickEqu(116, "4", 103, "3")
        Dim f As New Un_Loved
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" CAGR_BV_5_Year > 0:      True", r)
        Assert.Contains(" ROE_G_Y/Y < 0:      False", r)
        Assert.Contains("Total Points out of 10 = 8  It is Not a Sound but Un-Loved Stock.", r)
    End Sub

    <Fact>
    Public Sub BargainScoresPickedFile()
        ' P/BV 100 / 200 = 0.5, D/E 1, IC 6 and CAGR 12 hold; ROE 5 fails.
        PickEqu(8, "100", 117, "200", 109, "5", 79, "1", 88, "6", 53, "12")
        Dim f As New Bargain
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" P/BV < = 0.8:      True", r)
        Assert.Contains(" ROE > = 10:      False", r)
        Assert.Contains("Total Points out of 5 = 4  Not a Bargain Value Stock.", r)
    End Sub

    <Fact>
    Public Sub NeffScoresSample()
        UseSample()
        Dim f As New NEFF
        Dim r = Assert.Single(Press(f))
        Assert.Contains("CAGR_EPS_5_Year > 0:      True", r)
        Assert.Contains("P/ E < = 10:      False", r)
        Assert.Contains("Total Points out of 6 = 3  Not A John Neff Growth Stock.", r)
    End Sub

    <Fact>
    Public Sub WalterScoresSample()
        UseSample()
        Dim f As New Walter
        Dim r = Assert.Single(Press(f))
        Assert.Contains("CMP should lie between 52 W & All time High/Low (5 Year):      True", r)
        Assert.Contains("P/BV < = 1.0:      False", r)
        Assert.Contains("Total Points out of 5 = 4  Not A Walter Schloss Value Stock.", r)
    End Sub

    <Fact>
    Public Sub GrahamScoresSample()
        UseSample()
        Dim f As New Graham
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" WC > = Debt + Contingent Liabilities:      True", r)
        Assert.Contains(" P/E * P/BV < = 22:      False", r)
        Assert.Contains("Total Points out of 8 = 4  It is not a Garaham Type Value Stock.", r)
    End Sub

    <Fact>
    Public Sub CashFlowScoresSample()
        UseSample()
        Dim f As New cf
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" Cash_Flow From Operation > 0:      True", r)
        Assert.Contains(" CAGR_EPS_5_Year > = 12:      False", r)
        Assert.Contains("Total Points out of 10 = 6  Selection Criteria Not Satisfied.", r)
    End Sub

    <Fact>
    Public Sub BuffetScoresSample()
        ' The sample meets all six rules.
        UseSample()
        Dim f As New Buffet
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" Debt < = 5 * Net Profit:      True", r)
        Assert.Contains("Total Points out of 6 = 6  This is A Buffet Stock : BUY", r)
    End Sub

    <Fact>
    Public Sub ReasonScoresSample()
        ' The sample meets none of the four rules.
        UseSample()
        Dim f As New reason
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" PEG < = 1.0:      False", r)
        Assert.Contains("Total Points out of 4 = 0  Not a Bargain Value Stock.", r)
    End Sub

    <Fact>
    Public Sub InflationScoresSample()
        UseSample()
        Dim f As New Inflation
        Dim r = Assert.Single(Press(f))
        Assert.Contains(" Ave_3_Year_NPM > = 5 %:      True", r)
        Assert.Contains(" (Price to Sale Ratio) PSR < = 0.75:      False", r)
        Assert.Contains("Total Points out of 5 = 3  Criteria is Not Satified.", r)
    End Sub

    <Fact>
    Public Sub SellMeScoresPickedFileWithItsRatioAndQuarterlyFiles()
        ' Beta 0.3 is a sell signal; the sample's ratio file gives 34.51 working-capital days and
        ' its quarterly file no rise in shares.
        PickEqu(6, "0.3")
        Dim f As New Sell_Me
        Dim r = Assert.Single(Press(f))
        Assert.Contains("Beta < 0.5:      TRUE : SELL", r)
        Assert.Contains("WC Days > = 170 Days:      FALSE : HOLD", r)
        Assert.Contains("Dilution of Stock:      FALSE : HOLD", r)
        Assert.Contains("Total SELL Points out of 35 = 6  :  % SELL  = 17.14", r)
    End Sub

End Class
