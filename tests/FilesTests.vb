''' <summary>
''' Writes a two-entry list through FilesClass and reads it back, then checks that reading a missing
''' file returns False.
''' </summary>
Public Class FilesTests

    <Fact>
    Sub ListReadsBackWithOneEmptyEntryAndAMissingFileReadsFalse()
        Dim files As New FilesClass
        Dim name As String = Path.Combine(NewFolder(), "list.ini")
        Assert.True(files.WriteAllListOfString(name, New List(Of String) From {"a", "b"}))
        Dim back As New List(Of String)
        Assert.True(files.ReadAllListOfString(name, back))
        ' The CRLF after "b" leaves one empty entry.
        Assert.Equal({"a", "b", ""}, back)

        Assert.False(files.ReadAllListOfString(name & ".missing", New List(Of String)))
    End Sub

End Class
