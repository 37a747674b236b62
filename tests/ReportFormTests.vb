Imports System.Drawing.Printing

''' <summary>The report window that most screens open on zzz.</summary>
Public Class ReportFormTests

    <Fact>
    Public Sub ShowsReportExitClearsItEmptyHasNothingToReport()
        ' zzz is the shared report text that Report_Form puts in tb1 when it opens.
        zzz = "Intrinsic Value : 1200" & vbCrLf & "Market Price : 1000"
        Dim f As New Report_Form
        f.Show()
        Assert.Equal(zzz, f.tb1.Text)
        f.exitx.PerformClick()
        ' exitx empties zzz as well as closing the form, so the next report window starts blank.
        Assert.Equal("", zzz)
        Assert.True(f.IsDisposed)
        Dim empty As New Report_Form
        ' ShowDialog blocks, so it runs inside Modal; with zzz empty, the window raises a message
        ' box instead of a report.
        Dim shown = Modal(Sub() empty.ShowDialog())
        Assert.Equal("Noting to Report.", shown(0))
    End Sub

    <Fact>
    Public Sub CopyTextPutsTheWholeReportOnTheClipboard()
        zzz = "Intrinsic Value : 1200" & vbCrLf & "Market Price : 1000"
        Dim f As New Report_Form
        f.Show()
        f.copyx.Enabled = True
        ' Only nine characters are selected, yet the clipboard receives all of tb1.
        f.tb1.Select(0, 9)
        Dim shown = Modal(Sub() f.copyx.PerformClick())
        Assert.Equal({"Text Above is Copied, Paste to any Word Editor."}, shown.ToArray())
        Assert.Equal(f.tb1.Text, Clipboard.GetText())
        Assert.Contains("Market Price : 1000", Clipboard.GetText())
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintPagesALongReportWithPageNumbers()
        ' Mono prints only through a CUPS print queue (.ci/run adds one); nothing reaches it here:
        ' the pages are drawn in memory by a preview controller.
        Assert.True(PrinterSettings.InstalledPrinters.Count > 0, "no print queue")
        Dim lines As New List(Of String)
        For k As Integer = 1 To 150
            lines.Add("Line " & k)
        Next
        zzz = String.Join(vbCrLf, lines)
        Dim f As New Report_Form
        f.Show()
        Dim preview As New PreviewPrintController
        ' The preview controller keeps the drawn pages in memory, so the page count can be read
        ' afterwards.
        f.PrintDocumentz.PrintController = preview
        f.printz.Enabled = True
        ' The print dialog is answered OK.
        Modal(Sub() f.printz.PerformClick(), Function(dialog)
                                                  CType(dialog.AcceptButton, Button).PerformClick()
                                                  Return True
                                              End Function)
        Dim pages As Integer = preview.GetPreviewPageInfo().Length
        ' The 150 lines must spread over several pages, and pg holds the last page number that the
        ' print handler drew.
        Assert.InRange(pages, 3, 6)
        Assert.Equal("Page No. : " & pages, f.pg)
        f.Close()
    End Sub

End Class
