Imports System.Linq
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Checks that the main window's menus are in order and that its EXIT button, Info menu, help pages
''' and Excel template item work, both in this process and in a separately started program.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartOpensMainWindowWithItsMenus()
        UseSample()
        Dim main As Form = AppForms.Valuation_Shares
        main.Show()
        ' The menu strip is looked up by its control name, and its Items keep their strip order,
        ' which the title list below relies on.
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

    <Fact>
    Public Sub ExitButtonAndInfoExitEndTheProgram()
        ' Where to click: the main window's own layout, read here, relative to the window.
        UseSample()
        Dim main = AppForms.Valuation_Shares
        main.Show()
        Dim info = main.FundaToolStripMenuItem
        ' Each point goes from its control's coordinates to the screen and then into the main
        ' window's coordinates, because the clicks are later given relative to the window.
        Dim exitButton = main.PointToClient(main.Button2.PointToScreen(Middle(main.Button2.ClientRectangle)))
        Dim infoMenu = main.PointToClient(main.MenuStrip1.PointToScreen(Middle(info.Bounds)))
        ' The drop-down must be open for the Exit item's Bounds and its PointToScreen to give a
        ' usable position.
        info.ShowDropDown()
        Dim exitItem = main.PointToClient(info.DropDown.PointToScreen(Middle(main.ExitToolStripMenuItem.Bounds)))
        info.HideDropDown()
        ' This window only supplies the layout. The clicks go to a freshly started program, whose
        ' window is assumed to have the same layout.
        main.Close()
        Assert.True(EndsAfterClicks(exitButton), "EXIT did not end the program")
        Assert.True(EndsAfterClicks(infoMenu, exitItem), "Info > Exit did not end the program")
    End Sub

    <Fact>
    Public Sub LearnReferencesAndDisclaimerOpenTheirPages()
        UseSample()
        Dim main = AppForms.Valuation_Shares
        main.Show()
        Dim opened As New List(Of String)
        ' Each form that Modal hands over is closed at once, and its type name records which page
        ' opened, in order.
        Dim record = Function(f As Form)
                         opened.Add(f.GetType().Name)
                         f.Close()
                         Return True
                     End Function
        ' The recorders are attached before any click so that each browser navigation the pages
        ' make is captured.
        Dim learnPages = NavigationRecorder.Watch(AppForms.learn.WebBrowser1)
        Dim referencePages = NavigationRecorder.Watch(AppForms.references.WebBrowser1)
        Modal(Sub() main.Button1.PerformClick(), record)
        Modal(Sub() main.ReferencesToolStripMenuItem.PerformClick(), record)
        Modal(Sub() main.DisclaimerToolStripMenuItem.PerformClick(), record)
        Assert.Equal({"learn", "references", "disclaimer"}, opened.ToArray())
        ' The exact strings are compared, so the learn path's backslash and the references path's
        ' forward slash must both stay as the program builds them.
        Assert.Equal({Dir & "\learn\learn.htm"}, learnPages.ToArray())
        Assert.Equal({Dir & "/references.htm"}, referencePages.ToArray())
        Assert.Contains("How to use the program", File.ReadAllText(learnPages(0)))
        Assert.Contains("Piotroski", File.ReadAllText(referencePages(0)))
        main.Close()
    End Sub

    <Fact>
    Public Sub ExcelTemplateStartsExcelWithTheTemplate()
        UseSample()
        Dim log As String = Path.GetTempFileName()
        ' The variable is set before the click so the started process can inherit it. It is
        ' cleared afterwards so later tests write no log.
        Environment.SetEnvironmentVariable("EXCEL_STUB_LOG", log)
        Dim main = AppForms.Valuation_Shares
        main.Show()
        main.TempleteToolStripMenuItem.PerformClick()
        ' Polls up to 100 times at 100 ms, about 10 s, until the log is no longer empty.
        For k As Integer = 1 To 100
            If File.ReadAllText(log) <> "" Then Exit For
            Thread.Sleep(100)
        Next
        Environment.SetEnvironmentVariable("EXCEL_STUB_LOG", Nothing)
        Assert.Equal("opened " & Path.Combine(Dir, "template.xls") & vbLf, File.ReadAllText(log))
        main.Close()
    End Sub

    Private Function Middle(r As Drawing.Rectangle) As Drawing.Point
        ' Integer division rounds down; for example, X 10 and Width 75 give 10 + 37 = 47.
        Return New Drawing.Point(r.X + r.Width \ 2, r.Y + r.Height \ 2)
    End Function

    ''' <summary>
    ''' Starts the program as a user does (from the data folder, on this display), clicks the given
    ''' points of its main window in turn (xdotool) and tells whether the program then ended.
    ''' </summary>
    Private Function EndsAfterClicks(ParamArray points As Drawing.Point()) As Boolean
        ' Matching windows that already exist are noted first, so the new program's window is the
        ' one not in this list.
        Dim others As String() = Xdotool("search --onlyvisible --name ^``$")
        Dim app = Process.Start(New ProcessStartInfo("mono", "ValuationShares.exe") With {.WorkingDirectory = Dir, .UseShellExecute = False})
        Try
            Dim window As String = Nothing
            ' Waits up to 60 × 250 ms = 15 s for the window to appear.
            For k As Integer = 1 To 60
                window = Xdotool("search --onlyvisible --name ^``$").Except(others).FirstOrDefault()
                If window IsNot Nothing Then Exit For
                Thread.Sleep(250)
            Next
            Assert.NotNull(window)
            Thread.Sleep(500)
            ' Confirms the program was still running before any click, so an exit can only come
            ' from the clicks.
            Assert.False(app.HasExited)
            For Each p As Drawing.Point In points
                Xdotool("mousemove --window " & window & " " & p.X & " " & p.Y & " click 1")
                Thread.Sleep(500)
            Next
            ' Returns True only if the process ends within 10 s. Otherwise Finally kills it so it
            ' does not outlive the test.
            Return app.WaitForExit(10000)
        Finally
            If Not app.HasExited Then app.Kill()
        End Try
    End Function

    Private Function Xdotool(args As String) As String()
        Dim run = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Output is read to the end before waiting, so a full pipe cannot stall xdotool. If
        ' xdotool prints nothing, an empty array is returned.
        Dim output As String = run.StandardOutput.ReadToEnd()
        run.WaitForExit()
        Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

End Class
