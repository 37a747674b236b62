<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Valuation_Shares
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Valuation_Shares))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FundaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisclaimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditShareFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TempleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShareValuationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IntrinsicSharePriceOfANormalCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IntrinsicSharePriceUsingDivDiscountModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IntrinsicSharePriceOfACyclicalCompanyUsingDCFModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IntrinsicSharePriceOfAGrowthCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RelativeSharePriceValuationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SectorComparisonMethodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BenjaminGrahamsIntrinsicValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CigarButtValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ValuationUsingHistoricPEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MinNPMAndSalesGrowthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FreeCashFlowCalcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShareValuation2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TechnicalsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PivotSupportResistanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BankruptcyPredictionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AssetRatingSurvivalFactorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProjectedEPSPESalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProjectedNPMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExpectedNextYearPEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NormalizedROEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CAGRCalcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LongTermExpectedROEOfStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TimeReqdToDoubleTheInvestmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BreakEvenInterestRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScreensToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WilliamONeillCanSlimToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MartinZweigGrowthMomentumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PeterLynchGrowthCriteriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ValueMomentumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PhilipFishnerGrowthStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GeraldineWeissLiteDividendCriteriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PiotrosksFScoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PiotroskisSelfStockComarisonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JohnTempletonBargainScriptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FutureBlueChipStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HighROEAtResonablePriceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RobinBurmPrimaryValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SuperStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JamesAltucherBargainStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PSRCriteriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Screens2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TurnAroundStocksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JohnNeffGrowthScriptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewHighMomentumStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SPSuperGrowthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RapidlyGrowingStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TimelessInvestingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WalterSchlossValueStocksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IncomeTaxCriteriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NetCashCriteriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StrongValueStoclToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SAndPValueStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GrahamTypeValueStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CashFlowBasedSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TakeOverTargetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BankCriteriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HealthCheckupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ValueMomentum2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.WBuffetStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ValueMomentum2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CompanyWithMoatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GrowthAtReasonablePriceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoundButUnLovedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ValueBuy1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ValueBuy2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BargainStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InflationBasedValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TimeToSellToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(172, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(461, 19)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "A Software For Intrinsic Valuation of Shares - Demo Version"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(171, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(462, 45)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "VALUATION OF SHARES"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FundaToolStripMenuItem, Me.FileToolStripMenuItem, Me.ShareValuationToolStripMenuItem, Me.ShareValuation2ToolStripMenuItem, Me.ScreensToolStripMenuItem, Me.Screens2ToolStripMenuItem, Me.HealthCheckupToolStripMenuItem, Me.TimeToSellToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(804, 24)
        Me.MenuStrip1.TabIndex = 91
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FundaToolStripMenuItem
        '
        Me.FundaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReferencesToolStripMenuItem, Me.DisclaimerToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FundaToolStripMenuItem.Name = "FundaToolStripMenuItem"
        Me.FundaToolStripMenuItem.Size = New System.Drawing.Size(42, 20)
        Me.FundaToolStripMenuItem.Text = "Info"
        '
        'ReferencesToolStripMenuItem
        '
        Me.ReferencesToolStripMenuItem.Name = "ReferencesToolStripMenuItem"
        Me.ReferencesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ReferencesToolStripMenuItem.Text = "References"
        '
        'DisclaimerToolStripMenuItem
        '
        Me.DisclaimerToolStripMenuItem.Name = "DisclaimerToolStripMenuItem"
        Me.DisclaimerToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DisclaimerToolStripMenuItem.Text = "Disclaimer"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditShareFileToolStripMenuItem, Me.TempleteToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(106, 20)
        Me.FileToolStripMenuItem.Text = "Equity Data File"
        '
        'EditShareFileToolStripMenuItem
        '
        Me.EditShareFileToolStripMenuItem.Name = "EditShareFileToolStripMenuItem"
        Me.EditShareFileToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.EditShareFileToolStripMenuItem.Text = "Display Existing Share Data File"
        '
        'TempleteToolStripMenuItem
        '
        Me.TempleteToolStripMenuItem.Name = "TempleteToolStripMenuItem"
        Me.TempleteToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.TempleteToolStripMenuItem.Text = "Excel Template"
        '
        'ShareValuationToolStripMenuItem
        '
        Me.ShareValuationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntrinsicSharePriceOfANormalCompanyToolStripMenuItem, Me.IntrinsicSharePriceUsingDivDiscountModelToolStripMenuItem, Me.IntrinsicSharePriceOfACyclicalCompanyUsingDCFModelToolStripMenuItem, Me.IntrinsicSharePriceOfAGrowthCompanyToolStripMenuItem, Me.RelativeSharePriceValuationToolStripMenuItem, Me.SectorComparisonMethodToolStripMenuItem, Me.BenjaminGrahamsIntrinsicValueToolStripMenuItem, Me.CigarButtValueToolStripMenuItem, Me.WToolStripMenuItem, Me.ValuationUsingHistoricPEToolStripMenuItem, Me.MinNPMAndSalesGrowthToolStripMenuItem, Me.FreeCashFlowCalcToolStripMenuItem})
        Me.ShareValuationToolStripMenuItem.Name = "ShareValuationToolStripMenuItem"
        Me.ShareValuationToolStripMenuItem.Size = New System.Drawing.Size(122, 20)
        Me.ShareValuationToolStripMenuItem.Text = "Share Valuation_1"
        '
        'IntrinsicSharePriceOfANormalCompanyToolStripMenuItem
        '
        Me.IntrinsicSharePriceOfANormalCompanyToolStripMenuItem.Name = "IntrinsicSharePriceOfANormalCompanyToolStripMenuItem"
        Me.IntrinsicSharePriceOfANormalCompanyToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.IntrinsicSharePriceOfANormalCompanyToolStripMenuItem.Text = "Intrinsic Share Price of A Normal Company"
        '
        'IntrinsicSharePriceUsingDivDiscountModelToolStripMenuItem
        '
        Me.IntrinsicSharePriceUsingDivDiscountModelToolStripMenuItem.Name = "IntrinsicSharePriceUsingDivDiscountModelToolStripMenuItem"
        Me.IntrinsicSharePriceUsingDivDiscountModelToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.IntrinsicSharePriceUsingDivDiscountModelToolStripMenuItem.Text = "Intrinsic Share Price Using Div. Discount Model"
        '
        'IntrinsicSharePriceOfACyclicalCompanyUsingDCFModelToolStripMenuItem
        '
        Me.IntrinsicSharePriceOfACyclicalCompanyUsingDCFModelToolStripMenuItem.Name = "IntrinsicSharePriceOfACyclicalCompanyUsingDCFModelToolStripMenuItem"
        Me.IntrinsicSharePriceOfACyclicalCompanyUsingDCFModelToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.IntrinsicSharePriceOfACyclicalCompanyUsingDCFModelToolStripMenuItem.Text = "Intrinsic Share Price of A Cyclical Company using DCF Model"
        '
        'IntrinsicSharePriceOfAGrowthCompanyToolStripMenuItem
        '
        Me.IntrinsicSharePriceOfAGrowthCompanyToolStripMenuItem.Name = "IntrinsicSharePriceOfAGrowthCompanyToolStripMenuItem"
        Me.IntrinsicSharePriceOfAGrowthCompanyToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.IntrinsicSharePriceOfAGrowthCompanyToolStripMenuItem.Text = "Intrinsic Share Price of a Growth Company"
        '
        'RelativeSharePriceValuationToolStripMenuItem
        '
        Me.RelativeSharePriceValuationToolStripMenuItem.Name = "RelativeSharePriceValuationToolStripMenuItem"
        Me.RelativeSharePriceValuationToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.RelativeSharePriceValuationToolStripMenuItem.Text = "Relative Share Price Valuation"
        '
        'SectorComparisonMethodToolStripMenuItem
        '
        Me.SectorComparisonMethodToolStripMenuItem.Enabled = False
        Me.SectorComparisonMethodToolStripMenuItem.Name = "SectorComparisonMethodToolStripMenuItem"
        Me.SectorComparisonMethodToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.SectorComparisonMethodToolStripMenuItem.Text = "Sector Comparison Method / Display of Variables"
        '
        'BenjaminGrahamsIntrinsicValueToolStripMenuItem
        '
        Me.BenjaminGrahamsIntrinsicValueToolStripMenuItem.Name = "BenjaminGrahamsIntrinsicValueToolStripMenuItem"
        Me.BenjaminGrahamsIntrinsicValueToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.BenjaminGrahamsIntrinsicValueToolStripMenuItem.Text = "Benjamin Graham's Intrinsic Value"
        '
        'CigarButtValueToolStripMenuItem
        '
        Me.CigarButtValueToolStripMenuItem.Name = "CigarButtValueToolStripMenuItem"
        Me.CigarButtValueToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.CigarButtValueToolStripMenuItem.Text = "Cigar Butt / Liquidation Value"
        '
        'WToolStripMenuItem
        '
        Me.WToolStripMenuItem.Enabled = False
        Me.WToolStripMenuItem.Name = "WToolStripMenuItem"
        Me.WToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.WToolStripMenuItem.Text = "W. Buffett's Intrinsic Value"
        '
        'ValuationUsingHistoricPEToolStripMenuItem
        '
        Me.ValuationUsingHistoricPEToolStripMenuItem.Enabled = False
        Me.ValuationUsingHistoricPEToolStripMenuItem.Name = "ValuationUsingHistoricPEToolStripMenuItem"
        Me.ValuationUsingHistoricPEToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.ValuationUsingHistoricPEToolStripMenuItem.Text = "Valuation Using Historic P / E"
        '
        'MinNPMAndSalesGrowthToolStripMenuItem
        '
        Me.MinNPMAndSalesGrowthToolStripMenuItem.Name = "MinNPMAndSalesGrowthToolStripMenuItem"
        Me.MinNPMAndSalesGrowthToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.MinNPMAndSalesGrowthToolStripMenuItem.Text = "Valuation Using NPM + Sales_G and Limiting Values"
        '
        'FreeCashFlowCalcToolStripMenuItem
        '
        Me.FreeCashFlowCalcToolStripMenuItem.Enabled = False
        Me.FreeCashFlowCalcToolStripMenuItem.Name = "FreeCashFlowCalcToolStripMenuItem"
        Me.FreeCashFlowCalcToolStripMenuItem.Size = New System.Drawing.Size(419, 22)
        Me.FreeCashFlowCalcToolStripMenuItem.Text = "Approx. Free Cash Flow Calc."
        '
        'ShareValuation2ToolStripMenuItem
        '
        Me.ShareValuation2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TechnicalsToolStripMenuItem, Me.PivotSupportResistanceToolStripMenuItem, Me.BankruptcyPredictionToolStripMenuItem, Me.AssetRatingSurvivalFactorToolStripMenuItem, Me.ProjectedEPSPESalesToolStripMenuItem, Me.ProjectedNPMToolStripMenuItem, Me.ExpectedNextYearPEToolStripMenuItem, Me.NormalizedROEToolStripMenuItem, Me.CAGRCalcToolStripMenuItem, Me.LongTermExpectedROEOfStockToolStripMenuItem, Me.TimeReqdToDoubleTheInvestmentToolStripMenuItem, Me.BreakEvenInterestRateToolStripMenuItem})
        Me.ShareValuation2ToolStripMenuItem.Name = "ShareValuation2ToolStripMenuItem"
        Me.ShareValuation2ToolStripMenuItem.Size = New System.Drawing.Size(122, 20)
        Me.ShareValuation2ToolStripMenuItem.Text = "Share Valuation_2"
        '
        'TechnicalsToolStripMenuItem
        '
        Me.TechnicalsToolStripMenuItem.Enabled = False
        Me.TechnicalsToolStripMenuItem.Name = "TechnicalsToolStripMenuItem"
        Me.TechnicalsToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.TechnicalsToolStripMenuItem.Text = "Technicals"
        '
        'PivotSupportResistanceToolStripMenuItem
        '
        Me.PivotSupportResistanceToolStripMenuItem.Enabled = False
        Me.PivotSupportResistanceToolStripMenuItem.Name = "PivotSupportResistanceToolStripMenuItem"
        Me.PivotSupportResistanceToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.PivotSupportResistanceToolStripMenuItem.Text = "Pivot/Support/Resistance"
        '
        'BankruptcyPredictionToolStripMenuItem
        '
        Me.BankruptcyPredictionToolStripMenuItem.Name = "BankruptcyPredictionToolStripMenuItem"
        Me.BankruptcyPredictionToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.BankruptcyPredictionToolStripMenuItem.Text = "Bankruptcy Prediction - Z Score"
        '
        'AssetRatingSurvivalFactorToolStripMenuItem
        '
        Me.AssetRatingSurvivalFactorToolStripMenuItem.Enabled = False
        Me.AssetRatingSurvivalFactorToolStripMenuItem.Name = "AssetRatingSurvivalFactorToolStripMenuItem"
        Me.AssetRatingSurvivalFactorToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.AssetRatingSurvivalFactorToolStripMenuItem.Text = "Asset Rating / Survival Factor"
        '
        'ProjectedEPSPESalesToolStripMenuItem
        '
        Me.ProjectedEPSPESalesToolStripMenuItem.Enabled = False
        Me.ProjectedEPSPESalesToolStripMenuItem.Name = "ProjectedEPSPESalesToolStripMenuItem"
        Me.ProjectedEPSPESalesToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ProjectedEPSPESalesToolStripMenuItem.Text = "Long Term Projected EPS and PE"
        '
        'ProjectedNPMToolStripMenuItem
        '
        Me.ProjectedNPMToolStripMenuItem.Enabled = False
        Me.ProjectedNPMToolStripMenuItem.Name = "ProjectedNPMToolStripMenuItem"
        Me.ProjectedNPMToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ProjectedNPMToolStripMenuItem.Text = "Long Term Projected NPM"
        '
        'ExpectedNextYearPEToolStripMenuItem
        '
        Me.ExpectedNextYearPEToolStripMenuItem.Name = "ExpectedNextYearPEToolStripMenuItem"
        Me.ExpectedNextYearPEToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ExpectedNextYearPEToolStripMenuItem.Text = "Expected Next Year's  P/E"
        '
        'NormalizedROEToolStripMenuItem
        '
        Me.NormalizedROEToolStripMenuItem.Name = "NormalizedROEToolStripMenuItem"
        Me.NormalizedROEToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.NormalizedROEToolStripMenuItem.Text = "Normalized ROE"
        '
        'CAGRCalcToolStripMenuItem
        '
        Me.CAGRCalcToolStripMenuItem.Enabled = False
        Me.CAGRCalcToolStripMenuItem.Name = "CAGRCalcToolStripMenuItem"
        Me.CAGRCalcToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.CAGRCalcToolStripMenuItem.Text = "CAGR Calc"
        '
        'LongTermExpectedROEOfStockToolStripMenuItem
        '
        Me.LongTermExpectedROEOfStockToolStripMenuItem.Name = "LongTermExpectedROEOfStockToolStripMenuItem"
        Me.LongTermExpectedROEOfStockToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.LongTermExpectedROEOfStockToolStripMenuItem.Text = "Long Term Expected ROE of Stock"
        '
        'TimeReqdToDoubleTheInvestmentToolStripMenuItem
        '
        Me.TimeReqdToDoubleTheInvestmentToolStripMenuItem.Enabled = False
        Me.TimeReqdToDoubleTheInvestmentToolStripMenuItem.Name = "TimeReqdToDoubleTheInvestmentToolStripMenuItem"
        Me.TimeReqdToDoubleTheInvestmentToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.TimeReqdToDoubleTheInvestmentToolStripMenuItem.Text = "Time Reqd. to Double the Investment"
        '
        'BreakEvenInterestRateToolStripMenuItem
        '
        Me.BreakEvenInterestRateToolStripMenuItem.Name = "BreakEvenInterestRateToolStripMenuItem"
        Me.BreakEvenInterestRateToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.BreakEvenInterestRateToolStripMenuItem.Text = "Break Even Interest Rate"
        '
        'ScreensToolStripMenuItem
        '
        Me.ScreensToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WilliamONeillCanSlimToolStripMenuItem, Me.MartinZweigGrowthMomentumToolStripMenuItem, Me.PeterLynchGrowthCriteriaToolStripMenuItem, Me.ValueMomentumToolStripMenuItem, Me.PhilipFishnerGrowthStockToolStripMenuItem, Me.GeraldineWeissLiteDividendCriteriaToolStripMenuItem, Me.PiotrosksFScoreToolStripMenuItem, Me.PiotroskisSelfStockComarisonToolStripMenuItem, Me.JohnTempletonBargainScriptToolStripMenuItem, Me.FutureBlueChipStockToolStripMenuItem, Me.HighROEAtResonablePriceToolStripMenuItem, Me.RobinBurmPrimaryValueToolStripMenuItem, Me.SuperStockToolStripMenuItem, Me.JamesAltucherBargainStockToolStripMenuItem, Me.PSRCriteriaToolStripMenuItem})
        Me.ScreensToolStripMenuItem.Name = "ScreensToolStripMenuItem"
        Me.ScreensToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.ScreensToolStripMenuItem.Text = "Criteria (1)"
        '
        'WilliamONeillCanSlimToolStripMenuItem
        '
        Me.WilliamONeillCanSlimToolStripMenuItem.Name = "WilliamONeillCanSlimToolStripMenuItem"
        Me.WilliamONeillCanSlimToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.WilliamONeillCanSlimToolStripMenuItem.Text = "William O'Neill - Can Slim - Growth Momentum"
        '
        'MartinZweigGrowthMomentumToolStripMenuItem
        '
        Me.MartinZweigGrowthMomentumToolStripMenuItem.Enabled = False
        Me.MartinZweigGrowthMomentumToolStripMenuItem.Name = "MartinZweigGrowthMomentumToolStripMenuItem"
        Me.MartinZweigGrowthMomentumToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.MartinZweigGrowthMomentumToolStripMenuItem.Text = "Martin Zweig - Growth + Momentum"
        '
        'PeterLynchGrowthCriteriaToolStripMenuItem
        '
        Me.PeterLynchGrowthCriteriaToolStripMenuItem.Name = "PeterLynchGrowthCriteriaToolStripMenuItem"
        Me.PeterLynchGrowthCriteriaToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.PeterLynchGrowthCriteriaToolStripMenuItem.Text = "Peter Lynch - Growth Stock"
        '
        'ValueMomentumToolStripMenuItem
        '
        Me.ValueMomentumToolStripMenuItem.Enabled = False
        Me.ValueMomentumToolStripMenuItem.Name = "ValueMomentumToolStripMenuItem"
        Me.ValueMomentumToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.ValueMomentumToolStripMenuItem.Text = "Value + Momentum (1)"
        '
        'PhilipFishnerGrowthStockToolStripMenuItem
        '
        Me.PhilipFishnerGrowthStockToolStripMenuItem.Name = "PhilipFishnerGrowthStockToolStripMenuItem"
        Me.PhilipFishnerGrowthStockToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.PhilipFishnerGrowthStockToolStripMenuItem.Text = "Philip Fisher - Growth Stock"
        '
        'GeraldineWeissLiteDividendCriteriaToolStripMenuItem
        '
        Me.GeraldineWeissLiteDividendCriteriaToolStripMenuItem.Enabled = False
        Me.GeraldineWeissLiteDividendCriteriaToolStripMenuItem.Name = "GeraldineWeissLiteDividendCriteriaToolStripMenuItem"
        Me.GeraldineWeissLiteDividendCriteriaToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.GeraldineWeissLiteDividendCriteriaToolStripMenuItem.Text = "Geraldine Weiss Lite - Dividend Criteria / Safe Stock"
        '
        'PiotrosksFScoreToolStripMenuItem
        '
        Me.PiotrosksFScoreToolStripMenuItem.Name = "PiotrosksFScoreToolStripMenuItem"
        Me.PiotrosksFScoreToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.PiotrosksFScoreToolStripMenuItem.Text = "Piotroski's  F Score - Value Stock"
        '
        'PiotroskisSelfStockComarisonToolStripMenuItem
        '
        Me.PiotroskisSelfStockComarisonToolStripMenuItem.Enabled = False
        Me.PiotroskisSelfStockComarisonToolStripMenuItem.Name = "PiotroskisSelfStockComarisonToolStripMenuItem"
        Me.PiotroskisSelfStockComarisonToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.PiotroskisSelfStockComarisonToolStripMenuItem.Text = "Piotroski's - Self Stock Comparison"
        '
        'JohnTempletonBargainScriptToolStripMenuItem
        '
        Me.JohnTempletonBargainScriptToolStripMenuItem.Name = "JohnTempletonBargainScriptToolStripMenuItem"
        Me.JohnTempletonBargainScriptToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.JohnTempletonBargainScriptToolStripMenuItem.Text = "John Templeton - Bargain Value Script"
        '
        'FutureBlueChipStockToolStripMenuItem
        '
        Me.FutureBlueChipStockToolStripMenuItem.Enabled = False
        Me.FutureBlueChipStockToolStripMenuItem.Name = "FutureBlueChipStockToolStripMenuItem"
        Me.FutureBlueChipStockToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.FutureBlueChipStockToolStripMenuItem.Text = "Future Blue Chip Stock"
        '
        'HighROEAtResonablePriceToolStripMenuItem
        '
        Me.HighROEAtResonablePriceToolStripMenuItem.Enabled = False
        Me.HighROEAtResonablePriceToolStripMenuItem.Name = "HighROEAtResonablePriceToolStripMenuItem"
        Me.HighROEAtResonablePriceToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.HighROEAtResonablePriceToolStripMenuItem.Text = "High ROE at Resonable Value"
        '
        'RobinBurmPrimaryValueToolStripMenuItem
        '
        Me.RobinBurmPrimaryValueToolStripMenuItem.Enabled = False
        Me.RobinBurmPrimaryValueToolStripMenuItem.Name = "RobinBurmPrimaryValueToolStripMenuItem"
        Me.RobinBurmPrimaryValueToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.RobinBurmPrimaryValueToolStripMenuItem.Text = "Robin Burn - Primary Value"
        '
        'SuperStockToolStripMenuItem
        '
        Me.SuperStockToolStripMenuItem.Enabled = False
        Me.SuperStockToolStripMenuItem.Name = "SuperStockToolStripMenuItem"
        Me.SuperStockToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.SuperStockToolStripMenuItem.Text = "Long Term Super - Value Stock"
        '
        'JamesAltucherBargainStockToolStripMenuItem
        '
        Me.JamesAltucherBargainStockToolStripMenuItem.Enabled = False
        Me.JamesAltucherBargainStockToolStripMenuItem.Name = "JamesAltucherBargainStockToolStripMenuItem"
        Me.JamesAltucherBargainStockToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.JamesAltucherBargainStockToolStripMenuItem.Text = "James Altucher - Bargain Stock"
        '
        'PSRCriteriaToolStripMenuItem
        '
        Me.PSRCriteriaToolStripMenuItem.Name = "PSRCriteriaToolStripMenuItem"
        Me.PSRCriteriaToolStripMenuItem.Size = New System.Drawing.Size(376, 22)
        Me.PSRCriteriaToolStripMenuItem.Text = "Price to Sale Ratio (PSR) - Value Criteria"
        '
        'Screens2ToolStripMenuItem
        '
        Me.Screens2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TurnAroundStocksToolStripMenuItem, Me.JohnNeffGrowthScriptToolStripMenuItem, Me.NewHighMomentumStockToolStripMenuItem, Me.SPSuperGrowthToolStripMenuItem, Me.RapidlyGrowingStockToolStripMenuItem, Me.TimelessInvestingToolStripMenuItem, Me.WalterSchlossValueStocksToolStripMenuItem, Me.IncomeTaxCriteriaToolStripMenuItem, Me.NetCashCriteriaToolStripMenuItem, Me.StrongValueStoclToolStripMenuItem, Me.SAndPValueStockToolStripMenuItem, Me.GrahamTypeValueStockToolStripMenuItem, Me.CashFlowBasedSelectionToolStripMenuItem, Me.TakeOverTargetToolStripMenuItem, Me.BankCriteriaToolStripMenuItem})
        Me.Screens2ToolStripMenuItem.Name = "Screens2ToolStripMenuItem"
        Me.Screens2ToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.Screens2ToolStripMenuItem.Text = "Criteria (2)"
        '
        'TurnAroundStocksToolStripMenuItem
        '
        Me.TurnAroundStocksToolStripMenuItem.Enabled = False
        Me.TurnAroundStocksToolStripMenuItem.Name = "TurnAroundStocksToolStripMenuItem"
        Me.TurnAroundStocksToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.TurnAroundStocksToolStripMenuItem.Text = "Turn Around Stocks"
        '
        'JohnNeffGrowthScriptToolStripMenuItem
        '
        Me.JohnNeffGrowthScriptToolStripMenuItem.Name = "JohnNeffGrowthScriptToolStripMenuItem"
        Me.JohnNeffGrowthScriptToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.JohnNeffGrowthScriptToolStripMenuItem.Text = "John Neff - Growth Script"
        '
        'NewHighMomentumStockToolStripMenuItem
        '
        Me.NewHighMomentumStockToolStripMenuItem.Enabled = False
        Me.NewHighMomentumStockToolStripMenuItem.Name = "NewHighMomentumStockToolStripMenuItem"
        Me.NewHighMomentumStockToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.NewHighMomentumStockToolStripMenuItem.Text = "New High Momentum Stock"
        '
        'SPSuperGrowthToolStripMenuItem
        '
        Me.SPSuperGrowthToolStripMenuItem.Enabled = False
        Me.SPSuperGrowthToolStripMenuItem.Name = "SPSuperGrowthToolStripMenuItem"
        Me.SPSuperGrowthToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.SPSuperGrowthToolStripMenuItem.Text = "S and P Super Growth"
        '
        'RapidlyGrowingStockToolStripMenuItem
        '
        Me.RapidlyGrowingStockToolStripMenuItem.Enabled = False
        Me.RapidlyGrowingStockToolStripMenuItem.Name = "RapidlyGrowingStockToolStripMenuItem"
        Me.RapidlyGrowingStockToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.RapidlyGrowingStockToolStripMenuItem.Text = "Rapidly Growing Stock"
        '
        'TimelessInvestingToolStripMenuItem
        '
        Me.TimelessInvestingToolStripMenuItem.Enabled = False
        Me.TimelessInvestingToolStripMenuItem.Name = "TimelessInvestingToolStripMenuItem"
        Me.TimelessInvestingToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.TimelessInvestingToolStripMenuItem.Text = "Timeless Value Investing"
        '
        'WalterSchlossValueStocksToolStripMenuItem
        '
        Me.WalterSchlossValueStocksToolStripMenuItem.Name = "WalterSchlossValueStocksToolStripMenuItem"
        Me.WalterSchlossValueStocksToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.WalterSchlossValueStocksToolStripMenuItem.Text = "Walter Schloss Value Stock"
        '
        'IncomeTaxCriteriaToolStripMenuItem
        '
        Me.IncomeTaxCriteriaToolStripMenuItem.Enabled = False
        Me.IncomeTaxCriteriaToolStripMenuItem.Name = "IncomeTaxCriteriaToolStripMenuItem"
        Me.IncomeTaxCriteriaToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.IncomeTaxCriteriaToolStripMenuItem.Text = "Income Tax Criteria - Value Stock"
        '
        'NetCashCriteriaToolStripMenuItem
        '
        Me.NetCashCriteriaToolStripMenuItem.Enabled = False
        Me.NetCashCriteriaToolStripMenuItem.Name = "NetCashCriteriaToolStripMenuItem"
        Me.NetCashCriteriaToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.NetCashCriteriaToolStripMenuItem.Text = "Net Cash Criteria - Value Stock"
        '
        'StrongValueStoclToolStripMenuItem
        '
        Me.StrongValueStoclToolStripMenuItem.Enabled = False
        Me.StrongValueStoclToolStripMenuItem.Name = "StrongValueStoclToolStripMenuItem"
        Me.StrongValueStoclToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.StrongValueStoclToolStripMenuItem.Text = "Strong Value Stock"
        '
        'SAndPValueStockToolStripMenuItem
        '
        Me.SAndPValueStockToolStripMenuItem.Enabled = False
        Me.SAndPValueStockToolStripMenuItem.Name = "SAndPValueStockToolStripMenuItem"
        Me.SAndPValueStockToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.SAndPValueStockToolStripMenuItem.Text = "S and P Value Stock"
        '
        'GrahamTypeValueStockToolStripMenuItem
        '
        Me.GrahamTypeValueStockToolStripMenuItem.Name = "GrahamTypeValueStockToolStripMenuItem"
        Me.GrahamTypeValueStockToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.GrahamTypeValueStockToolStripMenuItem.Text = "Graham Type Value Stock"
        '
        'CashFlowBasedSelectionToolStripMenuItem
        '
        Me.CashFlowBasedSelectionToolStripMenuItem.Name = "CashFlowBasedSelectionToolStripMenuItem"
        Me.CashFlowBasedSelectionToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.CashFlowBasedSelectionToolStripMenuItem.Text = "Cash Flow Based Selection"
        '
        'TakeOverTargetToolStripMenuItem
        '
        Me.TakeOverTargetToolStripMenuItem.Enabled = False
        Me.TakeOverTargetToolStripMenuItem.Name = "TakeOverTargetToolStripMenuItem"
        Me.TakeOverTargetToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.TakeOverTargetToolStripMenuItem.Text = "Take Over Target"
        '
        'BankCriteriaToolStripMenuItem
        '
        Me.BankCriteriaToolStripMenuItem.Enabled = False
        Me.BankCriteriaToolStripMenuItem.Name = "BankCriteriaToolStripMenuItem"
        Me.BankCriteriaToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.BankCriteriaToolStripMenuItem.Text = "Bank Criteria"
        '
        'HealthCheckupToolStripMenuItem
        '
        Me.HealthCheckupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ValueMomentum2ToolStripMenuItem1, Me.WBuffetStockToolStripMenuItem, Me.ValueMomentum2ToolStripMenuItem, Me.CompanyWithMoatToolStripMenuItem, Me.GrowthAtReasonablePriceToolStripMenuItem, Me.SoundButUnLovedToolStripMenuItem, Me.ValueBuy1ToolStripMenuItem, Me.ValueBuy2ToolStripMenuItem, Me.BargainStockToolStripMenuItem, Me.InflationBasedValueToolStripMenuItem})
        Me.HealthCheckupToolStripMenuItem.Name = "HealthCheckupToolStripMenuItem"
        Me.HealthCheckupToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.HealthCheckupToolStripMenuItem.Text = "Criteria  (3)"
        '
        'ValueMomentum2ToolStripMenuItem1
        '
        Me.ValueMomentum2ToolStripMenuItem1.Enabled = False
        Me.ValueMomentum2ToolStripMenuItem1.Name = "ValueMomentum2ToolStripMenuItem1"
        Me.ValueMomentum2ToolStripMenuItem1.Size = New System.Drawing.Size(241, 22)
        Me.ValueMomentum2ToolStripMenuItem1.Text = "Value + Momentum (2)"
        '
        'WBuffetStockToolStripMenuItem
        '
        Me.WBuffetStockToolStripMenuItem.Name = "WBuffetStockToolStripMenuItem"
        Me.WBuffetStockToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.WBuffetStockToolStripMenuItem.Text = "W. Buffet Stock"
        '
        'ValueMomentum2ToolStripMenuItem
        '
        Me.ValueMomentum2ToolStripMenuItem.Enabled = False
        Me.ValueMomentum2ToolStripMenuItem.Name = "ValueMomentum2ToolStripMenuItem"
        Me.ValueMomentum2ToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ValueMomentum2ToolStripMenuItem.Text = "Blue Chip Stock ?"
        '
        'CompanyWithMoatToolStripMenuItem
        '
        Me.CompanyWithMoatToolStripMenuItem.Enabled = False
        Me.CompanyWithMoatToolStripMenuItem.Name = "CompanyWithMoatToolStripMenuItem"
        Me.CompanyWithMoatToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.CompanyWithMoatToolStripMenuItem.Text = "Company with Moat"
        '
        'GrowthAtReasonablePriceToolStripMenuItem
        '
        Me.GrowthAtReasonablePriceToolStripMenuItem.Name = "GrowthAtReasonablePriceToolStripMenuItem"
        Me.GrowthAtReasonablePriceToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.GrowthAtReasonablePriceToolStripMenuItem.Text = "Growth at Reasonable Price"
        '
        'SoundButUnLovedToolStripMenuItem
        '
        Me.SoundButUnLovedToolStripMenuItem.Enabled = False
        Me.SoundButUnLovedToolStripMenuItem.Name = "SoundButUnLovedToolStripMenuItem"
        Me.SoundButUnLovedToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.SoundButUnLovedToolStripMenuItem.Text = "Sound but Un-Loved Value"
        '
        'ValueBuy1ToolStripMenuItem
        '
        Me.ValueBuy1ToolStripMenuItem.Enabled = False
        Me.ValueBuy1ToolStripMenuItem.Name = "ValueBuy1ToolStripMenuItem"
        Me.ValueBuy1ToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ValueBuy1ToolStripMenuItem.Text = "Value Buy (1)"
        '
        'ValueBuy2ToolStripMenuItem
        '
        Me.ValueBuy2ToolStripMenuItem.Name = "ValueBuy2ToolStripMenuItem"
        Me.ValueBuy2ToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ValueBuy2ToolStripMenuItem.Text = "Value Buy (2)"
        '
        'BargainStockToolStripMenuItem
        '
        Me.BargainStockToolStripMenuItem.Enabled = False
        Me.BargainStockToolStripMenuItem.Name = "BargainStockToolStripMenuItem"
        Me.BargainStockToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.BargainStockToolStripMenuItem.Text = "Bargain Value Stock"
        '
        'InflationBasedValueToolStripMenuItem
        '
        Me.InflationBasedValueToolStripMenuItem.Name = "InflationBasedValueToolStripMenuItem"
        Me.InflationBasedValueToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.InflationBasedValueToolStripMenuItem.Text = "Inflation Based Value"
        '
        'TimeToSellToolStripMenuItem
        '
        Me.TimeToSellToolStripMenuItem.Enabled = False
        Me.TimeToSellToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.TimeToSellToolStripMenuItem.Name = "TimeToSellToolStripMenuItem"
        Me.TimeToSellToolStripMenuItem.Size = New System.Drawing.Size(94, 20)
        Me.TimeToSellToolStripMenuItem.Text = "Time to Sell ?"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.std
        Me.PictureBox4.Location = New System.Drawing.Point(73, 271)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(360, 109)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 87
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(483, 273)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(248, 107)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 86
        Me.PictureBox3.TabStop = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(641, 476)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 33)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "LEARN"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(126, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(553, 19)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "This Software Cost does not Include any Training, Teaching or Clarification Cost." & _
            ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Olive
        Me.Label9.Location = New System.Drawing.Point(499, 434)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(196, 13)
        Me.Label9.TabIndex = 98
        Me.Label9.Text = "Email: contact@valuationsoft.example"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Olive
        Me.Label8.Location = New System.Drawing.Point(310, 434)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(183, 13)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "URL: www.valuationsoft.example"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(109, 434)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(195, 13)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "Some Features are Disabled."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(76, 412)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(653, 13)
        Me.Label10.TabIndex = 94
        Me.Label10.Text = "This is Demo Version of Stock Valuation Software, Created to Display Various Feat" & _
            "ures of Software."
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(503, 476)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 33)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "EXIT"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Valuation_Shares
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Valuation_Shares"
        Me.Text = "``"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FundaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShareValuationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntrinsicSharePriceUsingDivDiscountModelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntrinsicSharePriceOfACyclicalCompanyUsingDCFModelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntrinsicSharePriceOfAGrowthCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelativeSharePriceValuationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditShareFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ShareValuation2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CAGRCalcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssetRatingSurvivalFactorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SectorComparisonMethodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechnicalsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LongTermExpectedROEOfStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeReqdToDoubleTheInvestmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BreakEvenInterestRateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpectedNextYearPEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BenjaminGrahamsIntrinsicValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CigarButtValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NormalizedROEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntrinsicSharePriceOfANormalCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents WToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValuationUsingHistoricPEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PivotSupportResistanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectedEPSPESalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectedNPMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankruptcyPredictionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreeCashFlowCalcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScreensToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WilliamONeillCanSlimToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PiotrosksFScoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeraldineWeissLiteDividendCriteriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MartinZweigGrowthMomentumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JohnTempletonBargainScriptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PeterLynchGrowthCriteriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FutureBlueChipStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhilipFishnerGrowthStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HighROEAtResonablePriceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RobinBurmPrimaryValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JamesAltucherBargainStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PiotroskisSelfStockComarisonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValueMomentumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeToSellToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HealthCheckupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PSRCriteriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Screens2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TurnAroundStocksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JohnNeffGrowthScriptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimelessInvestingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WalterSchlossValueStocksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeTaxCriteriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NetCashCriteriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinNPMAndSalesGrowthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewHighMomentumStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankCriteriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SPSuperGrowthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrongValueStoclToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SAndPValueStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TakeOverTargetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashFlowBasedSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RapidlyGrowingStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrahamTypeValueStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoundButUnLovedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValueMomentum2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyWithMoatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValueBuy1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValueBuy2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BargainStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrowthAtReasonablePriceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WBuffetStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InflationBasedValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValueMomentum2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TempleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DisclaimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
