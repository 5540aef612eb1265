''' <summary>
''' Posts pictures to TwitPic's upload-and-post API, at the address of the setting UploadUrl.
''' </summary>
Public Class Twitpic
    Private Const CRLF As String = ControlChars.CrLf

    ''' <summary>
    ''' Posts the file, the message and the login as multipart/form-data, reading the setting at
    ''' each call. True when TwitPic answers ok with a media address; any exception returns False.
    ''' Tag is taken as the caller gives it; nothing here uses it.
    ''' </summary>
    Function TwitPicUpload(ByVal Filename As String, ByVal Message As String, ByVal Username As String, ByVal Password As String, ByVal Tag As Integer) As Boolean
        Try
            Dim boundary As String = "----ATwitPic" & Now.Ticks.ToString("x")
            Dim head As String = ""
            For Each field As String() In {New String() {"username", Username}, New String() {"password", Password}, New String() {"message", Message}}
                head += "--" & boundary & CRLF & "Content-Disposition: form-data; name=""" & field(0) & """" & CRLF & CRLF & field(1) & CRLF
            Next
            head += "--" & boundary & CRLF & "Content-Disposition: form-data; name=""media""; filename=""" & Path.GetFileName(Filename) & """" & CRLF
            head += "Content-Type: " & If(Filename.ToLower.EndsWith(".png"), "image/png", "image/jpeg") & CRLF & CRLF

            Dim body As New MemoryStream
            For Each part As Byte() In {Text.Encoding.UTF8.GetBytes(head), File.ReadAllBytes(Filename), Text.Encoding.UTF8.GetBytes(CRLF & "--" & boundary & "--" & CRLF)}
                body.Write(part, 0, part.Length)
            Next

            Dim request As HttpWebRequest = WebRequest.Create(My.MySettings.Default.UploadUrl)
            request.Method = "POST"
            request.ContentType = "multipart/form-data; boundary=" & boundary
            request.ContentLength = body.Length
            Using s As Stream = request.GetRequestStream()
                body.WriteTo(s)
            End Using

            Dim answer As New XmlDocument
            Using response As WebResponse = request.GetResponse()
                answer.Load(response.GetResponseStream())
            End Using
            TwitPicUpload = answer.DocumentElement.GetAttribute("status") = "ok" AndAlso answer.SelectSingleNode("/rsp/mediaurl") IsNot Nothing
        Catch ex As Exception
            TwitPicUpload = False
        End Try
    End Function

End Class
