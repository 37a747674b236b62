Imports System.IO

''' <summary>
''' Main menu form of the valuation program. Most menu handlers follow one of three patterns: point
''' the shared file_name at Reliance.equ under apppathx and open a dialog; let the user pick an .equ
''' file through OpenFileDialog1, store its path in file_name, then open a dialog; or open a dialog
''' without touching file_name. Every dialog this form opens is shown with ShowDialog, so the menu
''' stays blocked until that dialog closes. Three handlers end the program: two only close the form,
''' and one also deletes chy.js and chx.js.
''' </summary>
Public Class Valuation_Shares
    ''' <summary>
    ''' Removes chy.js and chx.js from the saved directory, then ends the program.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The "/" join works because Windows accepts both separators. Each file is checked first,
        ' so only files that are present get deleted.
        If File.Exists(apppathx + "/chy.js") Then
            ' File.Delete is not inside a Try block. If the file is locked or read-only, the
            ' exception propagates out of this handler before Close runs.
            File.Delete(apppathx + "/chy.js")
        End If

        ' chx.js is checked on its own, so it is removed even when chy.js was absent. The same
        ' holds the other way round.
        If File.Exists(apppathx + "/chx.js") Then
            File.Delete(apppathx + "/chx.js")
        End If

        ' Close and Dispose run first; the End statement that follows terminates the process at
        ' once, so nothing after it runs.
        Me.Close()
        ' Dispose releases the form's window and its controls, so the form cannot be shown again.
        ' That has no effect here because End follows straight after.
        Me.Dispose()
        End

    End Sub

    ''' <summary>
    ''' Runs before any menu item can be clicked, so apppathx and appp are set before any handler
    ''' reads them.
    ''' </summary>
    Private Sub Valuation_Shares_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captured once at load because an OpenFileDialog can change the process working directory
        ' later. Every sample-file and template path below is built from this saved value, not
        ' from the executable's folder. If the program is started with another working directory,
        ' Reliance.equ and template.xls are looked up there.
        apppathx = System.IO.Directory.GetCurrentDirectory
        ' appp gets the same directory as apppathx. GetCurrentDirectory usually returns no
        ' trailing separator, which is why every join below adds its own slash. A drive root such
        ' as C:\ keeps one, giving a doubled slash that Windows still accepts.
        appp = System.IO.Directory.GetCurrentDirectory
        Me.Refresh()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Uses the sample-path pattern with no Refresh and no picker. The dialog therefore opens with
    ''' file_name pointing at Reliance.equ in the directory captured at load, whatever file an
    ''' earlier picker chose.
    ''' </summary>
    Private Sub IntrinsicSharePriceOfANormalCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntrinsicSharePriceOfANormalCompanyToolStripMenuItem.Click
        ' The dialog takes no argument, so file_name must be set before ShowDialog is called. With
        ' apppathx = "C:\Demo" this is "C:\Demo\Reliance.equ". Every handler that uses the sample
        ' file builds the same path this way.
        file_name = apppathx + "\Reliance.equ"
        ' The DialogResult returned by ShowDialog is discarded. The handler behaves the same
        ' however the dialog is closed, and nothing runs after it returns.
        Share_Normal.ShowDialog()
    End Sub

    Private Sub IntrinsicSharePriceUsingDivDiscountModelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntrinsicSharePriceUsingDivDiscountModelToolStripMenuItem.Click
        file_name = apppathx + "\Reliance.equ"
        ' share_DDM opens without the Refresh call that some other sample-path handlers make
        ' first. That call only decides whether the main form repaints before the dialog appears.
        share_DDM.ShowDialog()
    End Sub

    Private Sub IntrinsicSharePriceOfACyclicalCompanyUsingDCFModelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntrinsicSharePriceOfACyclicalCompanyUsingDCFModelToolStripMenuItem.Click
        ' file_name is reassigned here even if it already holds this string. A picker handler may
        ' have changed it in between to another path or to "".
        file_name = apppathx + "\Reliance.equ"
        share_cyclical.ShowDialog()
    End Sub

    Private Sub IntrinsicSharePriceOfAGrowthCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntrinsicSharePriceOfAGrowthCompanyToolStripMenuItem.Click
        ' Worked case with apppathx = C:\Demo: the user picks D:\Stocks\ABC.equ under Free Cash
        ' Flow and then chooses this item. file_name goes back to C:\Demo\Reliance.equ before
        ' share_growth appears.
        file_name = apppathx + "\Reliance.equ"
        share_growth.ShowDialog()
    End Sub

    Private Sub RelativeSharePriceValuationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelativeSharePriceValuationToolStripMenuItem.Click
        ' Forces an immediate repaint, so the area under the closed menu is redrawn before
        ' ShowDialog blocks this form until the dialog closes.
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        relative.ShowDialog()
    End Sub

    Private Sub EditShareFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditShareFileToolStripMenuItem.Click
        ' Displays the bundled sample only; this item offers no file picker.
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        project_edit.ShowDialog()
    End Sub

    Private Sub CAGRCalcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAGRCalcToolStripMenuItem.Click
        ' Like the other calculators that don't touch file_name, this leaves it as the previous
        ' item set it. That may be the sample path, a picked file, or "" after a cancelled pick.
        Form_CAGR.ShowDialog()
    End Sub

    Private Sub AssetRatingSurvivalFactorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssetRatingSurvivalFactorToolStripMenuItem.Click
        asset_rating.ShowDialog()
    End Sub

    Private Sub SectorComparisonMethodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SectorComparisonMethodToolStripMenuItem.Click
        ' compare, technicals and the later Refresh-then-sample handlers all run the same three
        ' steps: repaint, point file_name at Reliance.equ, open the dialog.
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        compare.ShowDialog()
    End Sub

    Private Sub TechnicalsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TechnicalsToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        technicals.ShowDialog()
    End Sub

    Private Sub LongTermExpectedROEOfStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LongTermExpectedROEOfStockToolStripMenuItem.Click
        r_oneq.ShowDialog()
    End Sub

    Private Sub TimeReqdToDoubleTheInvestmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeReqdToDoubleTheInvestmentToolStripMenuItem.Click
        double_me.ShowDialog()
    End Sub

    Private Sub BreakEvenInterestRateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BreakEvenInterestRateToolStripMenuItem.Click
        break_interest.ShowDialog()
    End Sub

    Private Sub ExpectedNextYearPEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpectedNextYearPEToolStripMenuItem.Click
        file_name = apppathx + "\Reliance.equ"
        next_pe.ShowDialog()
    End Sub

    Private Sub BenjaminGrahamsIntrinsicValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BenjaminGrahamsIntrinsicValueToolStripMenuItem.Click
        file_name = apppathx + "\Reliance.equ"
        bg_iv.ShowDialog()
    End Sub

    Private Sub CigarButtValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CigarButtValueToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        cigar_butt.ShowDialog()
    End Sub

    Private Sub NormalizedROEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalizedROEToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        normal_roe.ShowDialog()
    End Sub

    Private Sub WToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WToolStripMenuItem.Click
        f3.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lets the user pick an .equ file instead of the bundled sample. The designer sets this menu
    ''' item's Enabled to False. It does the same for every other handler below that opens a file
    ''' picker, and they all repeat these steps.
    ''' </summary>
    Private Sub ValuationUsingHistoricPEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValuationUsingHistoricPEToolStripMenuItem.Click
        Me.Refresh()

        OpenFileDialog1.Title = "Open Existing Equity Data File"
        ' A single description|pattern pair. FilterIndex is 1-based, so 1 selects it.
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        ' Cleared on each use so the box doesn't start with the previous pick or with the
        ' designer's default text "OpenFileDialog1".
        OpenFileDialog1.FileName = ""
        ' OpenFileDialog returns only OK or Cancel, so anything other than Cancel means a file was
        ' chosen. CheckFileExists is on by default and not changed in the designer, so the name
        ' refers to an existing file.
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            ' FileName holds the full path of the chosen file, for example D:\Stocks\ABC.equ, so
            ' file_name no longer lies under apppathx. The next sample-path handler replaces it
            ' with the Reliance.equ path again.
            file_name = OpenFileDialog1.FileName
        Else
            ' Reached only on Cancel, so the "File not found" text shows whenever the user backs
            ' out. file_name is cleared so a path from an earlier pick is not left behind.
            file_name = ""
            ' MsgBox with OkOnly blocks until the user presses OK. Only then does Exit Sub leave
            ' the handler, so the message is always dismissed before the menu form is usable
            ' again.
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            ' Returning here means the dialog never opens with an empty file_name.
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        ' pe opens only after file_name holds the chosen path.
        pe.ShowDialog()
    End Sub

    Private Sub PivotSupportResistanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PivotSupportResistanceToolStripMenuItem.Click
        pivot.ShowDialog()
    End Sub

    Private Sub ProjectedEPSPESalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectedEPSPESalesToolStripMenuItem.Click
        project_pe.ShowDialog()
    End Sub

    Private Sub ProjectedNPMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectedNPMToolStripMenuItem.Click
        npm.ShowDialog()
    End Sub

    Private Sub BankruptcyPredictionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankruptcyPredictionToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        Z_Scroe.ShowDialog()
    End Sub

    Private Sub FreeCashFlowCalcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreeCashFlowCalcToolStripMenuItem.Click
        Me.Refresh()

        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        ' Worked path: the user picks D:\Stocks\ABC.equ and presses Open, so the condition is
        ' True. file_name takes that path, OpenFileDialog1 is disposed and FCF opens. If the user
        ' presses Cancel instead, file_name becomes "", the message shows and FCF is not opened.
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            ' file_name is assigned before OpenFileDialog1.Dispose runs, so the chosen path is
            ' already held in file_name when the dialog object is released.
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        FCF.ShowDialog()
    End Sub

    Private Sub WilliamONeillCanSlimToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WilliamONeillCanSlimToolStripMenuItem.Click
        file_name = apppathx + "\Reliance.equ"
        Can_Slim.ShowDialog()
    End Sub

    Private Sub PiotrosksFScoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PiotrosksFScoreToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        Piotroski.ShowDialog()
    End Sub

    Private Sub GeraldineWeissLiteDividendCriteriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeraldineWeissLiteDividendCriteriaToolStripMenuItem.Click
        Me.Refresh()

        ' Every picker handler shares the single OpenFileDialog1. Title, Filter, FilterIndex and
        ' FileName are therefore set again each time, so the picker doesn't depend on what the
        ' previous handler left behind.
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        dividend.ShowDialog()
    End Sub

    ''' <summary>
    ''' Martin uses the same picker steps word for word. No helper method holds those steps, so a
    ''' change to the title, filter or cancel message has to be made in every copy.
    ''' </summary>
    Private Sub MartinZweigGrowthMomentumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MartinZweigGrowthMomentumToolStripMenuItem.Click
        Me.Refresh()

        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Martin.ShowDialog()
    End Sub

    Private Sub JohnTempletonBargainScriptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JohnTempletonBargainScriptToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        Templeton.ShowDialog()
    End Sub

    Private Sub PeterLynchGrowthCriteriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeterLynchGrowthCriteriaToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        Peter.ShowDialog()
    End Sub

    Private Sub FutureBlueChipStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FutureBlueChipStockToolStripMenuItem.Click
        Me.Refresh()

        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Future_Blue.ShowDialog()
    End Sub

    Private Sub PhilipFishnerGrowthStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhilipFishnerGrowthStockToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        Philip.ShowDialog()
    End Sub

    Private Sub HighROEAtResonablePriceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighROEAtResonablePriceToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        High_ROE.ShowDialog()
    End Sub

    Private Sub RobinBurmPrimaryValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RobinBurmPrimaryValueToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Robin.ShowDialog()
    End Sub

    Private Sub SuperStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuperStockToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Super.ShowDialog()
    End Sub

    Private Sub JamesAltucherBargainStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JamesAltucherBargainStockToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        James.ShowDialog()
    End Sub

    Private Sub PiotroskisSelfStockComarisonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PiotroskisSelfStockComarisonToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Josephy.ShowDialog()
    End Sub

    Private Sub ValueMomentumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValueMomentumToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Value_Momentum.ShowDialog()
    End Sub

    Private Sub TimeToSellToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeToSellToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Sell_Me.ShowDialog()
    End Sub

    Private Sub PSRCriteriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PSRCriteriaToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        PSR.ShowDialog()

    End Sub

    Private Sub TurnAroundStocksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TurnAroundStocksToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Turn_Around.ShowDialog()

    End Sub

    Private Sub JohnNeffGrowthScriptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JohnNeffGrowthScriptToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        NEFF.ShowDialog()
    End Sub

    Private Sub TimelessInvestingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimelessInvestingToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Timeless.ShowDialog()
    End Sub

    Private Sub WalterSchlossValueStocksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WalterSchlossValueStocksToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        Walter.ShowDialog()
    End Sub

    Private Sub IncomeTaxCriteriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeTaxCriteriaToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Income_tax.ShowDialog()
    End Sub

    Private Sub NetCashCriteriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NetCashCriteriaToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Net_Cash.ShowDialog()
    End Sub

    Private Sub MinNPMAndSalesGrowthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinNPMAndSalesGrowthToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        NPM_Sales_G.ShowDialog()
    End Sub

    Private Sub NewHighMomentumStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewHighMomentumStockToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        New_High.ShowDialog()
    End Sub

    Private Sub BankCriteriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankCriteriaToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Banks.ShowDialog()
    End Sub

    Private Sub SPSuperGrowthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SPSuperGrowthToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        SP_G.ShowDialog()
    End Sub

    Private Sub StrongValueStoclToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrongValueStoclToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Strong.ShowDialog()
    End Sub

    Private Sub SAndPValueStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAndPValueStockToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        SP_V.ShowDialog()
    End Sub

    Private Sub TakeOverTargetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TakeOverTargetToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        takeover.ShowDialog()
    End Sub

    Private Sub CashFlowBasedSelectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashFlowBasedSelectionToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        cf.ShowDialog()
    End Sub

    Private Sub RapidlyGrowingStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RapidlyGrowingStockToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Rapid_Growth.ShowDialog()
    End Sub

    Private Sub GrahamTypeValueStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrahamTypeValueStockToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        Graham.ShowDialog()
    End Sub

    Private Sub SoundButUnLovedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoundButUnLovedToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Un_Loved.ShowDialog()
    End Sub

    ''' <summary>
    ''' This handler and ValueMomentum2ToolStripMenuItem1_Click below have near-identical names but
    ''' are separate. This one opens Bluechip and that one opens Our_Own, and both ask for a file
    ''' first.
    ''' </summary>
    Private Sub ValueMomentum2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValueMomentum2ToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Bluechip.ShowDialog()
    End Sub

    Private Sub CompanyWithMoatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyWithMoatToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Moat.ShowDialog()
    End Sub

    Private Sub ValueBuy1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValueBuy1ToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Value_Buy_1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Value Buy 2 uses the sample path with no picker and no Refresh, unlike Value Buy 1 just
    ''' above. The two related items therefore leave different values in file_name unless the user
    ''' picks Reliance.equ itself under Value Buy 1.
    ''' </summary>
    Private Sub ValueBuy2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValueBuy2ToolStripMenuItem.Click
        file_name = apppathx + "\Reliance.equ"
        Value_Buy_2.ShowDialog()
    End Sub

    Private Sub BargainStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BargainStockToolStripMenuItem.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Bargain.ShowDialog()
    End Sub

    Private Sub GrowthAtReasonablePriceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrowthAtReasonablePriceToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        reason.ShowDialog()
    End Sub

    Private Sub WBuffetStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WBuffetStockToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        Buffet.ShowDialog()
    End Sub

    Private Sub InflationBasedValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InflationBasedValueToolStripMenuItem.Click
        Me.Refresh()
        file_name = apppathx + "\Reliance.equ"
        Inflation.ShowDialog()
    End Sub

    ''' <summary>
    ''' Counterpart of ValueMomentum2ToolStripMenuItem_Click. It runs the same picker steps, then
    ''' sets file_name and opens Our_Own instead of Bluechip.
    ''' </summary>
    Private Sub ValueMomentum2ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValueMomentum2ToolStripMenuItem1.Click
        Me.Refresh()
        OpenFileDialog1.Title = "Open Existing Equity Data File"
        OpenFileDialog1.Filter = "Equity File|*.equ"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            file_name = OpenFileDialog1.FileName
        Else
            file_name = ""
            MsgBox("File not found", MsgBoxStyle.OkOnly, "Open Existing Project File")
            Exit Sub
        End If
        OpenFileDialog1.Dispose()
        Our_Own.ShowDialog()
    End Sub

    Private Sub CopyAndDeleteExistingFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        file_menu.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts Excel on template.xls from the load-time directory and returns as soon as the process
    ''' is launched. It doesn't wait for Excel or check that the template exists, and file_name is
    ''' left as it was.
    ''' </summary>
    Private Sub TempleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TempleteToolStripMenuItem.Click
        Dim p As New Process
        Dim appdir As String
        ' With apppathx = "C:\Demo" this gives "C:\Demo\template.xls".
        appdir = apppathx & "\template.xls"
        ' The path is wrapped in double quotes so a directory with spaces stays one argument:
        ' C:\My Data\template.xls reaches Excel as "C:\My Data\template.xls". Process.Start uses
        ' the shell by default in .NET Framework, so EXCEL.EXE is found through its registered
        ' application path. If it cannot be found, Process.Start throws Win32Exception.
        System.Diagnostics.Process.Start("EXCEL.EXE", """" & appdir & """")
    End Sub

    Private Sub ImportCSVFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens import with no setup of file_name.
        import.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens references; file_name is not changed.
    ''' </summary>
    Private Sub ReferencesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReferencesToolStripMenuItem.Click
        references.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Handles the LEARN button and opens learn; file_name is not changed.
        learn.ShowDialog()
    End Sub

    Private Sub DisclaimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisclaimerToolStripMenuItem.Click
        disclaimer.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles the EXIT button. It closes, disposes and ends the program without touching chx.js or
    ''' chy.js; only Button2_Click deletes them.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
        ' After Dispose, End stops the program without running any further Visual Basic code.
        ' Other open forms get no Dispose or Finalize call, so nothing they would do on close
        ' runs.
        Me.Dispose()
        End

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Same shutdown as Button2_Click_1: close, dispose, then End, leaving chx.js and chy.js in
        ' place.
        Me.Close()
        Me.Dispose()
        End
    End Sub
End Class
