Imports System.Linq
Imports System.Reflection
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Equity Data File: Display Existing Share Data File (the five edit pages), import of a template
''' CSV, and the new-data wizard, on the shipped sample or on files the test writes.
''' </summary>
Public Class EquityDataFileTests
    Implements IDisposable

    Public Sub New()
        ClosePages()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ClosePages()
    End Sub

    ''' <summary>A statement CSV of the given rows (label, latest year, ... oldest year).</summary>
    Private Shared Function Statement(folder As String, name As String, ParamArray rows As String()) As String
        Dim file_path As String = Path.Combine(folder, name)
        File.WriteAllLines(file_path, rows)
        Return file_path
    End Function

    ''' <summary>What HELP shows for page_N.txt: each line of the file followed by a line break.</summary>
    Private Shared Function Help(n As Integer) As String
        Return String.Join(vbCrLf, File.ReadAllLines(Path.Combine(Dir, "page_" & n & ".txt"))) & vbCrLf
    End Function

    Private Shared Function Btn(page As Form, name As String) As Button
        Return CType(page.Controls.Find(name, True)(0), Button)
    End Function

    ''' <summary>Runs a page's handler that has no control in this demo (VIEW, SAVE).</summary>
    Private Shared Sub Handler(page As Form, name As String)
        page.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page, {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>Disposes the pages of both jobs, as their EXIT does, so the next test gets new ones.</summary>
    Private Shared Sub ClosePages()
        With AppForms
            .project_edit = Nothing : .project_X_edit = Nothing : .project_Y_Edit = Nothing
            .project_Z_edit = Nothing : .project_ZZ_edit = Nothing
            .project = Nothing : .project_X = Nothing : .project_Y = Nothing
            .project_Z = Nothing : .project_ZZ = Nothing
        End With
    End Sub

    ''' <summary>
    ''' For Modal: presses the buttons given for a page's type once it is idle. A page shown again
    ''' (BACK from the next page) is added to backs if it is enabled and presses its own BACK; one
    ''' left disabled is only hidden, which ends its loop, and is not added.
    ''' </summary>
    Private Shared Function Walker(steps As Dictionary(Of Type, String()), backs As List(Of Form)) As Func(Of Form, Boolean)
        Dim busy As New List(Of Form)
        Return Function(p As Form)
                   If busy.Contains(p) Then Return True
                   If steps.ContainsKey(p.GetType()) Then
                       busy.Add(p)
                       Dim clicks As String() = steps(p.GetType())
                       steps.Remove(p.GetType())
                       p.BeginInvoke(Sub()
                                         For Each name As String In clicks
                                             Btn(p, name).PerformClick()
                                         Next
                                         busy.Remove(p)
                                     End Sub)
                   ElseIf p.Enabled Then
                       backs.Add(p)
                       Btn(p, "OK").PerformClick()
                   Else
                       p.Hide()
                   End If
                   Return True
               End Function
    End Function

    <Fact>
    Public Sub DisplayFillsFivePagesAndGotoNextRereadsTheStatements()
        UseSample()
        Dim sample As String() = Fields(file_name)
        Dim page1 As project_edit = AppForms.project_edit
        page1.Show()
        Assert.Equal(sample(0), page1.cbw.Text)
        Assert.Equal(sample(12), page1.bs.Text)
        Assert.Equal(sample(27), AppForms.project_X_edit.cb36x.Text)
        Assert.Equal(sample(52), AppForms.project_Y_Edit.cb10.Text)
        Assert.Equal(sample(106), AppForms.project_Z_edit.cb73.Text)
        Assert.Equal(sample(137), AppForms.project_ZZ_edit.xp4.Text)
        Assert.Equal({Help(1)}, Modal(Sub() page1.Button16.PerformClick()).ToArray())

        ' GOTO NEXT re-reads the balance sheet named in field 12 into page 3's equity capital.
        Dim equity As String = ""
        Using csv As New TextFieldParser(Path.Combine(Dir, sample(12))) With {.Delimiters = {","}}
            While Not csv.EndOfData
                Dim row As String() = csv.ReadFields()
                If row(0) = "Equity Share Capital" Then equity = Val(row(1).Replace(",", "")).ToString()
            End While
        End Using
        AppForms.project_Y_Edit.cb18.Text = ""
        ' HELP and GOTO NEXT on pages 2 to 4, HELP and BACK on page 5, then BACK on pages 4 to 2.
        Dim steps As New Dictionary(Of Type, String()) From {
            {GetType(project_X_edit), {"Button16", "Button11"}}, {GetType(project_Y_Edit), {"Button16", "Button11"}},
            {GetType(project_Z_edit), {"Button16", "Button11"}}, {GetType(project_ZZ_edit), {"Button16", "OK"}}}
        Dim backs As New List(Of Form)
        Dim shown = Modal(Sub() page1.Button11.PerformClick(), Walker(steps, backs))
        Assert.Equal({Help(2), Help(3), Help(4), Help(5)}, shown.ToArray())
        Assert.Equal({AppForms.project_Z_edit, AppForms.project_Y_Edit, CType(AppForms.project_X_edit, Form)}, backs.ToArray())
        Assert.Equal(equity, AppForms.project_Y_Edit.cb18.Text)
        Assert.True(page1.Visible AndAlso page1.Enabled)
        page1.OK.PerformClick()
        Assert.True(page1.IsDisposed)
    End Sub

    <Fact>
    Public Sub EditViewShowsEachPageAndSaveWritesTheFieldsBack()
        Dim picked As String = PickEqu()
        Dim sample As String() = Fields(picked)
        AppForms.project_edit.Show()
        Dim pages As Form() = {AppForms.project_edit, AppForms.project_X_edit, AppForms.project_Y_Edit,
                               AppForms.project_Z_edit, AppForms.project_ZZ_edit}
        Dim views As New List(Of String)
        For Each p As Form In pages
            views.AddRange(Modal(Sub() Handler(p, "printy_Click")))
        Next
        For k As Integer = 0 To 4
            Assert.Contains("Page no. " & (k + 1) & " of 5", views(k))
        Next
        Assert.Contains("Return of Stock in Last one Year in %:      " & sample(11) & vbCrLf, views(0))
        Assert.Contains("Ave. Consensus EPS for Next 3 Years:      " & sample(27) & vbCrLf, views(1))
        Assert.Contains("Debt to Equity (D / E) Ratio:      " & sample(79) & vbCrLf, views(2))
        Assert.Contains("Cash Flow from Operation_G_Last_5 Year % (+/-):      " & sample(106) & vbCrLf, views(3))
        Assert.Contains("Nos. of Shares Outstanding of Peer No. 2 in Crores:      " & sample(137) & vbCrLf, views(4))

        AppForms.project_edit.cb1.Text = "999.5"
        Assert.Equal({"Your Work is Saved : Back to 4th Page."},
                     Modal(Sub() Handler(AppForms.project_ZZ_edit, "Button1_Click")).ToArray())
        ClosePages()
        sample(8) = "999.5"
        Assert.Equal(sample, Fields(picked))
        AppForms.project_edit.Show()
        Assert.Equal("999.5", AppForms.project_edit.cb1.Text)
    End Sub

    <Fact>
    Public Sub EditGotoNextTakesLowestOfFourSalesGrowthsAndLastYearsOpm()
        Dim folder As String = NewFolder()
        ' Sales growth 10, 20, 5.26 and 18.75 %: the lowest is in the third year.
        Dim pl As String = Statement(folder, "pl.csv", "Net Sales,132,120,100,95,80",
                                     "Shares in issue (lakhs),10000,10000,10000,10000,10000",
                                     "Earning Per Share (Rs),20,16,14,12,10")
        Dim ra As String = Statement(folder, "ra.csv", "Operating Profit Margin(%),18,17,16,15,14")
        Dim qr As String = Statement(folder, "qr.csv", "- Per. of shares (as a % of the total sh. of prom. and promoter group),12,0,0,0,0")
        PickEqu(13, pl, 15, ra, 16, qr)
        AppForms.project_edit.Show()
        ' GOTO NEXT parses, opens page 2, whose BACK shows page 1 again.
        Dim steps As New Dictionary(Of Type, String()) From {{GetType(project_X_edit), {"OK"}}}
        Assert.Empty(Modal(Sub() AppForms.project_edit.Button11.PerformClick(), Walker(steps, New List(Of Form))))
        Assert.True(AppForms.project_edit.Visible)
        Assert.Equal("5.26", AppForms.project_Z_edit.cb15z.Text)
        Assert.Equal("14.87", AppForms.project_Y_Edit.cb12.Text)
        Assert.Equal("16", AppForms.project_Y_Edit.cb36.Text)
        Assert.Equal("100", AppForms.project_Y_Edit.cb10.Text)
        Assert.Equal("18", AppForms.project_Y_Edit.cb21.Text)
        Assert.Equal("17", AppForms.project_Y_Edit.cb21x.Text)
        Assert.Equal("Yes", AppForms.project_Y_Edit.cb30.Text)
    End Sub

    <Fact>
    Public Sub GotoNextCountsAnEmptyPeer1AsZeroInTheSectorAverages()
        ' Sample files without peer 1: EV/sales, EV/capital employed and market cap/sales average
        ' the company, 0 and peer 2, in the edit chain and in the new-data wizard.
        PickEqu(17, "", 18, "", 20, "", 21, "")
        AppForms.project_edit.Show()
        Dim steps As New Dictionary(Of Type, String()) From {{GetType(project_X_edit), {"OK"}}}
        Modal(Sub() AppForms.project_edit.Button11.PerformClick(), Walker(steps, New List(Of Form)))
        Dim z As project_ZZ_edit = AppForms.project_ZZ_edit
        ' EV 1451000 on sales 825000 and 252200 on 118000; EV over equity and reserves 441000 and
        ' 66640; market cap 1452000 and 214200 on the same sales.
        Assert.Equal({"1.3", "2.36", "1.19"}, {z.cb16.Text, z.cb76.Text, z.cb27.Text})
        Dim page1 As project = AppForms.project
        page1.Show()
        page1.cb1.Text = "2420" : AppForms.project_X.xp2.Text = "3150"
        page1.bs.Text = "demo_bs.csv" : page1.pl.Text = "demo_pl.csv" : page1.cf.Text = "demo_cf.csv"
        page1.ra.Text = "demo_ra.csv" : page1.qr.Text = "demo_qr.csv"
        page1.p2bs.Text = "peer2_bs.csv" : page1.p2pl.Text = "peer2_pl.csv"
        page1.p2ra.Text = "peer2_ra.csv" : page1.p2qr.Text = "peer2_qr.csv"
        steps = New Dictionary(Of Type, String()) From {{GetType(project_X), {"OK"}}}
        Modal(Sub() page1.Button11.PerformClick(), Walker(steps, New List(Of Form)))
        Dim zz As project_ZZ = AppForms.project_ZZ
        ' This chain's capital employed includes debt: 465000 and 104640.
        Assert.Equal({"1.3", "1.84", "1.19"}, {zz.cb16.Text, zz.cb76.Text, zz.cb27.Text})
    End Sub

    <Fact>
    Public Sub ImportWritesTheTemplateValuesAsAnEquOfTheSameName()
        UseSample()
        Dim sample As String() = Fields(file_name)
        Dim rows As New List(Of String)
        For k As Integer = 0 To 137
            rows.Add("Field " & k & ",  " & sample(k) & ",unit")
        Next
        Dim folder As String = NewFolder()
        file_name = Statement(folder, "mine.csv", rows.ToArray())
        Dim f As New import
        f.Show()
        Dim shown = Modal(Sub() f.Button4.PerformClick())
        Dim equ As String = Path.Combine(folder, "mine.equ")
        Assert.Contains("File Imported from Template Option.", shown(0))
        Assert.EndsWith("File Name = " & equ, shown(0))
        Assert.Equal(sample, Fields(equ))
        file_name = ""
        Assert.Equal({"File not found"}, Modal(Sub() f.Button4.PerformClick()).ToArray())
        f.Button2.PerformClick()
    End Sub

    <Fact>
    Public Sub NewDataWizardParsesItsStatementsShowsViewAndHelpAndSaves()
        UseSample()
        Dim folder As String = NewFolder()
        file_name = Path.Combine(folder, "newco.equ")
        Dim pl As String = Statement(folder, "pl.csv", "Net Sales,132,120,100,95,80",
                                     "Shares in issue (lakhs),10000,10000,10000,10000,10000",
                                     "Earning Per Share (Rs),20,16,14,12,10")
        Dim ra As String = Statement(folder, "ra.csv", "Operating Profit Margin(%),18,17,16,15,14")
        Dim page1 As project = AppForms.project
        page1.Show()
        page1.cbw.Text = "New Co, Ltd" : page1.cb66.Text = "12.5"
        page1.pl.Text = pl : page1.ra.Text = ra
        Dim view As String = Modal(Sub() page1.printy.PerformClick())(0)
        Assert.Contains("Return of Stock in Last one Year in %:      12.5" & vbCrLf, view)
        ' HELP on page 2, VIEW on pages 3 to 5, SAVE and BACK on page 5, then BACK on pages 4 to 2.
        Dim steps As New Dictionary(Of Type, String()) From {
            {GetType(project_X), {"Button16", "Button11"}}, {GetType(project_Y), {"printy", "Button11"}},
            {GetType(project_Z), {"printy", "Button11"}}, {GetType(project_ZZ), {"printy", "Button1", "OK"}}}
        Dim backs As New List(Of Form)
        Dim shown = Modal(Sub() page1.Button11.PerformClick(), Walker(steps, backs))
        Assert.Equal(Help(2), shown(0))
        Assert.Contains("Operating Margin (OPM) Last Year in %:      17" & vbCrLf, shown(1))
        Assert.Contains("Lowest Sales Growth in Last 5 Year in %:      5.26" & vbCrLf, shown(2))
        ' Page 5's VIEW prints each figure beside its own label.
        Assert.Contains("Book Value per Share:      " & AppForms.project_ZZ.bva.Text & vbCrLf, shown(3))
        Assert.Contains("P / E of Sector or Industry:      " & AppForms.project_ZZ.cb23.Text & vbCrLf, shown(3))
        Assert.Equal({"Your Work is Saved : Back to 4th Page."}, shown.Skip(4).ToArray())
        Assert.Equal({AppForms.project_Z, AppForms.project_Y, CType(AppForms.project_X, Form)}, backs.ToArray())
        Assert.True(page1.Visible AndAlso page1.Enabled)
        page1.OK.PerformClick()
        Assert.True(page1.IsDisposed)
        ' The comma typed in the name stays inside the first field when the record is read back.
        Dim saved As String()
        Using csv As New TextFieldParser(file_name) With {.Delimiters = {","}}
            saved = csv.ReadFields()
        End Using
        Assert.Equal(138, saved.Length)
        Assert.Equal({"New Co, Ltd", "12.5", pl, ra}, {saved(0), saved(11), saved(13), saved(15)})
        Assert.Equal({"14.87", "16", "18", "17", "5.26"}, {saved(53), saved(68), saved(63), saved(64), saved(98)})
    End Sub

    <Fact>
    Public Sub MissingStatementFileOrCancelledBrowseGivesItsMessage()
        UseSample()
        Dim page1 As project = AppForms.project
        page1.Show()
        ' A cancelled browse keeps the box as it was and says so.
        Dim gone As String = Path.Combine(NewFolder(), "gone.csv")
        page1.bs.Text = gone
        Dim shown = Modal(Sub() page1.Button1.PerformClick())
        Assert.Equal({"Open Balance Sheet File of Main Stock", "File not found"}, shown.ToArray())
        Assert.Equal(gone, page1.bs.Text)
        shown = Modal(Sub() page1.Button11.PerformClick())
        Assert.Equal("The Balance Sheet File does not exist!", shown(0))
        ClosePages()
        PickEqu(13, "gone.csv")
        AppForms.project_edit.Show()
        shown = Modal(Sub() AppForms.project_edit.Button11.PerformClick())
        Assert.Equal("The P & L File does not exist!", shown(0))
    End Sub

End Class
