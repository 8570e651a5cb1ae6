' Lines: hold, six lines, blind transfer, call forward, conference and a transfer asked by the far end, and the
' free-line rule of the keypad. The PBX (pbx.xml) is on 15300, a far end calling in on 15301.
Public Class LineTests
    Implements IDisposable

    ''' <summary>
    ''' Each test starts the PBX through Start, but only tests that call CallIn set far; Dispose
    ''' tears both down after every test.
    ''' </summary>
    Private pbx, far As Process

    ''' <summary>
    ''' Dispose runs after each test: the phone is stopped on the UI thread first, then both SIPp
    ''' processes are killed, so the next test starts from a fresh phone and free ports.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        OnUi(AddressOf StopPhone)
        Kill(far)
        Kill(pbx)
    End Sub

    ''' <summary>
    ''' Every test calls Start first: it launches the PBX on SIP port 15300 with media on 16300,
    ''' then starts the phone on the UI thread pointed at that port.
    ''' </summary>
    Private Sub Start()
        pbx = StartPbx(15300, 16300)
        OnUi(Sub() StartPhone(15300))
    End Sub

    Private Function Line(i As Integer) As String
        Return Phone._CallSessions(i).wn_get_session_state()
    End Function

    ' Dials number on the keyboard; returns when the PBX has answered.
    Private Sub CallOut(number As String)
        ' vbCr acts as Enter and places the call; the wait ends on the "Chamada ativa..." message,
        ' not on any PBX log entry.
        Press(number & vbCr)
        WaitFor(Function() Phone.lbl_message.Text = "Chamada ativa...", "chamada para " & number)
    End Sub

    ' A call from the far end (scenario incoming.xml or refer.xml) to the softphone.
    Private Sub CallIn(scenario As String)
        ' The far end calls the phone directly, at the port PhonePort reads from the PBX log; -m 1
        ' makes SIPp stop after one call, and -s 100 is the user part of its request URI.
        far = Sipp(scenario, "-p 15301 -mp 16310 -m 1 -s 100 127.0.0.1:" & PhonePort(pbx))
    End Sub

    Private Function Log() As String
        ' Assertions search this PBX SIPp log for the messages it recorded, such as re-INVITE
        ' direction, REFER and BYE.
        Return SippLog(pbx)
    End Function

    <Fact> Public Sub Hold_and_resume()
        Start()
        OnUi(Sub()
                 CallOut("300")
                 ClickOn(Phone.img_pausa)
                 Assert.Equal("Linha 1: Em espera", Phone.lbl_message.Text)
                 Assert.Equal("HOLD", Line(1))
                 ' Hold is shown at once in the UI and line state, but the sendonly re-INVITE
                 ' reaches the PBX asynchronously, so it is awaited rather than asserted.
                 WaitFor(Function() Log().Contains("re-INVITE a=sendonly"), "re-INVITE sendonly")
                 Pump(300)
                 ClickOn(Phone.img_play)
                 Assert.Equal("Linha 1: Retornada", Phone.lbl_message.Text)
                 Assert.Equal("UP", Line(1))
                 WaitFor(Function() Log().Contains("re-INVITE a=sendrecv"), "re-INVITE sendrecv")
             End Sub)
    End Sub

    <Fact> Public Sub Switching_lines_holds_the_call_and_answers_the_ringing_line()
        Start()
        OnUi(Sub()
                 CallOut("300")
                 CallIn("incoming.xml")
                 ' "INCOMMING" is the state string exactly as wn_get_session_state returns it.
                 WaitFor(Function() Line(2) = "INCOMMING", "chamada tocando na linha 2")
                 ClickOn(Phone.img_linha_2)
                 Assert.Equal(2, Phone._CurrentlyLine)
                 Assert.Equal({"HOLD", "UP"}, {Line(1), Line(2)})
                 WaitFor(Function() SippLog(far).Contains("answered") AndAlso Log().Contains("re-INVITE a=sendonly"), "linha 2 atendida, linha 1 em espera")
                 Pump(300)
                 Phone.btn_line_1.PerformClick()
                 Assert.Equal(1, Phone._CurrentlyLine)
                 Assert.Equal({"UP", "HOLD"}, {Line(1), Line(2)})
                 WaitFor(Function() Log().Contains("re-INVITE a=sendrecv"), "linha 1 retomada")
             End Sub)
    End Sub

    <Fact> Public Sub Blind_transfer_sends_REFER()
        Start()
        OnUi(Sub()
                 CallOut("300")
                 Dim shown = ""
                 ' WhileModal is armed before ClickOn opens frm_transfer modally; shown captures
                 ' the message while the dialog is still open, because it later becomes "Chamada
                 ' transferida.".
                 Dim t = SOFTPHONE.My.MyProject.Forms.frm_transfer
                 WhileModal(Sub()
                                t.txt_destino.Text = "400"
                                t.cmd_ok.PerformClick()
                                shown = Phone.lbl_message.Text
                            End Sub)
                 ClickOn(Phone.img_transfer)
                 Assert.Equal("Linha 1: Transferindo", shown)
                 WaitFor(Function() Phone.lbl_message.Text = "Chamada transferida.", "transferência aceita")
                 WaitFor(Function() Log().Contains("REFER Refer-To: <sip:400@127.0.0.1>") AndAlso Log().Contains("BYE"), "REFER, e a chamada desligada")
                 Assert.Equal("IDLE", Line(1))
             End Sub)
    End Sub

    <Fact> Public Sub Transfer_code_is_sent_as_DTMF()
        Start()
        OnUi(Sub()
                 ' With a transfer code set, the transfer button sends the code as DTMF instead of
                 ' asking for a destination, so no REFER appears; the message echoes the last
                 ' digit, 9.
                 S.transfer_code = "*9"
                 CallOut("300")
                 ClickOn(Phone.img_transfer)
                 WaitFor(Function() Phone.lbl_message.Text = "Tom DTMF: 9", "código de transferência ecoado")
                 Assert.DoesNotContain("REFER", Log())
             End Sub)
    End Sub

    <Fact> Public Sub Call_forward_redirects_incoming_calls()
        Start()
        OnUi(Sub()
                 Dim t = SOFTPHONE.My.MyProject.Forms.frm_transfer
                 WhileModal(Sub()
                                t.txt_destino.Text = "500"
                                t.cmd_ok.PerformClick()
                            End Sub)
                 ' mnucwf opens the same frm_transfer dialog to choose the forward destination,
                 ' here 500.
                 Phone.mnucwf.PerformClick()
                 Assert.Equal("Desvio: 500", Phone.lbl_cfw.Text)
                 Assert.True(Phone.lbl_cfw.Visible)
                 CallIn("incoming.xml")
                 WaitFor(Function() SippLog(far).Contains("Contact: <sip:500@127.0.0.1>"), "302 para 500 recebido pelo chamador")
                 Assert.Equal("IDLE", Line(1))
             End Sub)
    End Sub

    <Fact> Public Sub Conference_joins_the_held_call_and_ends_with_one_call_left()
        Start()
        OnUi(Sub()
                 CallOut("300")
                 ClickOn(Phone.img_linha_2)
                 Pump(300)
                 CallOut("301")
                 Assert.Equal({"HOLD", "UP"}, {Line(1), Line(2)})
                 WaitFor(Function() Phone.img_call_conference.Visible, "botão de conferência")
                 ClickOn(Phone.img_call_conference)
                 Assert.Equal("Conferencia criada com sucesso.", Phone.lbl_message.Text)
                 Assert.Equal({"UP", "UP"}, {Line(1), Line(2)})
                 WaitFor(Function() Log().Contains("re-INVITE a=sendrecv"), "linha 1 retomada na conferência")
                 Pump(300)
                 ClickOn(Phone.img_desligar)
                 WaitFor(Function() Not Phone.img_call_conference.Visible, "fim da conferência")
                 Assert.Equal(1, Phone._CurrentlyLine)
                 Assert.True(Phone._CallSessions(1).getSessionState())
             End Sub)
    End Sub

    <Fact> Public Sub REFER_from_the_far_end_moves_the_line_to_the_new_call()
        Start()
        OnUi(Sub()
                 CallIn("refer.xml")
                 WaitFor(Function() Line(1) = "INCOMMING", "chamada tocando")
                 ClickOn(Phone.img_atender)
                 ' SIPp exits with code 0 only when its scenario completed, so the REFER was
                 ' accepted and the old call ended.
                 WaitFor(Function() far.HasExited, "REFER aceito e chamada antiga desligada")
                 Assert.Equal(0, far.ExitCode)
                 WaitFor(Function() Phone.lbl_message.Text = "Chamada ativa...", "nova chamada atendida")
                 WaitFor(Function() Log().Contains("INVITE sip:300@127.0.0.1"), "chamada para 300 no PBX")
                 Assert.Equal("UP", Line(1))
             End Sub)
    End Sub

    ' A key takes the first line with no call that is not ringing; with every line busy it stays on the current one,
    ' and dialing there is refused as a busy line. busy: U a call, R ringing, for lines 1, 2, ...
    <Theory>
    <InlineData("", 3, 1, "Chamando...")>
    <InlineData("UUR", 5, 4, "Chamando...")>
    <InlineData("UUUUUR", 6, 6, "Linha ocupada")>
    Public Sub Keypad_picks_a_free_line(busy As String, current As Integer, expected As Integer, message As String)
        Start()
        OnUi(Sub()
                 ' The first press selects the line and the second clears it, leaving current as
                 ' the idle line the keypad starts from.
                 Phone.softphone_seleciona_linha(current - 1, False)
                 Assert.Equal("SELECTED", Line(current))
                 Phone.softphone_seleciona_linha(current - 1, False) ' a second press clears the line
                 Assert.Equal("IDLE", Line(current))
                 ' Character i-1 describes line i: U marks a call through setSessionState, R marks
                 ' ringing through setRecvCallState.
                 For i = 1 To busy.Length
                     If busy(i - 1) = "U"c Then Phone._CallSessions(i).setSessionState(True) Else Phone._CallSessions(i).setRecvCallState(True)
                 Next
                 Press("7")
                 Assert.Equal(expected, Phone._CurrentlyLine)
                 Assert.Equal("7", Phone.lbl_display.Text)
                 Press(vbCr)
                 Assert.Equal(message, Phone.lbl_message.Text)
             End Sub)
    End Sub

End Class
