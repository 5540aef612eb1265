Public Class frmSpecialDialogPlain

    ''' <summary>
    ''' Shows the text, modally, read-only and scrollable, under the title.
    ''' </summary>
    Public Overridable Sub Display(ByVal Title As String, ByVal Message As String, ByVal Milk As ExpiredMilkClass, ByVal Icon As Icon, ByVal Image As Bitmap)
        Text = Title
        txtMessage.Text = Message
        Me.Icon = Icon
        picImage.Image = Image
        ShowDialog()
    End Sub

End Class
