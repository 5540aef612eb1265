''' <summary>
''' The trial state of a product: its assembly information, the product, whether this build is a
''' trial, and the trial's last day.
''' </summary>
Public Class ExpiredMilkClass

    Public Enum Product
        AutoTwit
    End Enum

    Public ReadOnly Info As AssemblyInfo
    Public ReadOnly ProductKind As Product
    Public ReadOnly LastDay As Date
    Private ReadOnly Trial As Boolean

    Public Sub New(ByVal Info As AssemblyInfo, ByVal ProductKind As Product, ByVal Trial As Boolean, ByVal LastDay As Date)
        Me.Info = Info
        Me.ProductKind = ProductKind
        Me.Trial = Trial
        Me.LastDay = LastDay
    End Sub

    Public Function ThisIsATrialVersion() As Boolean
        Return Trial
    End Function

    ''' <summary>
    ''' True once today or the install date lies past the last day.
    ''' </summary>
    Public Function IsExpired(ByVal InstallDate As Date) As Boolean
        Return Today > LastDay Or InstallDate.Date > LastDay
    End Function

End Class
