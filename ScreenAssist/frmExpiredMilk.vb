Public Class frmExpiredMilk
    Inherits frmSpecialDialogPlain

    ''' <summary>
    ''' Shows, modally, that the trial of the program ended on the last day.
    ''' </summary>
    Public Overloads Sub Display(ByVal Milk As ExpiredMilkClass, ByVal Icon As Icon, ByVal Image As Bitmap)
        Display(Milk.Info.Title, "The trial of " & Milk.Info.Title & " ended on " & Milk.LastDay.ToLongDateString & ".", Milk, Icon, Image)
    End Sub

End Class
