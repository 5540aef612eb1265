' The tests share the program's globals (Definitions, My.Settings), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one thread, as the program runs its windows: My.Forms keeps one default
''' instance a thread, and the watchers' events come through that thread's message loop.
''' </summary>
Module Ui
    Private ReadOnly Work As New BlockingCollection(Of ThreadStart)
    Private ReadOnly Worker As Thread = StartThread(Sub()
                                                        For Each a As ThreadStart In Work.GetConsumingEnumerable()
                                                            a()
                                                        Next
                                                    End Sub)

    Private Function StartThread(ByVal Body As ThreadStart) As Thread
        Dim t As New Thread(Body)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Sub Run(ByVal Body As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         Body()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Runs the message loop until the condition holds or the seconds have passed.</summary>
    Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Double = 10) As Boolean
        Dim until As Date = Now.AddSeconds(Seconds)
        While Not Condition() And Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return Condition()
    End Function

    ''' <summary>Calls Open, which shows a modal window, and presses that window's OK button.</summary>
    Function CloseModal(ByVal Open As Action) As Form
        Dim found As Form = Nothing
        Dim tmr As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 found = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                 If found IsNot Nothing Then tmr.Stop() : found.AcceptButton.PerformClick()
                             End Sub
        tmr.Start()
        Open()
        tmr.Dispose()
        Return found
    End Function

    Function NewFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "atwitpic-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Return Target.GetType.GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Target)
    End Function

    ''' <summary>
    ''' The main window behind the trial check: the default instance, its Load handler detached,
    ''' shown and set going as Form1_Load does after the check, with a DirectoryList.ini that names
    ''' the folders in a new working folder. The window of an earlier test is closed first.
    ''' </summary>
    Function StartBehindCheck(ByVal ParamArray Folders As String()) As MainWindow
        If Global.ATwitPic.My.MyProject.Forms.ATwitPic.Visible Then Global.ATwitPic.My.MyProject.Forms.ATwitPic.Close()
        Environment.CurrentDirectory = NewFolder()
        File.WriteAllText("DirectoryList.ini", String.Join(ControlChars.CrLf, Folders) & ControlChars.CrLf)
        Global.ATwitPic.DirectoryList.Clear()
        Dim main As MainWindow = Global.ATwitPic.My.MyProject.Forms.ATwitPic
        RemoveHandler main.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), main, "Form1_Load"), EventHandler)
        main.Show()
        GetType(MainWindow).GetMethod("Main", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, Nothing)
        Return main
    End Function

    ''' <summary>Starts the TwitPic stand-in on a free port and points the upload setting at it.</summary>
    Function StartStub() As String
        Dim folder As String = NewFolder()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As String = CType(probe.LocalEndpoint, Net.IPEndPoint).Port.ToString
        probe.Stop()
        StartThread(Sub() TwitpicStub.TwitpicStub.Main({port, folder}))
        Twitpic.My.MySettings.Default("UploadUrl") = "http://127.0.0.1:" & port & "/api/uploadAndPost"
        Thread.Sleep(500)
        Return folder
    End Function

End Module
