Imports System.Collections.Generic
Imports System.Reflection
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies

''' <summary>
''' Runs the program's screens as the menus open them: the data folder as working directory, and
''' modal windows (the report window, message boxes) read and closed from a timer.
''' </summary>
Friend Module TestSupport

    ''' <summary>The test output folder, which holds the shipped data files.</summary>
    Friend ReadOnly Property Dir As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
        End Get
    End Property

    ''' <summary>
    ''' The program's default form instances (My.Forms), which its own code opens by class name:
    ''' AppForms.project is the project that Module1.save_work reads.
    ''' </summary>
    Friend ReadOnly Property AppForms As Global.Valuation_Shares.My.MyProject.MyForms
        Get
            Return Global.Valuation_Shares.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>What Valuation_Shares_Load does at start, then what a sample menu item sets.</summary>
    Friend Sub UseSample()
        Directory.SetCurrentDirectory(Dir)
        apppathx = Dir
        appp = Dir
        file_name = apppathx + "\Reliance.equ"
    End Sub

    ''' <summary>
    ''' Writes a copy of the shipped sample into a new temporary folder with the given fields
    ''' replaced (index, value, index, value, ...), as a picked file, and sets file_name to it.
    ''' </summary>
    Friend Function PickEqu(ParamArray changes As Object()) As String
        UseSample()
        Dim fields As String() = TestSupport.Fields(Path.Combine(Dir, "Reliance.equ"))
        For k As Integer = 0 To changes.Length - 2 Step 2
            fields(CInt(changes(k))) = CStr(changes(k + 1))
        Next
        file_name = Path.Combine(NewFolder(), "picked.equ")
        File.WriteAllText(file_name, String.Join(",", fields))
        Return file_name
    End Function

    ''' <summary>The fields of an .equ file.</summary>
    Friend Function Fields(equ As String) As String()
        Return File.ReadAllText(equ).Trim().Split(","c)
    End Function

    ''' <summary>A new empty temporary folder.</summary>
    Friend Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Opens the form (its Load runs), presses its Button2 and closes it: what Modal read.</summary>
    Friend Function Press(f As Form) As List(Of String)
        f.Show()
        Dim shown = Modal(Sub() CType(f.Controls("Button2"), Button).PerformClick())
        f.Close()
        Return shown
    End Function

    ''' <summary>
    ''' Runs the action; every window it opens is read and closed, a message box before the window
    ''' beneath it. Returns their texts in order: a report window's tb1.Text, a message box's
    ''' message, another form's caption. A form that onOther handles (returns True) is left to it:
    ''' it is called on each tick while that form is open, and may close it.
    ''' </summary>
    Friend Function Modal(action As Action, Optional onOther As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim before As New List(Of Form)
        For Each f As Form In Application.OpenForms
            before.Add(f)
        Next
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim open As New List(Of Form)
                               For Each f As Form In Application.OpenForms
                                   If Not before.Contains(f) AndAlso f.Visible Then open.Add(f)
                               Next
                               Dim boxes = open.FindAll(Function(f) IsMessageBox(f))
                               If boxes.Count > 0 Then open = boxes
                               For Each f As Form In open
                                   If TypeOf f Is Report_Form Then
                                       shown.Add(CType(f, Report_Form).tb1.Text)
                                   ElseIf IsMessageBox(f) Then
                                       shown.Add(MessageText(f))
                                   ElseIf onOther IsNot Nothing AndAlso onOther(f) Then
                                       Continue For
                                   Else
                                       shown.Add(f.Text)
                                   End If
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return shown
    End Function

    Private Function IsMessageBox(f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    ''' <summary>The message of a message box, which Mono draws in a form of its own.</summary>
    Private Function MessageText(f As Form) As String
        Return CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
    End Function

End Module

''' <summary>
''' Stands between a WebBrowser and Mono's browser engine, which draws nothing here, and keeps the
''' address of each page the browser is sent to.
''' </summary>
Friend Class NavigationRecorder
    Inherits RealProxy

    Private ReadOnly target As Object
    Private ReadOnly pages As List(Of String)

    Private Sub New(face As Type, target As Object, pages As List(Of String))
        MyBase.New(face)
        Me.target = target
        Me.pages = pages
    End Sub

    ''' <summary>Puts a recorder before the browser's engine; returns the list of addresses.</summary>
    Friend Shared Function Watch(browser As WebBrowser) As List(Of String)
        Dim host = GetType(WebBrowserBase).GetField("webHost", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim pages As New List(Of String)
        host.SetValue(browser, New NavigationRecorder(host.FieldType, host.GetValue(browser), pages).GetTransparentProxy())
        Return pages
    End Function

    Public Overrides Function Invoke(msg As IMessage) As IMessage
        Dim c = CType(msg, IMethodCallMessage)
        If c.MethodName = "Go" Then pages.Add(CStr(c.Args(0)))
        Dim result = c.MethodBase.Invoke(target, c.Args)
        If c.MethodName = "get_Navigation" Then
            result = New NavigationRecorder(CType(c.MethodBase, MethodInfo).ReturnType, result, pages).GetTransparentProxy()
        End If
        Return New ReturnMessage(result, c.Args, c.ArgCount, c.LogicalCallContext, c)
    End Function

End Class
