Public Class frmSpecialDialogPurchase
    Inherits frmSpecialDialogPlain

    ''' <summary>
    ''' The plain dialog with one more line for a trial version: the date the trial ends.
    ''' </summary>
    Public Overrides Sub Display(ByVal Title As String, ByVal Message As String, ByVal Milk As ExpiredMilkClass, ByVal Icon As Icon, ByVal Image As Bitmap)
        If Milk.ThisIsATrialVersion() Then
            Message &= vbNewLine & "Trial version: the trial ends on " & Milk.LastDay.ToLongDateString & "."
        End If
        MyBase.Display(Title, Message, Milk, Icon, Image)
    End Sub

End Class
