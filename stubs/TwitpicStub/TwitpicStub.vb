' A stand-in for TwitPic's upload-and-post service, which can't be reached from here. It is not
' TwitPic: it serves http://127.0.0.1:PORT/ and takes every multipart post as an upload. An upload
' lacking username, password or media is answered with a failure; else the picture is stored
' under its own name in FOLDER, "username<TAB>message" is appended to FOLDER/uploads.log, and the
' answer is ok with a media id and address counted from the uploads so far.
' Start: mono TwitpicStub.exe PORT FOLDER
Public Module TwitpicStub

    Public Sub Main(ByVal Args As String())
        Dim port As String = Args(0)
        Dim folder As String = Args(1)
        Dim uploads As Integer = 0
        Directory.CreateDirectory(folder)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("TwitPic stand-in at http://127.0.0.1:" & port & "/api/uploadAndPost, keeping uploads in " & folder)

        Do
            Dim context As HttpListenerContext = listener.GetContext()
            ' Latin-1 maps each byte to one character, so the picture's bytes survive the split.
            Dim latin1 As Encoding = Encoding.GetEncoding(28591)
            Dim body As String = New StreamReader(context.Request.InputStream, latin1).ReadToEnd()
            Dim boundary As String = Regex.Match("" & context.Request.ContentType, "boundary=(.+)").Groups(1).Value
            Dim fields As New Dictionary(Of String, String) From {{"username", ""}, {"password", ""}, {"message", ""}}
            Dim filename As String = ""
            For Each part As String In body.Split(New String() {"--" & boundary}, StringSplitOptions.None)
                Dim headEnd As Integer = part.IndexOf(vbCrLf & vbCrLf)
                Dim name As Match = Regex.Match(part, "name=""([^""]*)""(; filename=""([^""]*)"")?")
                If boundary = "" Or headEnd < 0 Or Not name.Success Then Continue For
                fields(name.Groups(1).Value) = part.Substring(headEnd + 4, part.Length - headEnd - 6)
                If name.Groups(1).Value = "media" And name.Groups(3).Success Then filename = Path.GetFileName(name.Groups(3).Value)
            Next

            Dim answer As String
            If fields("username") = "" Or fields("password") = "" Or filename = "" Then
                answer = "<rsp stat=""fail""><err code=""1001"" msg=""Invalid username, password or media"" /></rsp>"
            Else
                uploads += 1
                File.WriteAllBytes(Path.Combine(folder, filename), latin1.GetBytes(fields("media")))
                File.AppendAllText(Path.Combine(folder, "uploads.log"), Encoding.UTF8.GetString(latin1.GetBytes(fields("username") & vbTab & fields("message"))) & vbNewLine)
                answer = "<rsp status=""ok""><mediaid>" & uploads & "</mediaid><mediaurl>http://127.0.0.1:" & port & "/" & uploads & "</mediaurl></rsp>"
            End If
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(answer)
            context.Response.ContentType = "text/xml"
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

End Module
