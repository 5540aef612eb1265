''' <summary>
''' Drives the main window past the trial check through the Ui helpers. It covers pruning and
''' watching folders at start, adding and deleting folders, passing login and message to the
''' watchers, saving on close, and the two text dialogs. StartBehindCheck gives each test a new
''' working folder and DirectoryList.ini.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Sub StartListsTheFoldersThatStillExistAndWatchesEach()
        Ui.Run(Sub()
                   Dim a As String = NewFolder(), b As String = NewFolder()
                   ' The list file holds a, the missing a\gone and b, plus the empty entry read
                   ' after the last CRLF. LoadDirectoryList drops both the missing folder and the
                   ' empty one.
                   Dim main As MainWindow = StartBehindCheck(a, Path.Combine(a, "gone"), b)
                   Assert.Equal({a, b}, main.lbDirectoryList.Items.Cast(Of String))
                   Assert.Equal(2, Watcherlist.Count)
               End Sub)
    End Sub

    <Fact>
    Sub AddTakesAFolderOnceAndDeleteRemovesItBothSavedAndWatched()
        Ui.Run(Sub()
                   Dim a As String = NewFolder(), b As String = NewFolder()
                   Dim main As MainWindow = StartBehindCheck(a)
                   ' Kept to check that restarting the watchers closes the one started first.
                   Dim first As Watcher = Watcherlist(0)
                   ' The second time b is added, IndexOf finds it, so nothing is added, yet the
                   ' list is saved and the watchers restarted again.
                   For i As Integer = 1 To 2
                       main.fbdDirectoryAdd.SelectedPath = b
                       CloseModal(Sub() main.btnAdd.PerformClick())
                   Next
                   ' The saved file has no empty line, because the empty entry was pruned at load.
                   Assert.Equal({a, b}, File.ReadAllLines("DirectoryList.ini"))
                   Assert.Equal({a, b}, main.lbDirectoryList.Items.Cast(Of String))
                   Assert.Equal(2, Watcherlist.Count)
                   Assert.True(first.IsDisposed)

                   main.lbDirectoryList.SelectedIndex = 0
                   ' Deleting the selected a removes it from DirectoryList and the list box, then
                   ' saves and restarts the watchers.
                   main.btnDelete.PerformClick()
                   Assert.Equal({b}, File.ReadAllLines("DirectoryList.ini"))
                   Assert.Equal({b}, main.lbDirectoryList.Items.Cast(Of String))
                   Assert.Equal(1, Watcherlist.Count)
               End Sub)
    End Sub

    <Fact>
    Sub LoginAndMessageReachEveryWatcherAndTheCountShowsWhatIsLeft()
        Ui.Run(Sub()
                   Dim main As MainWindow = StartBehindCheck(NewFolder(), NewFolder())
                   main.txtTwitterID.Text = "alice"
                   main.txtTwitterPassword.Text = "secret"
                   ' Each change reaches every watcher through UpdateWatchersInfo. 140 - 40 - 28
                   ' gives the 72 shown.
                   main.txtAutoMessege.Text = New String("x"c, 40)
                   For Each w As Watcher In Watcherlist
                       Dim creds As TwitterCredentialsClass = Field(w, "TweetCreds")
                       Assert.Equal({"alice", "secret"}, {creds.Username, creds.Password})
                       Assert.Equal(New String("x"c, 40), Field(w, "AutoMessage"))
                   Next
                   Assert.Equal("Auto Message (72)", main.grpAutoTweet.Text)
               End Sub)
    End Sub

    <Fact>
    Sub CloseStopsTheWatchersAndSavesLoginAndMessage()
        Ui.Run(Sub()
                   Dim main As MainWindow = StartBehindCheck(NewFolder())
                   Dim w As Watcher = Watcherlist(0)
                   main.txtTwitterID.Text = "bob"
                   main.txtTwitterPassword.Text = "bob's pw"
                   main.txtAutoMessege.Text = "see you"
                   ' Closing raises FormClosing, which closes every watcher and clears the list,
                   ' then saves the settings.
                   main.Close()
                   Assert.Empty(Watcherlist)
                   Assert.True(w.IsDisposed)
                   ' Reload rereads the stored settings, so the assertions see what Close saved.
                   Global.ATwitPic.My.Settings.Reload()
                   Assert.Equal({"bob", "see you"}, {Global.ATwitPic.My.Settings.TwitterUser, Global.ATwitPic.My.Settings.TwitterMessage})

                   ' The password is not saved as plain text, and the next start reads it back.
                   Assert.DoesNotContain("bob's pw", Global.ATwitPic.My.Settings.TwitterPassword)
                   ' With the in-memory password cleared, the next assertion passes only if
                   ' SetVars, called by reflection as at start, decrypts the stored value.
                   AppSettings.TweetUser.Password = ""
                   GetType(MainWindow).GetMethod("SetVars", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Global.ATwitPic.My.MyProject.Forms.ATwitPic, Nothing)
                   Assert.Equal("bob's pw", AppSettings.TweetUser.Password)
               End Sub)
    End Sub

    <Fact>
    Sub AboutAndInstructionsShowTheirText()
        Ui.Run(Sub()
                   Dim main As MainWindow = StartBehindCheck()
                   Dim about As Form = CloseModal(Sub() main.AboutToolStripMenuItem.PerformClick())
                   Assert.IsType(Of frmSpecialDialogPurchase)(about)
                   Dim text As String = about.Controls.OfType(Of TextBox).Single.Text
                   Assert.StartsWith("ATwitPic" & vbNewLine & "Version 1.0.0", text)
                   Assert.Contains(Global.ATwitPic.My.Resources.About, text)
                   ' The purchase dialog adds this line only when ExpiredMilk reports a trial
                   ' build.
                   Assert.Contains("Trial version", text)

                   Dim help As Form = CloseModal(Sub() main.InstructionsToolStripMenuItem.PerformClick())
                   Assert.IsType(Of frmSpecialDialogPlain)(help)
                   ' The plain dialog shows the resource text unchanged.
                   Assert.Equal(Global.ATwitPic.My.Resources.Instuctions, help.Controls.OfType(Of TextBox).Single.Text)
               End Sub)
    End Sub

End Class
