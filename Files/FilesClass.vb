' Wraps System.IO existence checks and whole-file text reads and writes, turning any exception
' into a False result. The list methods build on these: writing joins the strings into one buffer
' for WriteTextFile, and reading splits the text from ReadTextFile on CRLF.
Imports System.IO

Public Class FilesClass
    Public Const CRLF As String = ControlChars.CrLf

    Function DirectoryExist(ByVal Path As String) As Boolean
        DirectoryExist = Directory.Exists(Path)
    End Function

    Function FileExist(ByVal Path As String) As Boolean
        FileExist = File.Exists(Path)
    End Function

    Function GetProperDirectory() As String
        GetProperDirectory = ""
    End Function
    Function GetJustFilename() As String
        GetJustFilename = ""
    End Function
    Function GetJustFilenameWOExt() As String
        GetJustFilenameWOExt = ""
    End Function
    Function GetFilenameExt() As String
        GetFilenameExt = ""
    End Function
    Function GetDirectory() As String
        GetDirectory = ""
    End Function

    Function WriteTextFile(ByVal Filename As String, ByRef Text As String) As Boolean
        Try
            File.WriteAllText(Filename, Text)
            WriteTextFile = True
        Catch ex As Exception
            WriteTextFile = False
        End Try
    End Function

    Function ReadTextFile(ByVal Filename As String, ByRef Text As String) As Boolean
        Try
            Text = File.ReadAllText(Filename)
            ReadTextFile = True
        Catch ex As Exception
            ReadTextFile = False
        End Try
    End Function


    Function WriteAllListOfString(ByVal Filename As String, ByVal StringList As List(Of String)) As Boolean
        Dim TempBuffer As String = ""
        For Each s As String In StringList
            ' Every string, including the last, gets a trailing CRLF, so ["a","b"] becomes
            ' "a\r\nb\r\n".
            TempBuffer += s + CRLF
        Next
        WriteAllListOfString = WriteTextFile(Filename, TempBuffer)
    End Function


    Function ReadAllListOfString(ByVal Filename As String, ByRef StringList As List(Of String)) As Boolean
        Dim TempBuffer As String = ""
        Dim crlfIdx As Integer = 0
        ' If the read fails, TempBuffer stays empty, so the loop is skipped, one empty string is
        ' still appended, and False is returned.
        Dim rtv As Boolean = ReadTextFile(Filename, TempBuffer)
        crlfIdx = TempBuffer.IndexOf(CRLF)

        While crlfIdx >= 0
            StringList.Add(TempBuffer.Substring(0, crlfIdx))
            ' Skips the two CRLF characters.
            TempBuffer = TempBuffer.Substring(crlfIdx + 2, TempBuffer.Length - crlfIdx - 2)
            crlfIdx = TempBuffer.IndexOf(CRLF)
        End While
        ' Text after the last CRLF is always added to the caller's list, which is never cleared,
        ' so "a\r\nb\r\n" yields "a", "b" and "".
        StringList.Add(TempBuffer)
        ReadAllListOfString = rtv
    End Function

End Class
