' Loads web pages into four WebBrowser controls in different ways so that their effect on the
' form's responsiveness can be compared. The synchronous path blocks the UI thread on each
' HttpClient task's Result in turn. The async paths await the download and write the HTML once it
' arrives. Each loader first clears the control's DocumentText, then calls Document.Write with the
' downloaded string, and shows any exception in a message box. The two elapsed-time labels are
' shared between paths, so whichever writes last is what the user sees.
Option Explicit On
Option Strict On
Option Infer Off

Imports System.Net.Http

Public Class btnLoadPagesSynchronous
    Public Sub New()
        ' Designer generated code and required for application to run.
        InitializeComponent()
        ' Attached after InitializeComponent has built the form's controls; this inline Async
        ' handler repeats the Bing download done by btnButtonAsync_Click.
        AddHandler btnLambdaAsync.Click,
            Async Sub(sender As Object, e As EventArgs)
                Try
                    wb2.DocumentText = ""
                    ' Two resources in one Using are disposed in reverse order at End Using, so
                    ' the response is disposed before the client.
                    Using client As New HttpClient, response As HttpResponseMessage = Await client.GetAsync(New Uri(bingURL))
                        Dim content As String = Await response.Content.ReadAsStringAsync()
                        wb2.Document.Write(content)
                    End Using
                Catch ex As Exception
                    Dim msg As String = "Exception: {0}" & vbCrLf & vbCrLf & "{1}"
                    ' Produces "Exception: <message>", a blank line, then the inner exception's
                    ' message, or nothing when InnerException is Nothing.
                    MessageBox.Show(String.Format(msg, ex.Message, If(ex.InnerException Is Nothing, String.Empty, ex.InnerException.Message)))
                End Try
            End Sub
    End Sub

    Private Const msdnURL As String = "http://www.msdn.com"
    Private Const bingURL As String = "http://www.bing.com"

    Private Sub btnLoadPagesSync_Click(sender As Object, e As EventArgs) Handles btnLoadPagesSync.Click
        DoLoadPagesSync()
    End Sub

    Private Sub DoLoadPagesSync()
        btnLoadPagesSync.BackColor = Color.Red
        ' Pumps pending messages so the red colour is painted before the blocking downloads start;
        ' otherwise the form would not redraw until this method returns.
        Application.DoEvents()
        Dim timestamp As DateTime = Now()

        ' Each call returns only after its page is downloaded and written, so the four loads run
        ' one after another and the label shows their combined time.
        UpdateWebControlSync(msdnURL, wb1)
        UpdateWebControlSync(bingURL, wb2)
        UpdateWebControlSync(msdnURL, wb3)
        UpdateWebControlSync(bingURL, wb4)

        btnLoadPagesSync.BackColor = Control.DefaultBackColor
        lblElapsedSynch.Text = "Button response Time: " & DateTime.Now.Subtract(timestamp).ToString
    End Sub

    Private Sub UpdateWebControlSync(webPageURL As String, wc As WebBrowser)
        ' Standard synchronous method for performing tasks
        ' long operations should not be called on UI threads that are exposed to the user
        ' this will prevent the UI from being active until the operation is completed.
        Try
            wc.DocumentText = ""
            Dim content As String
            ' Result blocks the UI thread until the task finishes. A failure surfaces as an
            ' AggregateException, so the inner message shown below usually carries the real cause.
            Using client As New HttpClient, response As HttpResponseMessage = client.GetAsync(New Uri(webPageURL)).Result
                content = response.Content.ReadAsStringAsync().Result
            End Using
            wc.Document.Write(content)
        Catch ex As Exception
            Dim msg As String = "Exception: {0}" & vbCrLf & vbCrLf & "{1}"
            MessageBox.Show(String.Format(msg, ex.Message, If(ex.InnerException Is Nothing, String.Empty, ex.InnerException.Message)))
        End Try
    End Sub

    Private Sub btnLoadPagesAsync_Click(sender As Object, e As EventArgs) Handles btnLoadPagesAsync.Click
        DoLoadPagesAsync()
    End Sub

    Private Sub DoLoadPagesAsync()
        btnLoadPagesAsync.BackColor = Color.Red

        Dim timestamp As DateTime = Now()

        ' Each call comes back here at its first Await, so all four downloads are started before
        ' any completes. The time reported below covers only starting them, not loading the pages.
        UpdateWebControlAsync(msdnURL, wb1)
        UpdateWebControlAsync(bingURL, wb2)
        UpdateWebControlAsync(msdnURL, wb3)
        UpdateWebControlAsync(bingURL, wb4)
        btnLoadPagesAsync.BackColor = Control.DefaultBackColor
        lblElapsedAsync.Text = "Button Response Time: " & DateTime.Now.Subtract(timestamp).ToString
    End Sub

    Private Sub btnIncorrectAsync_Click(sender As Object, e As EventArgs) Handles btnIncorrectAsync.Click
        IncorrectCallerAsync()
    End Sub

    Private Sub IncorrectCallerAsync()
        wb1.DocumentText = ""
        ' GetHTMLAsync returns its task at the first Await that has not finished. If the download
        ' is still pending, the status is not RanToCompletion and the page is never written by
        ' this method.
        Dim t As Task(Of String) = GetHTMLAsync(msdnURL)

        If t.Status = TaskStatus.RanToCompletion Then
            Dim content As String = t.Result
            wb1.Document.Write(content)
            lblElapsedSynch.Text = "Page 1 Updated: " & Now.TimeOfDay.ToString
        End If

        ' Runs in either case, replacing the "Page 1 Updated" text whenever the branch above was
        ' taken.
        lblElapsedSynch.Text = "Method completed: " & Now.TimeOfDay.ToString
    End Sub

    ''' <summary>
    ''' As an Async Sub, it gives the caller no task to await, so completion and errors can only be
    ''' handled inside this method.
    ''' </summary>
    Private Async Sub UpdateWebControlAsync(webPageURL As String, wc As WebBrowser)
        ' ANTI-PATTERN - NEVER DO THIS
        ' this demonstrates that creating an async VOID method requires caution
        ' the called object cannot await this method and the UI cannot tell when it has completed
        Try
            wc.DocumentText = ""
            Using client As New HttpClient, response As HttpResponseMessage = Await client.GetAsync(New Uri(webPageURL))
                Dim content As String = Await response.Content.ReadAsStringAsync()
                wc.Document.Write(content)
            End Using
        Catch ex As Exception
            Dim msg As String = "Exception: {0}" & vbCrLf & vbCrLf & "{1}"
            MessageBox.Show(String.Format(msg, ex.Message, If(ex.InnerException Is Nothing, String.Empty, ex.InnerException.Message)))
        End Try
    End Sub

    ''' <summary>
    ''' On failure the message box is shown and the initial empty string is returned, so the task
    ''' still completes successfully.
    ''' </summary>
    Private Async Function GetHTMLAsync(webPageURL As String) As Task(Of String)
        ' if a task is marked as async and returns any value
        ' it must be wrapped in a Task(Of T) and the entire
        ' method should be declared and run as a Function
        ' the RETURN value will become the RESULT of the task
        Dim content As String = String.Empty
        Try
            Using client As New HttpClient, response As HttpResponseMessage = Await client.GetAsync(New Uri(webPageURL))
                content = Await response.Content.ReadAsStringAsync()
            End Using
            lblElapsedAsync.Text = "HTML received: " & Now.TimeOfDay.ToString
        Catch ex As Exception
            Dim msg As String = "Exception: {0}" & vbCrLf & vbCrLf & "{1}"
            MessageBox.Show(String.Format(msg, ex.Message, If(ex.InnerException Is Nothing, String.Empty, ex.InnerException.Message)))
        End Try
        Return content
    End Function

    ''' <summary>
    ''' The handler returns to the message loop at its first Await, which keeps the form responsive
    ''' while the page loads.
    ''' </summary>
    Private Async Sub btnButtonAsync_Click(sender As Object, e As EventArgs) Handles btnButtonAsync.Click
        Try
            wb2.DocumentText = ""
            Using client As New HttpClient, response As HttpResponseMessage = Await client.GetAsync(New Uri(bingURL))
                Dim content As String = Await response.Content.ReadAsStringAsync()
                wb2.Document.Write(content)
            End Using
        Catch ex As Exception
            Dim msg As String = "Exception: {0}" & vbCrLf & vbCrLf & "{1}"
            MessageBox.Show(String.Format(msg, ex.Message, If(ex.InnerException Is Nothing, String.Empty, ex.InnerException.Message)))
        End Try
    End Sub

End Class
