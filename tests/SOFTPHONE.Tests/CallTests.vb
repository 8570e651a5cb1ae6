' Calls: dialing out and hanging up, incoming calls (answer, far-end hang-up, missed), reject, do-not-disturb and auto
' answer, DTMF, and the rules and error paths under them. PBX on 127.0.0.1:15200 (media 16200); callers from 15201.
Public Class CallTests
    Implements IDisposable

    ''' <summary>
    ''' The SIPp PBX of the current test. It stays Nothing in Clean_caller_id and in the
    ''' unregistered case of Refuses_to_dial, which Kill allows for.
    ''' </summary>
    Private pbx As Process
    ''' <summary>
    ''' Every caller that Ring starts. Its count picks the next caller's ports, so two callers in
    ''' one test never share a port.
    ''' </summary>
    Private ReadOnly far As New List(Of Process)

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards. The phone is stopped
    ''' first, on the UI thread that owns it, so it can still unregister while the PBX runs, and
    ''' only then are the SIPp processes killed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        OnUi(AddressOf StopPhone)
        Kill(pbx)
        far.ForEach(AddressOf Kill)
    End Sub

    ''' <summary>
    ''' The program's default popup instance, the same one that StopPhone hides between tests.
    ''' </summary>
    Private Shared ReadOnly Property Popup As SOFTPHONE.frm_popup_call
        Get
            Return SOFTPHONE.My.MyProject.Forms.frm_popup_call
        End Get
    End Property

    ' The phone registered on the PBX; its status lines also go to the log window (as after #9#33284##), where a
    ' short-lived one can still be read (the session tick writes the caller's number over "Tom DTMF").
    Private Shared Function Up() As SOFTPHONE.frm_softphone
        Dim f = StartPhone(15200)
        f.show_log_form = True
        ' Emptied after registering, so WaitLogged sees only lines written by this test.
        SOFTPHONE.My.MyProject.Forms.frm_sip_log.lst_log.Items.Clear()
        Return f
    End Function

    Private Shared Sub WaitLogged(line As String)
        ' Only the end of each item is compared, so whatever the log puts before ": " does not
        ' matter, but the whole status text must match. For example, "Tom DTMF: 5" does not match
        ' a line ending "Tom DTMF: 50".
        WaitFor(Function() SOFTPHONE.My.MyProject.Forms.frm_sip_log.lst_log.Items.Cast(Of String).Any(Function(i) i.EndsWith(": " & line)), line)
    End Sub

    Private Shared Function State() As String
        ' The state of the session on the line the phone has selected, not necessarily the line
        ' that rang.
        Return Phone._CallSessions(Phone._CurrentlyLine).wn_get_session_state()
    End Function

    ' The PBX calls the phone from "Cliente" <sip:200@...> (incoming.xml); with timeout (ms) it gives up: CANCEL while
    ' ringing, BYE once answered.
    Private Function Ring(Optional timeout As Integer = 0) As Process
        Dim n = far.Count
        ' The n-th caller gets SIP port 15201+n and media port 16210+10n (0 → 15201/16210, 1 →
        ' 15202/16220). It places one call (-m 1) straight to the phone's port read from the PBX's
        ' REGISTER log, so the phone must already be registered.
        Dim p = Sipp("incoming.xml", "-p " & (15201 + n) & " -mp " & (16210 + 10 * n) & " -m 1 -s 100 127.0.0.1:" & PhonePort(pbx) & If(timeout > 0, " -recv_timeout " & timeout, ""))
        far.Add(p)
        Return p
    End Function

    ' The popup is shown once the phone has taken the call on a line.
    Private Shared Sub Ringing()
        WaitFor(Function() Popup.Visible, "toque")
    End Sub

    Private Shared Sub AssertMissed()
        ' The first history entry shows the caller's name and number with the missed-call image.
        ' Assert.Same compares the very Image object from the image library, not pixels.
        Assert.Equal("Cliente", Phone.Call_history1.lbl_titulo.Text)
        Assert.Equal("200", Phone.Call_history1.lbl_subtitulo.Text)
        Assert.Same(Phone.img_lib_chamada_perdida.Image, Phone.Call_history1.img_tipo.Image)
    End Sub

    <Fact> Public Sub Dials_out_and_hangs_up()
        pbx = StartPbx(15200, 16200)
        OnUi(Sub()
                 Dim f = Up()
                 ' The pasted "(20) 1-" leaves its digits "201" on the display, then the key 2 and
                 ' a typed 3 make "20123".
                 Clipboard.SetText("(20) 1-")
                 CallPrivate(f, "frm_softphone_KeyDown", f, New KeyEventArgs(Keys.Control Or Keys.V))
                 ClickOn(f.btn_key_2)
                 Press("3")
                 Assert.Equal("20123", f.lbl_display.Text)
                 ClickOn(f.img_chamar)
                 Assert.Equal("Chamando...", f.lbl_message.Text)
                 ' An answer is seen only when both the negotiated codec and a running call time
                 ' are shown.
                 WaitFor(Function() f.lbl_codec.Text = "PCMU" AndAlso f.lbl_calltime.Text <> "", "chamada atendida")
                 Assert.Contains("INVITE sip:20123@127.0.0.1", SippLog(pbx))
                 ClickOn(f.img_desligar)
                 Assert.Equal("Chamada Finalizada", f.lbl_message.Text)
                 ' The session is idle as soon as the hang-up is clicked, but the BYE reaches the
                 ' PBX log later, hence the wait.
                 Assert.Equal("IDLE", State())
                 WaitFor(Function() SippLog(pbx).Contains("BYE"), "BYE no PBX")
             End Sub)
    End Sub

    <Theory, InlineData("img_atender"), InlineData("popup"), InlineData("btn_line_1")>
    Public Sub Answers_a_call_until_the_far_end_hangs_up(how As String)
        pbx = StartPbx(15200, 16200)
        OnUi(Sub()
                 Dim f = Up()
                 ' The caller gives up 3000 ms after being answered by sending BYE, which ends the
                 ' call from the far end.
                 Dim p = Ring(3000)
                 Ringing()
                 Assert.Equal("INCOMMING", State())
                 Assert.Equal("Cliente", Popup.lbl_sub.Text)
                 Assert.Equal("Linha 1", Popup.lbl_linha.Text)
                 ' Controls.Find searches nested containers, so the answer button or the button of
                 ' the ringing line is found wherever it sits on the form.
                 ClickOn(If(how = "popup", Popup.cmd_atender, f.Controls.Find(how, True)(0)))
                 Assert.Equal("UP", State())
                 Assert.False(Popup.Visible)
                 ' The caller sends DTMF 5 after the answer, and it must be logged as received
                 ' before the far-end hang-up.
                 WaitLogged("Tom DTMF: 5")
                 WaitFor(Function() f.lbl_message.Text = "Chamada finalizada...", "desligamento remoto")
                 Assert.Equal("IDLE", State())
                 Assert.Contains("BYE sent", SippLog(p))
             End Sub)
    End Sub

    <Fact> Public Sub An_unanswered_call_is_listed_as_missed()
        pbx = StartPbx(15200, 16200)
        OnUi(Sub()
                 Up()
                 ' Nobody answers, so after 1000 ms the caller sends CANCEL, which must leave a
                 ' missed-call entry.
                 Dim p = Ring(1000)
                 Ringing()
                 WaitFor(Function() Not Popup.Visible, "CANCEL")
                 Assert.Contains("CANCEL sent", SippLog(p))
                 Assert.Equal("IDLE", State())
                 AssertMissed()
             End Sub)
    End Sub

    <Theory, InlineData("img_rejeitar"), InlineData("popup"), InlineData("Escape")>
    Public Sub Rejects_a_call(how As String)
        pbx = StartPbx(15200, 16200)
        OnUi(Sub()
                 Dim f = Up()
                 Dim p = Ring()
                 Ringing()
                 ' Escape goes through the form's KeyPress handler, like a typed key. The other
                 ' two ways click the reject button on the popup or on the main form.
                 If how = "Escape" Then Press(ChrW(Keys.Escape)) Else ClickOn(If(how = "popup", Popup.cmd_rejeitar, f.img_rejeitar))
                 Assert.Equal("Chamada rejeitada", f.lbl_message.Text)
                 Assert.Equal("IDLE", State())
                 Assert.False(Popup.Visible)
                 AssertMissed()
                 ' A rejected call reaches the caller as 486 Busy Here.
                 WaitFor(Function() SippLog(p).Contains("refused 486"), "486 no chamador")
             End Sub)
    End Sub

    <Fact> Public Sub Do_not_disturb_refuses_and_auto_answer_answers()
        pbx = StartPbx(15200, 16200)
        OnUi(Sub()
                 Dim f = Up()
                 f.mnu_dnd.PerformClick()
                 Assert.True(f.lbl_dnd.Visible)
                 Dim p = Ring()
                 ' With do-not-disturb on, the call is refused with 480 without ringing, and no
                 ' session is left behind.
                 WaitFor(Function() SippLog(p).Contains("refused 480"), "480 com não perturbe")
                 Assert.Equal("IDLE", State())
                 f.mnu_dnd.PerformClick()
                 f.mnu_aa.PerformClick()
                 Assert.False(f.lbl_dnd.Visible)
                 Assert.True(f.lbl_aa.Visible)
                 ' The second caller takes the next ports, and auto answer picks it up without any
                 ' click.
                 p = Ring()
                 WaitFor(Function() SippLog(p).Contains("answered"), "atendimento automático")
                 Assert.Equal("UP", State())
             End Sub)
    End Sub

    ' What each key sends as RFC 2833 event during a call comes back through the PBX's echo and is logged as received.
    <Theory, InlineData("0", "0"), InlineData("1", "1"), InlineData("2", "2"), InlineData("3", "3"), InlineData("4", "4"),
        InlineData("5", "5"), InlineData("6", "6"), InlineData("7", "7"), InlineData("8", "8"), InlineData("9", "9"),
        InlineData("ast", "*"), InlineData("sharp", "#")>
    Public Sub Each_key_sends_its_DTMF_code(name As String, tone As String)
        pbx = StartPbx(15200, 16200)
        OnUi(Sub()
                 Dim f = Up()
                 f.lbl_display.Text = "201"
                 ClickOn(f.img_chamar)
                 WaitFor(Function() f.lbl_codec.Text <> "", "chamada atendida")
                 ClickOn(f.Controls.Find("btn_key_" & name, True)(0))
                 WaitLogged("Tom DTMF: " & tone)
                 ' Keys pressed during a call send tones but leave the dialled number on the
                 ' display unchanged.
                 Assert.Equal("201", f.lbl_display.Text)
             End Sub)
    End Sub

    <Theory, InlineData("sip:200@127.0.0.1:15201", "", "200"), InlineData("<sip:100@pbx>", "", "100"), InlineData("300@pbx", "", "300"),
        InlineData("<sip:empresa$400@pbx>", "", "400"), InlineData("sip:$400@pbx", "", "$400"), InlineData("sip:500@pbx", "Cliente", "Cliente"),
        InlineData("sip:600@pbx", " ", "600"), InlineData("@pbx", "", "@pbx")>
    Public Sub Clean_caller_id(uri As String, name As String, shown As String)
        ' Needs no PBX: clean_caller_id is called directly on the default form.
        OnUi(Sub() Assert.Equal(shown, Phone.clean_caller_id(uri, name)))
    End Sub

    ' Enter dials; nothing reaches the PBX.
    <Theory, InlineData("", True), InlineData("12a", True), InlineData("#*#", True), InlineData("201", False)>
    Public Sub Refuses_to_dial(number As String, registered As Boolean)
        If registered Then pbx = StartPbx(15200, 16200)
        OnUi(Sub()
                 If registered Then
                     Up()
                 Else
                     UseAccount(15200)
                     Phone.Show()
                 End If
                 Phone.lbl_display.Text = number
                 Press(ChrW(Keys.Enter))
                 ' Registered, the empty, non-digit and symbol-only numbers all give "Informe o
                 ' número". Unregistered, even "201" is refused as not registered.
                 Assert.Equal(If(registered, "Informe o número", "O ramal não encontra-se registrado"), Phone.lbl_message.Text)
                 Assert.Equal("IDLE", State())
                 ' The 300 ms pump leaves time for any INVITE to go out before the PBX log is
                 ' checked.
                 If registered Then Pump(300) : Assert.DoesNotContain("INVITE", SippLog(pbx))
             End Sub)
    End Sub

    ' busy.xml registers the phone and refuses every INVITE with 486.
    <Fact> Public Sub A_refused_call_shows_the_failure()
        ' Path.Combine returns this absolute path unchanged, so Sipp runs busy.xml from the tests
        ' folder rather than from stubs/pbx.
        pbx = Sipp(IO.Path.Combine(Root, "tests", "SOFTPHONE.Tests", "busy.xml"), "-p 15200")
        OnUi(Sub()
                 ' StartPhone is used instead of Up, since this test reads only the message label
                 ' and not the log window.
                 Dim f = StartPhone(15200)
                 f.lbl_display.Text = "201"
                 ClickOn(f.img_chamar)
                 WaitFor(Function() State() = "IDLE", "recusa")
                 Assert.Equal("Falha na chamada, Busy Here, 486", f.lbl_message.Text)
             End Sub)
    End Sub
End Class
