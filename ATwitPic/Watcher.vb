' Watches one directory and uploads each image file that appears in it after the watch starts,
' using a stored message and credentials. StartWatch records the directory, copies the files
' already there into FileList and points the file-system watcher at it. Created and Changed events
' start a half-second timer. On each tick the timer scans the directory and uploads any path not
' yet in FileList, so FileList keeps a path from being sent twice.
Imports System.Windows.Forms
Imports System.IO

Public Class Watcher

    Private WatchDirectory As String = ""
    Private FileList As New List(Of String)
    Private TweetCreds As New TwitterCredentialsClass
    Private AutoMessage As String = ""

    Private Sub Watcher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Friend Sub StartWatch(ByVal Directory As String, ByVal Cedentials As TwitterCredentialsClass, ByVal Message As String)
        ' Show then Hide runs the form's Load and creates its window, but leaves the form hidden.
        Show()
        Hide()
        WatchDirectory = Directory
        Icon = ATwitPic.Icon
        Text = "Watching " + WatchDirectory
        LoaderFileList()
        fswWatcher.Path = Directory

        TweetCreds = Cedentials
        AutoMessage = Message
        Main()
        ' The timer stays stopped until a Created or Changed event starts it. The scan runs half a
        ' second after the last write, and files created in that window share one scan.
        tmrDelay.Interval = 500
        tmrDelay.Stop()
    End Sub
    Private Sub Main()
        LoaderFileList()
    End Sub

    Private Sub LoaderFileList()

        If FilesSystem.DirectoryExist(WatchDirectory) Then
            ' Files present at this point are only recorded, so they are never uploaded.
            For Each File As String In Directory.GetFiles(WatchDirectory)
                FileList.Add(File)
            Next
        End If


    End Sub


    Private Sub fswWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fswWatcher.Changed
        ' Each write starts the half second again, so a file still being copied is sent whole.
        tmrDelay.Stop()
        tmrDelay.Start()
    End Sub

    Private Sub fswWatcher_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fswWatcher.Created
        tmrDelay.Enabled = True
     End Sub

    Private Sub fswWatcher_Renamed(ByVal sender As Object, ByVal e As System.IO.RenamedEventArgs) Handles fswWatcher.Renamed

    End Sub

    Private Sub TwitpicNewFile()

        If FilesSystem.DirectoryExist(WatchDirectory) Then
            For Each File As String In Directory.GetFiles(WatchDirectory)
                ' Paths are matched as exact strings. For example, new.png is absent on its first
                ' scan, so it is added and sent; on later scans it is found and skipped.
                If FileList.IndexOf(File) = -1 Then
                    FileList.Add(File)
                    TwitpicFile(File)

                End If
            Next
        End If

    End Sub

    Private Sub TwitpicFile(ByVal Filename As String)
        Dim uploader As Twitpic.Twitpic = New Twitpic.Twitpic
        ' ToLower makes the check ignore case, so Photo.JPG is sent. A .gif file is still added to
        ' FileList but is never uploaded.
        If Filename.ToLower.EndsWith(".jpg") Or Filename.ToLower.EndsWith(".jpeg") Or Filename.ToLower.EndsWith(".png") Then
            uploader.TwitPicUpload(Filename, AutoMessage, TweetCreds.Username, TweetCreds.Password, 8414679)
        End If
    End Sub

    ''' <summary>
    ''' TwitpicFile reads these fields on every upload, so the change applies from the next file
    ''' sent.
    ''' </summary>
    Friend Sub UpdateInfo(ByVal TweetCredentials As TwitterCredentialsClass, ByVal Message As String)
        TweetCreds.Username = TweetCredentials.Username
        TweetCreds.Password = TweetCredentials.Password
        AutoMessage = Message
     End Sub


    Private Sub tmrDelay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDelay.Tick
        ' Disabling the timer first stops it from ticking again during the scan. A later file
        ' event starts it again.
        tmrDelay.Enabled = False
        ' The main form stays hidden while the scan and uploads run and is shown again when they
        ' finish.
        ATwitPic.Visible = False
        TwitpicNewFile()
        ATwitPic.Visible = True
    End Sub
End Class
