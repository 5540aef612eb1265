''' <summary>
''' Checks that pictures added to a watched folder are posted once each, with the login and message,
''' to a local stub whose directory comes from StartStub and whose uploads.log gains one
''' tab-separated line per post. The second test checks that TwitPicUpload returns False for an
''' empty login or an unreachable server.
''' </summary>
Public Class UploadTests

    <Fact>
    Sub ANewPictureIsPostedOnceWithTheMessageAndLogin()
        Ui.Run(Sub()
                   Dim received As String = StartStub()
                   Dim log As String = Path.Combine(received, "uploads.log")
                   Dim folder As String = NewFolder()
                   ' old.jpg exists before the window starts, and the final listing excludes it,
                   ' so only pictures added later are posted.
                   File.WriteAllBytes(Path.Combine(folder, "old.jpg"), {1, 2})
                   Dim main As MainWindow = StartBehindCheck(folder)
                   main.txtTwitterID.Text = "carol"
                   main.txtTwitterPassword.Text = "pw"
                   main.txtAutoMessege.Text = "new picture"

                   ' The 0, 255, CR and LF bytes make the byte comparison fail on any altered
                   ' copy.
                   File.WriteAllBytes(Path.Combine(folder, "new.JPG"), {0, 255, 13, 10})
                   ' note.txt never reaches the stub, while the uppercase .JPG does, so the
                   ' matching ignores the case of the extension.
                   File.WriteAllText(Path.Combine(folder, "note.txt"), "not a picture")
                   Assert.True(WaitFor(Function() File.Exists(log)))
                   ' A never-true condition makes this a fixed 1.5 second pause, so a duplicate
                   ' post would show up in the count.
                   WaitFor(Function() False, 1.5)
                   Assert.Equal({"new.JPG", "uploads.log"}, Directory.GetFiles(received).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
                   Assert.Equal({0, 255, 13, 10}, File.ReadAllBytes(Path.Combine(received, "new.JPG")))
                   Assert.Equal({"carol" & vbTab & "new picture"}, File.ReadAllLines(log))

                   ' A later scan posts only the later picture.
                   File.WriteAllBytes(Path.Combine(folder, "later.png"), {3})
                   Assert.True(WaitFor(Function() File.ReadAllLines(log).Length = 2))
                   WaitFor(Function() False, 1.5)
                   Assert.Equal(2, File.ReadAllLines(log).Length)

                   ' A picture that takes longer than half a second to copy is posted whole.
                   Using copy As New FileStream(Path.Combine(folder, "big.jpg"), FileMode.CreateNew, FileAccess.Write, FileShare.Read)
                       For i As Integer = 1 To 15
                           copy.Write({CByte(i)}, 0, 1)
                           copy.Flush()
                           WaitFor(Function() False, 0.1)
                       Next
                   End Using
                   Assert.True(WaitFor(Function() File.ReadAllLines(log).Length = 3))
                   ' All 15 bytes must arrive, not a partial copy.
                   Assert.Equal(15, File.ReadAllBytes(Path.Combine(received, "big.jpg")).Length)
               End Sub)
    End Sub

    <Fact>
    Sub AnUploadWithAnEmptyLoginOrNoServerReturnsFalse()
        StartStub()
        Dim picture As String = Path.Combine(NewFolder(), "p.png")
        File.WriteAllBytes(picture, {1})
        Dim uploader As New Twitpic.Twitpic
        Assert.False(uploader.TwitPicUpload(picture, "message", "", "", 8414679))
        ' Loopback port 1 is used as an address with no server, so this upload also must return
        ' False.
        Twitpic.My.MySettings.Default("UploadUrl") = "http://127.0.0.1:1/api/uploadAndPost"
        Assert.False(uploader.TwitPicUpload(picture, "message", "dave", "pw", 8414679))
    End Sub

End Class
