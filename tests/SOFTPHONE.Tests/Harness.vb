' Test helpers: one UI thread for every test, waiting while the UI thread pumps, clicks, and SIPp on loopback.

Public Module Harness

    Private ReadOnly work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private uiThread As Thread

    ''' Runs body on the one UI thread that owns every form of the program, and rethrows its failure.
    Public Sub OnUi(body As Action)
        If uiThread Is Nothing Then
            ' The program finds Ring.wav as BaseDirectory & "Ring.wav", as it does beside its executable; the test
            ' host's domain names its folder without the closing separator.
            Dim setup = GetType(AppDomain).GetProperty("SetupInformationNoCopy", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(AppDomain.CurrentDomain)
            setup.ApplicationBase = IO.Path.GetDirectoryName(GetType(Harness).Assembly.Location) & IO.Path.DirectorySeparatorChar
            uiThread = New Thread(Sub()
                                      For Each a In work.GetConsumingEnumerable()
                                          a()
                                      Next
                                  End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' Pumps the UI thread until cond holds, failing after the time limit.
    Public Sub WaitFor(cond As Func(Of Boolean), what As String, Optional seconds As Integer = 15)
        Dim limit = Date.Now.AddSeconds(seconds)
        Do Until cond()
            If Date.Now > limit Then Throw New TimeoutException("Não aconteceu: " & what)
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Public Sub Pump(ms As Integer)
        Dim limit = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' Raises a control's Click as a mouse click does.
    Public Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' Calls a private member of an object.
    Public Function CallPrivate(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    Public ReadOnly Property Root As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))

    ''' Starts SIPp on 127.0.0.1 with a scenario of stubs/pbx; the process is ended by Dispose.
    Public Function Sipp(scenario As String, args As String) As Process
        Dim psi As New ProcessStartInfo("sipp", "-sf " & IO.Path.Combine(Root, "stubs", "pbx", scenario) & " -i 127.0.0.1 -nostdin -trace_logs " & args)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.WorkingDirectory = IO.Path.GetTempPath()
        Return Process.Start(psi)
    End Function

End Module
