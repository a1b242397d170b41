Imports System.Threading
Imports Xunit

''' <summary>
''' Clicks each button of the main window and waits for its result. They need the stand-ins in
''' stubs/. Being in one class, these tests never run in parallel with each other.
''' </summary>
Public Class FormTests
    Implements IDisposable

    Private form As WebBrowserAsync.btnLoadPagesSynchronous

    ' Opens the window as the program does; its awaits resume through this thread's message loop.
    Private Sub Open()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        form = New WebBrowserAsync.btnLoadPagesSynchronous()
        form.Show()
    End Sub

    Private Function Shown(name As String) As String
        Dim control As Control = form.Controls(name)
        If TypeOf control Is WebBrowser Then Return DirectCast(control, WebBrowser).DocumentText
        Return control.Text
    End Function

    Private Function Holds(pane As String, site As String) As Boolean
        Return Shown(pane).Contains("<h1>" & site & "</h1>")
    End Function

    Private Function HoldsFourPages() As Boolean
        Return Holds("wb1", "www.msdn.com") AndAlso Holds("wb2", "www.bing.com") AndAlso
            Holds("wb3", "www.msdn.com") AndAlso Holds("wb4", "www.bing.com")
    End Function

    ' Pumps the message loop until the condition holds or ten seconds have passed.
    Private Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
        While Not condition() AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return condition()
    End Function

    Private Sub Click(button As String)
        DirectCast(form.Controls(button), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub LoadPagesSynchronousFillsThePanesBeforeItReturns()
        Open()
        Click("btnLoadPagesSync")
        Assert.True(HoldsFourPages())
        Assert.StartsWith("Button response Time: ", Shown("lblElapsedSynch"))
    End Sub

    <Fact>
    Public Sub LoadPagesAsynchronousReturnsAtOnceThenFillsThePanes()
        Open()
        Click("btnLoadPagesAsync")
        Assert.StartsWith("Button Response Time: ", Shown("lblElapsedAsync"))
        Assert.True(WaitFor(AddressOf HoldsFourPages))
    End Sub

    <Fact>
    Public Sub IncorrectAsyncCompletesBeforeTheHtmlArrivesAndLeavesPageOneEmpty()
        Open()
        Click("btnIncorrectAsync")
        Assert.StartsWith("Method completed: ", Shown("lblElapsedSynch"))
        Assert.True(WaitFor(Function() Shown("lblElapsedAsync").StartsWith("HTML received: ")))
        Assert.Equal("", Shown("wb1"))
    End Sub

    <Theory>
    <InlineData("btnLambdaAsync")>
    <InlineData("btnButtonAsync")>
    Public Sub AsyncButtonFillsPageTwo(button As String)
        Open()
        Click(button)
        Assert.True(WaitFor(Function() Holds("wb2", "www.bing.com")))
    End Sub

    <Theory>
    <InlineData("btnLambdaAsync")>
    <InlineData("btnButtonAsync")>
    Public Sub AsyncButtonShowsTheErrorWhenTheRequestFails(button As String)
        Dim proxy As String = Environment.GetEnvironmentVariable("http_proxy")
        Dim boxes As Integer = 0
        ' The message box is modal; this timer, run by its loop, notes and closes it.
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If box IsNot form Then boxes += 1 : box.Close()
                Next
            End Sub
        Try
            ' Each new HttpClient reads http_proxy; nothing listens on port 1, so the request fails.
            Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:1")
            Open()
            timer.Start()
            Click(button)
            Assert.True(WaitFor(Function() boxes > 0))
        Finally
            timer.Dispose()
            Environment.SetEnvironmentVariable("http_proxy", proxy)
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form?.Close()
    End Sub
End Class
