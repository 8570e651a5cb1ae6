' Test helpers: one UI thread for every test, waiting while the UI thread pumps, clicks, the program's default
' forms and settings, SIPp on loopback, the provisioning stand-in, and the program run as a process of its own.
Friend Module Harness

    Private ReadOnly work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private uiThread As Thread

    ''' Runs body on the one UI thread that owns every form of the program, and rethrows its failure.
    Public Sub OnUi(body As Action)
        If uiThread Is Nothing Then
            ' The program finds Ring.wav as BaseDirectory & "Ring.wav", as it does beside its executable; the test
            ' host's domain names its folder without the closing separator.
            Dim setup = GetType(AppDomain).GetProperty("SetupInformationNoCopy", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(AppDomain.CurrentDomain)
            setup.ApplicationBase = Bin & IO.Path.DirectorySeparatorChar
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
        ' A dialog that nobody closes holds the UI thread: the test fails instead of the run hanging.
        If Not done.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("A thread da interface não voltou")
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

    ''' Runs action once from inside the modal loop of the dialog that the next call opens (ShowDialog blocks).
    Public Sub WhileModal(action As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               action()
                           End Sub
        t.Start()
    End Sub

    ''' Raises a control's Click as a mouse click does.
    Public Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' Types text on the softphone's keyboard, a key press for each character.
    Public Sub Press(text As String)
        For Each k In text
            CallPrivate(Phone, "frm_softphone_KeyPress", Phone, New KeyPressEventArgs(k))
        Next
    End Sub

    ''' Calls a member that the program keeps private.
    Public Function CallPrivate(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    Public ReadOnly Property Bin As String = IO.Path.GetDirectoryName(GetType(Harness).Assembly.Location)
    Public ReadOnly Property Root As String = IO.Path.GetFullPath(IO.Path.Combine(Bin, "..", "..", "..", "..", ".."))

    Public ReadOnly Property S As SOFTPHONE.My.MySettings
        Get
            Return SOFTPHONE.My.MySettings.Default
        End Get
    End Property

    Public ReadOnly Property Phone As SOFTPHONE.frm_softphone
        Get
            Return SOFTPHONE.My.MyProject.Forms.frm_softphone
        End Get
    End Property

    ''' A private field of the PortSIP stand-in that the softphone uses.
    Public Function Sdk(field As String) As Object
        Return Phone._sdkLib.GetType().GetField(field, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Phone._sdkLib)
    End Function

    ''' What the PortSIP stand-in was told (it records it for the calls that have no device behind them).
    Public Function Told(what As String) As Object
        Return CType(Sdk("_told"), Dictionary(Of String, Object))(what)
    End Function

    ''' Settings back to their defaults, with extension 100 (password 1234) on the PBX at 127.0.0.1:pbxPort.
    Public Sub UseAccount(pbxPort As Integer)
        S.Reset()
        S.sip_server = "127.0.0.1" : S.sip_port = pbxPort
        S.sip_username = "100" : S.sip_auth_name = "100" : S.sip_password = "1234"
    End Sub

    ''' Shows the softphone on the PBX at pbxPort and waits until it has registered.
    ''' setup, when given, changes the settings before the softphone starts.
    Public Function StartPhone(pbxPort As Integer, Optional setup As Action = Nothing) As SOFTPHONE.frm_softphone
        UseAccount(pbxPort)
        If setup IsNot Nothing Then setup()
        Dim f = Phone
        f.Show()
        WaitFor(Function() f.lbl_message.Text = "Ramal 100 registrado", "registro")
        Return f
    End Function

    ''' Unregisters and closes the softphone, so the next test gets a new one.
    Public Sub StopPhone()
        If SOFTPHONE.My.MyProject.Forms.m_frm_softphone Is Nothing Then Return
        Phone.unregister_sip()
        Phone.Close()
        SOFTPHONE.My.MyProject.Forms.frm_popup_call.Hide()
    End Sub

    ''' Starts SIPp on 127.0.0.1 with a scenario of stubs/pbx (it logs to its own file, see SippLog).
    Public Function Sipp(scenario As String, args As String) As Process
        Dim psi As New ProcessStartInfo("sipp", "-sf " & IO.Path.Combine(Root, "stubs", "pbx", scenario) & " -i 127.0.0.1 -nostdin -trace_logs " & args)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.WorkingDirectory = IO.Path.GetTempPath()
        Dim p = Process.Start(psi)
        Thread.Sleep(200)
        Return p
    End Function

    ''' The PBX stand-in (pbx.xml) on 127.0.0.1:port, its media echoed on mediaPort, logging every message (-trace_msg).
    Public Function StartPbx(port As Integer, mediaPort As Integer) As Process
        Return Sipp("pbx.xml", "-p " & port & " -mp " & mediaPort & " -rtp_echo -trace_msg")
    End Function

    ''' What SIPp logged (-trace_logs), or with kind "messages" every SIP message it sent and got (-trace_msg).
    Public Function SippLog(p As Process, Optional kind As String = "logs") As String
        ' Process ids come round again: the newest log of that id is this process's.
        Dim f = IO.Directory.GetFiles(IO.Path.GetTempPath(), "*_" & p.Id & "_" & kind & ".log").OrderBy(AddressOf IO.File.GetLastWriteTimeUtc).LastOrDefault()
        If f Is Nothing Then Return ""
        Using r As New IO.StreamReader(New IO.FileStream(f, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
            Return r.ReadToEnd()
        End Using
    End Function

    ''' The softphone's SIP port, from the REGISTER Contact that the PBX logged.
    Public Function PhonePort(pbx As Process) As Integer
        Dim m = Text.RegularExpressions.Regex.Match(SippLog(pbx), "REGISTER .*?@127\.0\.0\.1:(\d+)")
        Return CInt(m.Groups(1).Value)
    End Function

    Public Sub Kill(p As Process)
        If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
        If p IsNot Nothing Then p.WaitForExit()
    End Sub

    ''' The provisioning stand-in on 127.0.0.1:port announcing newestVersion; sf_ws_url points at it.
    Public Function StartProvisioning(port As Integer, newestVersion As String) As Process
        Dim exe = IO.Path.Combine(Root, "stubs", "provisioning", "bin", "Debug", "net48", "provisioning.exe")
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ 127.0.0.1 " & port & " " & newestVersion)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Dim p = Process.Start(psi)
        S.sf_ws_url = "http://127.0.0.1:" & port & "/"
        Thread.Sleep(1500)
        Return p
    End Function

    ''' The code the provisioning stand-in "mailed" to email, from its log.
    Public Function MailedCode(email As String) As String
        Dim log = IO.Path.Combine(Root, "stubs", "provisioning", "bin", "Debug", "net48", "provisioning.log")
        Dim m = Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(log), "Código para " & Text.RegularExpressions.Regex.Escape(email) & ": (\w{6})")
        Return m(m.Count - 1).Groups(1).Value
    End Function

    ''' Runs xdotool on the test's display; False when it has not finished in time (search --sync waits for a window).
    Public Function Xdo(args As String, Optional seconds As Integer = 20) As Boolean
        Dim p = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False})
        If p.WaitForExit(seconds * 1000) Then Return True
        Kill(p)
        Return False
    End Function

    ''' Runs the program (bin of the test) as a process of its own, with data (a new folder when Nothing) as its
    ''' data and config folders, and this test's settings written where the program reads its user settings under
    ''' Mono. End in the program ends only that process.
    Public Function RunProgram(Optional ByRef data As String = Nothing) As Process
        Dim exe = IO.Path.Combine(Bin, "SOFTPHONE.exe")
        If data Is Nothing Then data = IO.Path.Combine(IO.Path.GetTempPath(), "softphone_data_" & Guid.NewGuid().ToString("N"))
        Dim hash = String.Concat(Security.Cryptography.SHA1.Create().ComputeHash(Text.Encoding.UTF8.GetBytes("file://" & exe)).Select(Function(b) b.ToString("x2")))
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(data, "SOFTPHONE", "SOFTPHONE.exe_Url_" & hash)).FullName
        Dim values = From p As Configuration.SettingsProperty In S.Properties
                     Select New XElement("setting", New XAttribute("name", p.Name), New XAttribute("serializeAs", "String"), New XElement("value", S(p.Name).ToString()))
        Call New XElement("configuration", New XElement("configSections", New XElement("sectionGroup", New XAttribute("name", "userSettings"), New XAttribute("type", GetType(Configuration.UserSettingsGroup).AssemblyQualifiedName),
            New XElement("section", New XAttribute("name", "SOFTPHONE.My.MySettings"), New XAttribute("type", GetType(Configuration.ClientSettingsSection).AssemblyQualifiedName)))),
            New XElement("userSettings", New XElement("SOFTPHONE.My.MySettings", values))).Save(IO.Path.Combine(dir, "user.config"))
        Dim psi As New ProcessStartInfo("mono", """" & exe & """")
        psi.UseShellExecute = False
        psi.EnvironmentVariables("XDG_DATA_HOME") = data
        psi.EnvironmentVariables("XDG_CONFIG_HOME") = data
        Return Process.Start(psi)
    End Function

End Module
