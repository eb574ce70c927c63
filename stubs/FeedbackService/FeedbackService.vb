' Stand-in for the feedback web service that telbetroFeedback/feedback.vb posts to
' (http://www.feedback-service.example/feedback.asmx), which cannot be had here.
' Run: mono FeedbackService.exe PORT FILE. It listens on http://+:PORT/, so the program's unchanged
' URL reaches it through http_proxy. Each SendMessage request's seven fields are appended to FILE
' as one record, a "Name: value" line each and a blank line after, and the reply is "+OK", or the
' error's text when the record cannot be written.

Module FeedbackService
    Private ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly Service As XNamespace = "http://tempuri.org/"

    Sub Main(ByVal args() As String)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://+:" & args(0) & "/")
        listener.Start()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim message As XElement = XDocument.Load(context.Request.InputStream).Descendants(Service + "SendMessage").First()
            Dim response As String = "+OK"
            Try
                File.AppendAllText(args(1), String.Concat(message.Elements().Select(Function(field) field.Name.LocalName & ": " & field.Value & vbNewLine)) & vbNewLine)
            Catch ex As Exception
                response = ex.Message
            End Try

            Dim reply As New XElement(Soap + "Envelope", New XElement(Soap + "Body",
                New XElement(Service + "SendMessageResponse", New XElement(Service + "Response", response))))
            context.Response.ContentType = "text/xml; charset=utf-8"
            Using writer As New StreamWriter(context.Response.OutputStream, New UTF8Encoding(False))
                reply.Save(writer)
            End Using
        Loop
    End Sub
End Module
