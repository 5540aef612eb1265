' Holds the program's shared state as module fields: the settings with stored credentials and file
' names, the file helper, the directory list and the list of Watcher forms.
Imports ScreenAssist
Imports Files

Class FileList
    Friend Files As List(Of String)

End Class

Class TwitterCredentialsClass
    Friend Username As String = ""
    Friend Password As String = ""
    Friend Verified As Boolean = False
    Friend LoggedIn As Boolean = False
End Class

Class AppSettingsClass
    Friend TweetUser As New TwitterCredentialsClass
    Friend SoundFilename As String = ""
    Friend ListFilename As String = "DirectoryList.ini"
End Class

Module Definitions

Friend ExpiredMilk As New ExpiredMilkClass(My.Application.Info, ExpiredMilkClass.Product.AutoTwit, True, #8/17/2010#)
Friend AppSettings As New AppSettingsClass
Friend FilesSystem As New FilesClass
Friend DirectoryList As New List(Of String)
''' <summary>
''' Each Watcher in this list is a separate form that watches one directory.
''' </summary>
Friend Watcherlist As New List(Of Watcher)


End Module
