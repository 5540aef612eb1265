' Runs the main window of a tool that watches chosen folders, giving each one a Watcher along with
' the Twitter account and an automatic message. On load it carries settings over after a version
' change and restores the saved account. It then either shows the trial-expired dialog and closes,
' or loads the folder list, fills the screen and starts one Watcher per folder. Every add or
' delete saves the list file and rebuilds all watchers, so DirectoryList, the list box and
' Watcherlist stay in the same order. Account or message edits reach running watchers at once, and
' closing stops the watchers before saving settings.
Imports ScreenAssist

Public Class ATwitPic

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Check for new Version
        ClearVersion()

        'Set Local Variables
        SetVars()

        'Set Dates
        If Not IsDate(My.Settings.InstallDate) Then
            ' A missing or unreadable install date is set on the first launch and saved at once,
            ' so the trial period counts from that launch.
            My.Settings.InstallDate = Now
            My.Settings.Save()
        End If

        If ExpiredMilk.IsExpired(My.Settings.InstallDate) And ExpiredMilk.ThisIsATrialVersion() Then
            Dim m As New ScreenAssist.frmExpiredMilk
            m.Display(ExpiredMilk, Me.Icon, My.Resources._2010_02_17_09_46_24_040___AutoTwitPic_icon)

            ' Closing from Load raises FormClosing, which saves settings while Watcherlist is
            ' still empty.
            Me.Close()
        Else
            Main()
        End If

    End Sub

#Region "Local Subs"

    Private Sub SetVars()
        Me.Icon = My.Resources._2010_02_17_09_41_34_059___AutoTwitPic_icon
        Me.Text = My.Application.Info.Title

        Me.MaximizeBox = False

        AppSettings.TweetUser.Username = My.Settings.TwitterUser
        Try
            ' The stored value is reversed in the opposite order to SaveSettings: Base64 decoding,
            ' then DPAPI unprotect for the current Windows user, then UTF-8 decoding.
            AppSettings.TweetUser.Password = Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(My.Settings.TwitterPassword), Nothing, DataProtectionScope.CurrentUser))
        Catch ex As Exception
            ' A password saved before it was encrypted, or none, is read as it stands.
            AppSettings.TweetUser.Password = My.Settings.TwitterPassword
        End Try

        ' Setting this text raises txtAutoMessege_TextChanged, which sets the counter caption; no
        ' watchers exist yet to receive the message.
        txtAutoMessege.Text = My.Settings.TwitterMessage
    End Sub

    Private Sub ClearVersion()


        Dim v As String = My.Application.Info.Version.ToString

        If v <> My.Settings.Version Then

            ' Upgrade copies values from the previous version's settings store, and saving the new
            ' version number keeps this to once per version.
            My.Settings.Upgrade()
            My.Settings.Version = v

            My.Settings.Save()
        End If
    End Sub

    Private Sub Main()

        'Load the Directory List
        LoadDirectoryList()

        'Update Screen
        UpdateScreen()

        'Reset Watchers
        UpdateDirectories()

    End Sub

    ''' <summary>
    ''' The assignments raise the TextChanged handlers, which write the same values back to
    ''' AppSettings.TweetUser.
    ''' </summary>
    Friend Sub UpdateScreen()
        txtTwitterID.Text = AppSettings.TweetUser.Username
        txtTwitterPassword.Text = AppSettings.TweetUser.Password
    End Sub

#End Region

    Private Sub txtTwitterID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTwitterID.TextChanged
        AppSettings.TweetUser.Username = txtTwitterID.Text
        ' Runs on every keystroke, so running watchers always hold the current account.
        UpdateWatchersInfo()
    End Sub

    Private Sub txtTwitterPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTwitterPassword.TextChanged
        AppSettings.TweetUser.Password = txtTwitterPassword.Text
        UpdateWatchersInfo()
    End Sub

    Private Sub SaveSettings()
        My.Settings.TwitterUser = AppSettings.TweetUser.Username
        ' The password is saved encrypted with the user's own key.
        My.Settings.TwitterPassword = Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(AppSettings.TweetUser.Password), Nothing, DataProtectionScope.CurrentUser))
        My.Settings.TwitterMessage = txtAutoMessege.Text

        My.Settings.Save()
    End Sub

    Private Sub ATwitPic_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Watchers are stopped first, and the account and message are then saved for the next
        ' launch.
        CloseAllWatchers()
        SaveSettings()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        If fbdDirectoryAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then

            If FilesSystem.DirectoryExist(fbdDirectoryAdd.SelectedPath) Then

                ' A folder already in the list is not added again, but the list is still saved and
                ' the watchers restarted.
                If DirectoryList.IndexOf(fbdDirectoryAdd.SelectedPath) = -1 Then
                    'Add to list
                    DirectoryList.Add(fbdDirectoryAdd.SelectedPath)
                End If

                'Resave the List
                SaveDirectoryList()

                'Restart the Watchers
                UpdateDirectories()
            End If

        End If

    End Sub

    Private Sub UpdateDirectories()
        'Reset Watchers
        CloseAllWatchers()

        ' The list box is refilled here because CloseAllWatchers emptied it, so its indexes match
        ' DirectoryList.
        For Each s As String In DirectoryList

            'Add to List Box
            lbDirectoryList.Items.Add(s)

            'Create Watch Dog
            Dim w As New Watcher

            'Start Watcher
            w.StartWatch(s, AppSettings.TweetUser, txtAutoMessege.Text)

            'Add to List of Active Watchers
            Watcherlist.Add(w)

        Next


    End Sub

    Private Sub CloseAllWatchers()
        'Clear Box
        lbDirectoryList.Items.Clear()

        'Kill all Watchers
        For Each w As Watcher In Watcherlist
            w.Close()
        Next

        'Kill List of Watchers
        Watcherlist.Clear()
    End Sub

    Private Sub LoadDirectoryList()


        ' If the file can't be read, DirectoryList is left as it is.
        If FilesSystem.ReadAllListOfString(AppSettings.ListFilename, DirectoryList) Then

            'Make a new List
            Dim lst As New List(Of String)

            'Check for Existance
            For Each s As String In DirectoryList
                If FilesSystem.DirectoryExist(s) Then
                Else
                    ' Missing folders are collected first and removed afterwards, because removing
                    ' items inside For Each would throw. The file is not rewritten here, so it
                    ' keeps those folders until the next save.
                    lst.Add(s)
                End If
            Next

            'Remove Data
            For Each s As String In lst
                DirectoryList.Remove(s)
            Next

        End If

    End Sub

    Private Sub SaveDirectoryList()
        If FilesSystem.WriteAllListOfString(AppSettings.ListFilename, DirectoryList) = False Then
            MsgBox("Error occured when writing the save file.")
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If lbDirectoryList.SelectedIndex > -1 Then
            ' Removes the first entry equal to the selected path. UpdateDirectories then rebuilds
            ' the list box from DirectoryList.
            DirectoryList.Remove(lbDirectoryList.SelectedItem)
            lbDirectoryList.Items.RemoveAt(lbDirectoryList.SelectedIndex)

            'Resave the Updated List
            SaveDirectoryList()

            'Restart Watchers
            UpdateDirectories()
        End If

    End Sub

    Private Sub UpdateWatchersInfo()
        'Pass the current user and message to all Watchers
        For Each w As Watcher In Watcherlist
            w.UpdateInfo(AppSettings.TweetUser, txtAutoMessege.Text)
        Next

    End Sub

    Private Sub txtAutoMessege_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAutoMessege.TextChanged

        UpdateWatchersInfo()

        ' Shows 140 minus the message length minus 28. For example, a 40-character message shows
        ' "Auto Message (72)", and a message over 112 characters gives a negative count.
        grpAutoTweet.Text = "Auto Message (" & (140 - txtAutoMessege.Text.Length - 28).ToString & ")"
    End Sub


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        Dim ab As New ScreenAssist.frmSpecialDialogPurchase
        ab.Display(My.Application.Info.AssemblyName, AboutInfo() & My.Resources.About, ExpiredMilk, Me.Icon, My.Resources._2010_02_17_09_46_24_040___AutoTwitPic_icon)

    End Sub

    Friend Function AboutInfo() As String


        Dim s As String = vbNewLine

        Dim description As String = My.Application.Info.Description & s & s

        Return Application.ProductName & s & "Version " & Application.ProductVersion & s & Chr(169) & My.Application.Info.Copyright & s & "All Rights Reserved" & s & s & description & s

    End Function

    Private Sub InstructionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstructionsToolStripMenuItem.Click
        Dim ab As New ScreenAssist.frmSpecialDialogPlain
        ab.Display(My.Application.Info.AssemblyName, My.Resources.Instuctions, ExpiredMilk, Me.Icon, My.Resources._2010_02_17_09_46_24_040___AutoTwitPic_icon)

    End Sub


End Class
