' Posts a text message to the notification endpoint named by the LineNotifyURL app setting, using
' a bearer token, and shows a wait cursor while the request runs.
Imports System.IO
Imports System.Net

Public Module PushLINENofity

    ''' <summary>
    ''' Send line PushMessage To User
    ''' </summary>
    Function pushNotify(pTokent As String, pMessage As String) As Boolean
        Try
            ' WaitCursor
            Cursor.Current = Cursors.WaitCursor

            ' Turns off the 100-Continue handshake so the form body is sent with the headers in
            ' one request.
            System.Net.ServicePointManager.Expect100Continue = False
            Dim request As HttpWebRequest = HttpWebRequest.Create(System.Configuration.ConfigurationManager.AppSettings("LineNotifyURL"))
            ' Example: "Stock low" becomes "message=Stock+low".
            Dim postData As String = String.Format("message={0}", WebUtility.UrlEncode(pMessage))

            Dim data As Byte() = Text.Encoding.UTF8.GetBytes(postData)
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            ' Uses the UTF-8 byte count, which differs from the character count for non-ASCII
            ' text.
            request.ContentLength = data.Length
            request.Headers.Add("Authorization", "Bearer " + pTokent)
            request.AllowWriteStreamBuffering = True
            request.KeepAlive = False
            request.Credentials = CredentialCache.DefaultCredentials
            Dim response As HttpWebResponse
            Dim responseFromServer As String
            Using dataStream As Stream = request.GetRequestStream()
                dataStream.Write(data, 0, data.Length)
            End Using
            ' An HTTP error status raises a WebException here, so the function returns True only
            ' when the server accepts the post; any failure reaches the caller as an exception.
            response = request.GetResponse()
            responseFromServer = New StreamReader(response.GetResponseStream()).ReadToEnd()
            response.Close()

            Return True
        Catch ex As Exception
            Throw ex
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function

End Module
