Public Class StartTests

    ''' <summary>
    ''' The start runs in an application domain of its own, as in a process of its own: the message
    ''' loop that it ends would otherwise leave a quit message for the other tests' windows.
    ''' </summary>
    <Fact>
    Sub StartFillsTheWindowThenTheTrialNoticeClosesTheProgram()
        AppDomain.CreateDomain("start", Nothing, AppDomain.CurrentDomain.SetupInformation).DoCallBack(AddressOf StartProgram)
    End Sub

    Private Shared Sub StartProgram()
        Try
            Ui.Run(Sub()
                       Dim settings = Global.ATwitPic.My.MySettings.Default
                       settings.Version = ""
                       settings.InstallDate = ""
                       settings.TwitterMessage = "saved message"
                       settings.Save()

                       Dim notice As Form = CloseModal(Sub() Global.ATwitPic.My.MyApplication.Main({}))

                       Assert.IsType(Of frmExpiredMilk)(notice)
                       Assert.Contains("The trial of ATwitPic ended on", notice.Controls.OfType(Of TextBox).Single.Text)
                       Dim main As Form = Global.ATwitPic.My.MyProject.Forms.m_ATwitPic
                       Assert.True(main.IsDisposed)
                       Assert.Equal("ATwitPic", main.Text)
                       Assert.Equal("saved message", CType(main, Global.ATwitPic.ATwitPic).txtAutoMessege.Text)
                       Assert.Equal("1.0.0.0", settings.Version)
                       Assert.True(IsDate(settings.InstallDate))
                   End Sub)
        Catch ex As Exception
            Throw New Exception(ex.Message) ' xunit's own exceptions don't cross application domains
        End Try
    End Sub

    <Fact>
    Sub TrialExpiresOnceTodayOrTheInstallDateIsPastTheLastDay()
        Dim ahead As New ExpiredMilkClass(Nothing, ExpiredMilkClass.Product.AutoTwit, True, Today.AddDays(10))
        Assert.False(ahead.IsExpired(Today))
        Assert.True(ahead.IsExpired(Today.AddDays(11)))
        Dim past As New ExpiredMilkClass(Nothing, ExpiredMilkClass.Product.AutoTwit, True, Today.AddDays(-1))
        Assert.True(past.IsExpired(Today.AddDays(-30)))
    End Sub

End Class
