''' <summary>
''' Shows the report text held in zzz in the text box tb1, where the user can copy it to the
''' clipboard or print it. Printing goes through a print dialog, after which PrintDocumentz raises
''' PrintPage once per page. The fields keep state between those calls: itx is the 1-based number of
''' the next line to print, pn is the page number, and X1 and YX are the drawing position.
''' printz_Click resets itx and pn before each print job, and closing the form clears zzz.
''' </summary>
Public Class Report_Form
    Public X1 As Integer
    Public YX As Integer
    Public pn As Integer
    Public itx As Integer
    Public pg As String

    Private Sub Report_Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Invalidate()
        Refresh()
        ' With no text the form stays open but the box is left unfilled.
        If zzz = "" Then
            MsgBox("Noting to Report.", MsgBoxStyle.OkOnly, "Valuation") : Exit Sub
        End If
        itx = 1
        tb1.Clear()
        tb1.Text = zzz
    End Sub

    Private Sub exitx_Click(sender As System.Object, e As System.EventArgs) Handles exitx.Click
        ' Clearing zzz means a later load without new report text shows the message instead of
        ' stale text.
        zzz = ""
        Me.Invalidate()
        Refresh()
        Me.Close()
        Dispose()
        Me.Invalidate()
        Refresh()
        Exit Sub
    End Sub

    Private Sub printz_Click(sender As System.Object, e As System.EventArgs) Handles printz.Click
        Me.Refresh()
        Dim fontPrintFont, fontPrintBoldFont As Font
        fontPrintFont = New System.Drawing.Font("Arial", 8)
        fontPrintBoldFont = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        Dim width2 As Integer
        X1 = PrintDocumentz.DefaultPageSettings.Margins.Left
        With PrintDocumentz.DefaultPageSettings
            width2 = .PaperSize.Width - .Margins.Left - .Margins.Right

        End With
        YX = 100
        Dim X1x As Integer
        X1x = 50
        X1 = X1x
        PrintDialogz = New System.Windows.Forms.PrintDialog
        PrintDialogz.Document = PrintDocumentz
        Dim result As DialogResult = PrintDialogz.ShowDialog()
        If (result = System.Windows.Forms.DialogResult.OK) Then
            ' PrintPage continues from these values, so without the reset a second print would
            ' start past the last line.
            pn = 1
            itx = 1
            PrintDocumentz.Print()
            PrintDocumentz.Dispose()
        End If
    End Sub

    Private Sub PrintDocumentz_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentz.PrintPage
        Dim intX As Integer
        Dim line As String
        Dim strx, stry As String
        ' Each page starts again at 50,100 and repeats the title and date.
        YX = 100 : X1 = 50
        Dim fontTitle As Font = New System.Drawing.Font("Times New Roman", 16)
        e.Graphics.DrawString("DISPLAYING VALUATION REPORT :", fontTitle, Brushes.Black, X1, YX)
        fontTitle.Dispose()
        strx = "" : line = "Date : " & Format(Date.Today, "dd MMMM yyyy")
        YX = YX + 40
        Dim font10 As Font = New System.Drawing.Font("Arial", 10)
        e.Graphics.DrawString(line, font10, Brushes.Black, X1, YX)
        YX = YX + 40
        Dim fontx As Font = New System.Drawing.Font("Arial", 8)
        Dim hc As Integer
        hc = tb1.Lines.GetUpperBound(0)
        stry = "" : Dim i As Integer : i = 1
        For intX = 0 To hc
            stry = tb1.Lines(intX)
            If i = itx Then
                e.Graphics.DrawString(stry, fontx, Brushes.Black, X1, YX)
                YX = YX + fontx.Height + 5
                With PrintDocumentz.DefaultPageSettings
                    ' For a height of 1100 and a bottom margin of 100, the break comes once YX
                    ' passes 0.9 × 1000 = 900, and the page number goes at 1000.
                    If YX > 0.9 * ((.PaperSize.Height) - .Margins.Bottom) Then
                        YX = PrintDocumentz.DefaultPageSettings.PaperSize.Height - PrintDocumentz.DefaultPageSettings.Margins.Bottom
                        pg = "Page No. : " & pn.ToString
                        e.Graphics.DrawString(pg, font10, Brushes.Black, X1, YX)
                        pn = pn + 1 : i = 1 : itx = itx + 1
                        font10.Dispose() : fontx.Dispose()
                        ' Setting HasMorePages to True makes PrintDocumentz raise PrintPage again
                        ' for the next page.
                        e.HasMorePages = True : Exit Sub
                    End If
                End With
                itx = itx + 1
            End If
            i = i + 1
        Next
        ' Reached only when the lines run out, so this is the footer of the last page.
        pg = "Page No. : " & pn.ToString
        YX = PrintDocumentz.DefaultPageSettings.PaperSize.Height - PrintDocumentz.DefaultPageSettings.Margins.Bottom
        e.Graphics.DrawString(pg, font10, Brushes.Black, X1, YX)
        font10.Dispose() : fontx.Dispose()
        e.HasMorePages = False
    End Sub

    Private Sub copyx_Click(sender As System.Object, e As System.EventArgs) Handles copyx.Click
        Clipboard.Clear()
        Dim str As String
        str = tb1.Text
        Clipboard.SetText(str)
        MsgBox("Text Above is Copied, Paste to any Word Editor.", MsgBoxStyle.OkOnly, "Report Ready for Pasting") : Exit Sub
    End Sub

    Private Sub tb1_MouseCaptureChanged(sender As Object, e As System.EventArgs) Handles tb1.MouseCaptureChanged
        ' Collapsing the selection to the caret leaves no text highlighted after a click.
        tb1.Select(tb1.SelectionStart, 0)
    End Sub

    Private Sub tb1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tb1.MouseClick
        tb1.Select(tb1.SelectionStart, 0)
    End Sub
End Class
