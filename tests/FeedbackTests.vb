Imports System.Net.Sockets

''' <summary>
''' The feedback form and its web service proxy, with the service's stand-in as the
''' server, reached through the web proxy setting as the program would reach it through http_proxy.
''' </summary>
Public Class FeedbackTests
    Implements IDisposable

    Private ReadOnly _messages As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Holds only the last process that Serve started; Dispose kills that one.
    ''' </summary>
    Private _service As Process

    ' Points the web proxy at a free port, where the stand-in, when started, writes to messages.
    Private Sub Serve(Optional ByVal messages As String = Nothing)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = DirectCast(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", port)
        If messages Is Nothing Then Return

        Dim service As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FeedbackService.exe")
        _service = Process.Start("mono", $"""{service}"" {port} ""{messages}""")
        ' Polls up to 100 times, 100 ms apart (about ten seconds), until a connection succeeds; if
        ' none does, Serve returns anyway and the send fails.
        For attempt As Integer = 1 To 100
            Try
                Using New TcpClient("127.0.0.1", port)
                End Using
                Return
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _service IsNot Nothing Then _service.Kill()
    End Sub

    ' Fills the form as a person would, then Send!.
    Private Shared Sub Send(ByVal form As fFeedback)
        ' The expected records in SendDeliversTheMessageThanksAndCloses repeat these values field
        ' by field.
        form.txtName.Text = "Jane"
        form.txtEMail.Text = "jane@example.org"
        form.chkReply.Checked = True
        form.txtBody.Text = "It broke."
        form.mnuSend.PerformClick()
    End Sub

    ''' <summary>
    ''' Each click returns only when its modal form closes, so Meet's steps must follow this order
    ''' of modes.
    ''' </summary>
    Private Shared Sub ClickModes(ByVal main As fMain)
        main.mnuFeedback.PerformClick()
        main.mnuNewFeature.PerformClick()
        main.mnuNewSoftware.PerformClick()
        main.mnuReportBug.PerformClick()
    End Sub

    <Fact>
    Sub EachFeedbackMenuOpensItsModeAndCancelCloses()
        Dim headers As New List(Of String)
        ' One step per mode, so four copies are passed to Meet.
        Dim cancel As Func(Of Form, Action) = OnForm(Of fFeedback)(
            Sub(f)
                headers.Add(f.lblHeader.Text)
                f.mnuCancel.PerformClick()
            End Sub)
        Using main As New fMain()
            main.Show()
            Meet(Sub() ClickModes(main), cancel, cancel, cancel, cancel)
        End Using
        Assert.Equal({"You are leaving a feedback:", "You are suggesting a new feature:",
                      "You are suggesting a *new software*:", "You are REPORTING A BUG:"}, headers)
    End Sub

    <Fact>
    Sub SendDeliversTheMessageThanksAndCloses()
        Serve(_messages)
        Dim shown As New List(Of String)
        Dim panel As New List(Of Boolean)
        ' Set by fillAndSend so that the thanks step can read the form that sent.
        Dim sent As fFeedback = Nothing
        Dim fillAndSend As Func(Of Form, Action) = OnForm(Of fFeedback)(
            Sub(f)
                sent = f
                Send(f)
            End Sub)
        Dim thanks As Func(Of Form, Action) =
            Function(f)
                ' Box gives Nothing for a form that is not a message box, and so must this
                ' wrapper, or Meet would count the fFeedback form as met.
                Dim answer As Action = Box(DialogResult.OK, shown)(f)
                If answer Is Nothing Then Return Nothing
                Return Sub()
                           answer()
                           ' Read right after the thank-you box is answered, while the sending
                           ' form is still open.
                           panel.Add(sent.Sending.Visible)
                       End Sub
            End Function
        Using main As New fMain()
            main.Show()
            Meet(Sub() ClickModes(main), fillAndSend, thanks, fillAndSend, thanks, fillAndSend, thanks, fillAndSend, thanks)
        End Using

        Assert.Equal(Enumerable.Repeat("Thankyou very much!", 4), shown)
        ' The red panel shows while the reply is read.
        Assert.Equal({True, True, True, True}, panel)
        Dim records As String = String.Concat(
            {"LeaveFeedback", "SuggestFeature", "SuggestSoftware", "ReportBug"}.Select(
                Function(mode) "FromName: Jane" & vbLf & "FromEMail: jane@example.org" & vbLf &
                    "Product: PocketOutlook Eraser" & vbLf & "Version: 1.1" & vbLf & "NeedReply: true" & vbLf &
                    "isBug: " & If(mode = "ReportBug", "true", "false") & vbLf &
                    "Body: " & mode & vbLf & "It broke." & vbLf & vbLf))
        ' vbNewLine is CR LF, so CRs are removed before comparing with the LF-joined expectation.
        Assert.Equal(records, File.ReadAllText(_messages).Replace(vbCr, ""))
    End Sub

    <Fact>
    Sub FailedSendsKeepTheFormOpenWithItsText()
        Dim shown As New List(Of String)
        Dim kept As New List(Of String)
        Dim retry As Func(Of Form, Action) = OnForm(Of fFeedback)(
            Sub(f)
                ' The expectation carries no " (sending)", so after a failure the panel must be
                ' hidden and the typed body kept.
                kept.Add(f.txtBody.Text & If(f.Sending.Visible, " (sending)", ""))
                f.mnuCancel.PerformClick()
            End Sub)
        Using main As New fMain()
            main.Show()
            ' The server answers with an error of its own: its file is a folder.
            Serve(Path.GetTempPath())
            ' Steps: fill and send, OK on the error box, then the form, still open, is read and
            ' cancelled.
            Meet(AddressOf main.mnuFeedback.PerformClick, OnForm(Of fFeedback)(AddressOf Send), Box(DialogResult.OK, shown), retry)
            ' No server at all.
            Serve()
            Meet(AddressOf main.mnuFeedback.PerformClick, OnForm(Of fFeedback)(AddressOf Send), Box(DialogResult.OK, shown), retry)
        End Using

        ' shown(0) comes from a reply other than "+OK", and shown(1) from the refused connection,
        ' whose details follow the line break.
        Assert.Equal("Sorry, there was a server side error, please try again later.", shown(0))
        Assert.StartsWith("Sorry, there was an error:" & vbNewLine, shown(1))
        Assert.Equal({"It broke.", "It broke."}, kept)
    End Sub

    <Fact>
    Sub AsynchronousSendReturnsTheServiceReply()
        Dim service As New telbetroFeedback.feedback()
        ' The True that the service records as isBug (checked below) is the sixth argument;
        ' callback and state are Nothing, and EndSendMessage waits for the reply.
        Dim sendHello As Func(Of String) = Function() service.EndSendMessage(service.BeginSendMessage("Jane", "", "PocketOutlook Eraser", "1.1", False, True, "Hello", Nothing, Nothing))
        Serve(_messages)
        Assert.Equal("+OK", sendHello())
        Assert.Contains("isBug: true" & vbNewLine & "Body: Hello", File.ReadAllText(_messages))
        ' The first server is killed before Serve starts another on a new port, because _service
        ' then holds only the second one.
        _service.Kill()
        ' A server that cannot keep the message answers with the error's text.
        Serve(Path.GetTempPath())
        ' The reply is the exception's text, which names the folder; TrimEnd drops the trailing
        ' "/" so the check holds with or without it.
        Assert.Contains(Path.GetTempPath().TrimEnd("/"c), sendHello())
    End Sub
End Class
