''' <summary>
''' The Criteria (1) screens, each opened as its menu item does: the shipped sample for the enabled
''' items, a picked .equ for the disabled ones (the demo keeps those items disabled).
''' </summary>
Public Class Criteria1Tests

    ''' <summary>Shows the screen, presses Button2 and returns what it opened, in order.</summary>
    <Fact>
    Public Sub CanSlimScoresTheSample()
        ' The expected lines and totals all depend on the shipped sample's figures.
        UseSample()
        Dim f As New Can_Slim
        ' The numbered list is in tx as soon as the form is built, before any button press.
        Assert.Contains("16. Decrease in D/E Ratio Y/Y", f.tx.Text)
        ' The first item opened is the report text.
        Dim report = Press(f)(0)
        Assert.Contains("EPS_G_Y/Y > CAGR_EPS_5_Yr:      True", report)
        Assert.Contains("EPS_Q_G > 15 %:      False", report)
        Assert.Contains("Total Points out of 16 = 6  Rating : Poor - Avoid.", report)
    End Sub

    <Fact>
    Public Sub MartinScoresAPickedFile()
        ' CMP 200 in field 8 over EPS 10 in field 111 gives P/E 20, under the sector 25 in field
        ' 132, so that point is True; field 66 at -5 fails EPS growth above zero.
        PickEqu(8, "200", 111, "10", 132, "25", 66, "-5")
        Dim f As New Martin
        Assert.Contains("1. P/E < P/E_Sector", f.tx.Text)
        Dim report = Press(f)(0)
        Assert.Contains("P/E < P/E_Sector:      True", report)
        Assert.Contains("EPS_G_Y/Y > 0:      False", report)
        ' Seven of ten points is not enough for this verdict.
        Assert.Contains("Total Points out of 10 = 7  Not A Martin Zweig Stock.", report)
    End Sub

    <Fact>
    Public Sub PeterScoresTheSample()
        UseSample()
        Dim report = Press(New Peter)(0)
        Assert.Contains(" ROCE > 15:      True", report)
        Assert.Contains("PEG < 0.75:      False", report)
        Assert.Contains("Total Points out of 7 = 3  Not A Peter Lynch Growth Stock.", report)
    End Sub

    <Fact>
    Public Sub ValueMomentumScoresAPickedFile()
        ' With Down in field 42 the uptrend point is lost, and one of five points is left.
        PickEqu(42, "Down", 29, "4000")
        Dim report = Press(New Value_Momentum)(0)
        Assert.Contains("CMP < = 0.75 * 52_Week_High:      True", report)
        Assert.Contains("Stock in Uptrend:      False", report)
        Assert.Contains("Total Points out of 5 = 1  Not A (Value + Momentum) Stock.", report)
        ' The second file passes all five tests, so no line in the report reads False.
        PickEqu(132, "100", 130, "100", 112, "1000000000", 42, "Up", 29, "100000")
        report = Press(New Value_Momentum)(0)
        Assert.DoesNotContain("False", report)
        Assert.Contains("Total Points out of 5 = 5  (Value + Momentum) Stock : BUY", report)
    End Sub

    <Fact>
    Public Sub PhilipScoresTheSample()
        UseSample()
        Dim report = Press(New Philip)(0)
        Assert.Contains(" NPM > NPM_Last_Year:      True", report)
        Assert.Contains(" PEG < 0.5:      False", report)
        Assert.Contains("Total Points out of 6 = 4  Not A Growth Stock.", report)
    End Sub

    <Fact>
    Public Sub DividendScoresAPickedFile()
        ' Dividend 5 in field 90 is below the 6 in field 89, losing the average dividend point,
        ' while 2.5 in field 85 passes CR of at least 2.
        PickEqu(85, "2.5", 90, "5", 89, "6")
        Dim f As New dividend
        Assert.Contains("5. Current Dividend > = Ave. Dividend of Last 5 Year", f.tx.Text)
        Dim report = Press(f)(0)
        Assert.Contains(" CR > = 2:      True", report)
        Assert.Contains(" Current Dividend > = Ave. Dividend of Last 5 Year:      False", report)
        Assert.Contains("Total Points out of 12 = 9  Not A Dividend Stock.", report)
    End Sub

    <Fact>
    Public Sub PiotroskiScoresTheSampleWithItsQuarterlyFile()
        ' The sample has its quarterly result file, so the press opens only the report and the
        ' dilution point is scored.
        UseSample()
        Dim f As New Piotroski
        Assert.Contains("7. No Dilution of Equity Compare to Last year.", f.tx.Text)
        Dim shown = Press(f)
        Assert.Equal(1, shown.Count)
        Assert.Contains("No Dilution of Equity Compare to Last year.:      True", shown(0))
        Assert.Contains("Operating Cash Flow > Net Income:      True", shown(0))
        Assert.Contains("Total Points out of 9 = 9  Rating : Excellent - Buy.", shown(0))
    End Sub

    <Fact>
    Public Sub JosephyScoresAPickedFileWithItsQuarterlyFile()
        ' ROE 20 in field 109 passes ROE above 15, and D/E 0.5 in field 79 fails D/E below 0.35.
        PickEqu(109, "20", 79, "0.5")
        Dim f As New Josephy
        Assert.Contains("11. D/E < 0.35", f.tx.Text)
        Dim shown = Press(f)
        ' The quarterly file is found, so no notice comes before the report.
        Assert.Equal(1, shown.Count)
        Assert.Contains(" ROE > 15:      True", shown(0))
        Assert.Contains(" D/E < 0.35:      False", shown(0))
        Assert.Contains(" No Stock Dilution.:      True", shown(0))
        Assert.Contains("Total Points out of 13 = 11  Rating : Good - Buy.", shown(0))
    End Sub

    <Fact>
    Public Sub MissingQuarterlyFileIsToldAndItsPointSkipped()
        ' Field 16 names a quarterly file that does not exist, so each screen shows its notice
        ' first and then a report without a dilution line; OPM 5 in field 63 fails the margin
        ' test.
        PickEqu(16, "no such quarterly file.csv", 63, "5")
        Dim shown = Press(New Piotroski)
        Assert.Equal("QTR Result File not Found", shown(0))
        Assert.DoesNotContain("Dilution", shown(1))
        Assert.Contains("OP_Margin > OP_Margin_Last_Year:      False", shown(1))
        ' The skipped point is lost, not taken off the total: Piotroski still scores out of 9 and
        ' Josephy out of 13.
        Assert.Contains("Total Points out of 9 = 7  Rating : Very Good - Buy.", shown(1))
        shown = Press(New Josephy)
        Assert.Equal("QTR Result File not Found, Parameters Skiped", shown(0))
        Assert.DoesNotContain("Dilution", shown(1))
        Assert.Contains("Total Points out of 13 = 10  Rating : Good - Buy.", shown(1))
    End Sub

    <Fact>
    Public Sub TempletonScoresTheSample()
        UseSample()
        Dim report = Press(New Templeton)(0)
        ' Seven of eight points still misses the bargain verdict.
        Assert.Contains(" P/E < P/E_5_Year_Average:      True", report)
        Assert.Contains(" P / B < 0.6:      False", report)
        Assert.Contains("Total Points out of 8 = 7  Not A John Templeton Bargain Stock.", report)
    End Sub

    <Fact>
    Public Sub FutureBlueScoresAPickedFile()
        ' EPS growth beats the sector 5 in field 119, but OPM does not beat the sector 20 in field
        ' 133; nine of eleven is enough for the BUY verdict.
        PickEqu(119, "5", 133, "20")
        Dim f As New Future_Blue
        Assert.Contains("8. OPM > OPM_Sector", f.tx.Text)
        Dim report = Press(f)(0)
        Assert.Contains(" EPS_G_Y/Y > EPS_G_Sector:      True", report)
        Assert.Contains(" OPM > OPM_Sector:      False", report)
        Assert.Contains("Total Points out of 11 = 9  Probable Future Blue Chip Stock : BUY", report)
    End Sub

    <Fact>
    Public Sub HighRoeScoresAPickedFile()
        ' ROE 20 in field 109 passes ROE above 15, while the sector NPM of 20 in field 123 is not
        ' beaten.
        PickEqu(109, "20", 123, "20")
        Dim f As New High_ROE
        Assert.Contains("7. NPM > NPM_Sector", f.tx.Text)
        Dim report = Press(f)(0)
        Assert.Contains(" ROE > 15:      True", report)
        Assert.Contains(" NPM > NPM_Sector:      False", report)
        Assert.Contains("Total Points out of 9 = 5  Not A Resonably Priced ROE.", report)
    End Sub

    <Fact>
    Public Sub RobinScoresAPickedFile()
        ' Volume 2000 in field 43 is at least 1.25 times the 1000 average in field 44, that is
        ' 1250; Down in field 42 loses the trend point.
        PickEqu(43, "2000", 44, "1000", 42, "Down")
        Dim report = Press(New Robin)(0)
        Assert.Contains(" Volume > = 1.25 * Average_Volume:      True", report)
        Assert.Contains(" Stock in Up Trend:      False", report)
        Assert.Contains("Total Points out of 7 = 5  No Inherent Value - Avoid.", report)
    End Sub

    <Fact>
    Public Sub SuperScoresAPickedFile()
        ' CAGR 20 in field 53 passes the test for above 15, and Hold in field 28 fails the
        ' consensus BUY point.
        PickEqu(53, "20", 28, "Hold")
        Dim report = Press(New Super)(0)
        Assert.Contains(" CAGR_EPS_5_year > 15:      True", report)
        Assert.Contains(" Consensus BUY Rating by 3 Brokers:      False", report)
        Assert.Contains("Total Points out of 6 = 4  Not A Super Stock.", report)
    End Sub

    <Fact>
    Public Sub JamesScoresAPickedFile()
        ' Sales growth 12 in field 76 passes the test for at least 10, and D/E 0.3 in field 79
        ' fails the test for at most 0.2.
        PickEqu(76, "12", 79, "0.3")
        Dim report = Press(New James)(0)
        Assert.Contains(" Sales_G_Y/Y > = 10:      True", report)
        Assert.Contains(" D/E <  = 0.2:      False", report)
        Assert.Contains("Total Points out of 6 = 4  Not A Bargain Stock.", report)
    End Sub

    <Fact>
    Public Sub PsrScoresTheSample()
        UseSample()
        Dim report = Press(New PSR)(0)
        Assert.Contains("EPS_G_Q/Q > 0:      True", report)
        Assert.Contains("PSR < 1:      False", report)
        ' Five of six points on the sample still reads as not satisfied.
        Assert.Contains("Total Points out of 6 = 5  PSR Criteria not Satisfied.", report)
    End Sub

End Class
