' Stands in for the LINE Notify server: answers POST /api/notify on this machine for the tokens it is
' started with, as the service does, and logs each message it receives.
Module Program

    Function Main(ByVal args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: mono SELVONO.LineNotifyServer.exe <port> <token> [token ...]")
            Return 2
        End If
        Dim port As Integer
        If Not Integer.TryParse(args(0), port) Then
            Console.Error.WriteLine("not a port: " & args(0))
            Return 2
        End If
        Dim tokens As New HashSet(Of String)(args.Skip(1))
        ' The log shows Thai messages readably whatever the terminal's locale.
        Console.OutputEncoding = New Text.UTF8Encoding(False)

        Dim listener As New HttpListener()
        ' Plain HTTP on the loopback address only, unlike the LINE Notify service, which is
        ' reached over HTTPS.
        listener.Prefixes.Add("http://127.0.0.1:" & port.ToString & "/")
        listener.Start()
        Console.WriteLine("LINE Notify stand-in at http://127.0.0.1:" & port.ToString & "/api/notify, " & tokens.Count.ToString & " token(s)")
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context, tokens)
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
        End While
        Return 0
    End Function

    Private Sub Answer(context As HttpListenerContext, tokens As HashSet(Of String))
        Dim request As HttpListenerRequest = context.Request
        If request.HttpMethod <> "POST" OrElse request.Url.AbsolutePath <> "/api/notify" Then
            Reply(context, 404, "Not Found")
            Return
        End If

        Dim authorization As String = If(request.Headers("Authorization"), "")
        Dim token As String = If(authorization.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase), authorization.Substring(7).Trim(), "")
        Dim body As String
        Using reader As New StreamReader(request.InputStream, Text.Encoding.UTF8)
            body = reader.ReadToEnd()
        End Using
        Dim form As New Dictionary(Of String, String)
        ' Only a URL-encoded form body is parsed; the service also takes multipart form data for
        ' image uploads, which this stub does not read.
        For Each pair In body.Split("&"c).Where(Function(p) p <> "")
            Dim parts = pair.Split({"="c}, 2)
            form(WebUtility.UrlDecode(parts(0))) = If(parts.Length > 1, WebUtility.UrlDecode(parts(1)), "")
        Next
        Dim message As String = If(form.ContainsKey("message"), form("message"), "")

        Dim shownToken As String = If(token.Length > 3, "..." & token.Substring(token.Length - 3), If(token = "", "(none)", token))
        If token = "" OrElse Not tokens.Contains(token) Then
            Console.WriteLine(Now.ToString("yyyy-MM-dd HH:mm:ss") & " 401 token " & shownToken)
            Reply(context, 401, "Invalid access token")
        ElseIf message.Trim() = "" Then
            Console.WriteLine(Now.ToString("yyyy-MM-dd HH:mm:ss") & " 400 token " & shownToken & ": no message")
            Reply(context, 400, "message: must not be empty")
        Else
            Console.WriteLine(Now.ToString("yyyy-MM-dd HH:mm:ss") & " 200 token " & shownToken & ": " & message.Replace(vbCr, "").Replace(vbLf, " / "))
            Reply(context, 200, "ok")
        End If
    End Sub

    Private Sub Reply(context As HttpListenerContext, status As Integer, message As String)
        Dim json As String = "{""status"":" & status.ToString & ",""message"":""" & message.Replace("""", "\""") & """}"
        Dim data As Byte() = Text.Encoding.UTF8.GetBytes(json)
        ' No rate-limit headers are set, unlike the service, which sends X-RateLimit headers with
        ' its replies.
        context.Response.StatusCode = status
        context.Response.ContentType = "application/json;charset=UTF-8"
        context.Response.ContentLength64 = data.Length
        context.Response.OutputStream.Write(data, 0, data.Length)
        context.Response.Close()
    End Sub

End Module
