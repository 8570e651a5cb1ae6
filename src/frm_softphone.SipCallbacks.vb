Imports System.IO
Imports Microsoft.Win32
Imports SOFTPHONE.PortSIP
Imports MetroFramework

Partial Public Class frm_softphone
    Inherits System.Windows.Forms.Form
    Implements SIPCallbackEvents

    'This is important, sdklib will handle all, just need share this object.

    Private Sub frm_softphone_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        '
        ' trick to enable ctrl + a, c, x, etc on application
        '
        txt_keep_focus.Text = ""
        ' The hidden box is cleared before it takes focus so it never builds up characters from
        ' earlier key presses; the key itself is still routed by KeyChar in the branches below.
        txt_keep_focus.Focus()

        ' call on press enter
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter dials only when the selected line's session flag is False. onInviteAnswered,
            ' onInviteSessionProgress and onReceivedRefer set that flag True, so pressing Enter
            ' while a call is progressing or up is ignored and left unhandled.
            If _CallSessions(_CurrentlyLine).getSessionState() = False Then
                softphone_chamar()
                e.Handled = True
            End If
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            ' Backspace edits the dialed number only while the selected line has no session. For
            ' example, "1234" becomes "123". An empty display leaves e.Handled False.
            If _CallSessions(_CurrentlyLine).getSessionState() = False Then
                Dim txt As String = lbl_display.Text
                If txt.Length > 0 Then
                    txt = txt.Substring(0, txt.Length - 1)
                    lbl_display.Text = txt
                    e.Handled = True
                End If
            End If
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then

            ' Escape acts on the line's text state. INCOMMING, set by onInviteIncoming, rejects
            ' the call. UP, set on answer, progress or accepted REFER, hangs up, and so does HOLD.
            ' IDLE, SELECTED and any unknown state just clear. The key is marked handled in every
            ' case.
            Dim session_state As String = _CallSessions(_CurrentlyLine).wn_get_session_state()
            Select Case session_state
                Case "IDLE" : softphone_limpar()
                Case "SELECTED" : softphone_limpar()
                Case "INCOMMING" : softphone_rejeitar()
                Case "UP" : softphone_desligar()
                Case "HOLD" : softphone_desligar()
                Case Else : softphone_limpar()
            End Select
            e.Handled = True
        Else
            ' Any other key is turned into a one-character string. Digits, "*" and "#" go to their
            ' key_pad routine, and every other character is dropped.
            Dim key As String = e.KeyChar.ToString
            Select Case key
                Case "\n" : If findSession(_CurrentlyLine) = -1 Then softphone_chamar()
                Case "Escape" : If findSession(_CurrentlyLine) <> -1 Then softphone_desligar() Else softphone_limpar()
                Case "0" : key_pad_0()
                Case "1" : key_pad_1()
                Case "2" : key_pad_2()
                Case "3" : key_pad_3()
                Case "4" : key_pad_4()
                Case "5" : key_pad_5()
                Case "6" : key_pad_6()
                Case "7" : key_pad_7()
                Case "8" : key_pad_8()
                Case "9" : key_pad_9()
                Case "*" : key_pad_ast()
                Case "#" : key_pad_sharp()
            End Select
            ' Every key that reaches this branch is marked handled, including ones no case
            ' matched, so the form does no further default processing for them.
            e.Handled = True
        End If

    End Sub

    Private Sub frm_softphone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The window title and the tray icon tooltip share the same application name.
        Me.Text = APP_NAME
        tray.Text = APP_NAME


        set_name_label()
        set_moviment_limits()
        update_callhistory_display()
        change_main_panel_mode(True)

        lbl_display.Text = ""
        lbl_message.Text = ""
        lbl_calltime.Text = ""
        lbl_codec.Text = ""

        ' The answer, hang-up and resume panels are moved onto the exact spot of the call panel so
        ' they overlap. Which one shows is then chosen only by BringToFront, as onInviteIncoming
        ' does for pnl_atender.
        pnl_atender.Top = pnl_chamar.Top
        pnl_atender.Left = pnl_chamar.Left

        pnl_desligar.Top = pnl_chamar.Top
        pnl_desligar.Left = pnl_chamar.Left

        pnl_despausar.Top = pnl_chamar.Top
        pnl_despausar.Left = pnl_chamar.Left

        ' The dial panel starts on top, with the keypad image kept above it.
        pnl_chamar.BringToFront()
        img_key_pad.BringToFront()

        'init array 
        For i As Integer = LINE_BASE To MAX_LINES
            _CallSessions(i) = New Session()
            _CallSessions(i).reset()
            setLineButtonIdle(i)
            ComboBoxLines.Items.Add("Linha " & i)
        Next

        ' Both flags stay False until the SDK reports back. onRegisterSuccess sets _SIPLogined
        ' True and onRegisterFailure sets it back to False.
        _SIPInited = False
        _SIPLogined = False
        _CurrentlyLine = 1

        ComboBoxLines.SelectedIndex = 0

        systemTray()
        aways_on_top(My.Settings.app_aways_on_top)
        startup_softphone()

    End Sub


    ''' <summary>
    ''' Splits the raw signaling text on carriage returns. With CRLF text, each piece after the
    ''' first keeps its leading line feed. A line containing CBX_UID is split on ":" and element 1
    ''' becomes the slot's uid. For example, "CBX_UID: 42" stores " 42" with its leading space, and
    ''' any later colon cuts the value short. Every line, matched or not, also goes to the protocol
    ''' debug log.
    ''' </summary>
    Public Sub get_session_headers(ByVal signal As String, ByVal sessIndex As Integer)
        Dim signal_lines As String() = signal.Split(ControlChars.Cr)
        Dim suid As String()

        For Each key_value As String In signal_lines
            If key_value.Contains("CBX_UID") Then
                suid = key_value.Split(":")
                _CallSessions(sessIndex).setSessionUid(suid(1))
            End If
            add_debug_log("protocol --> " & key_value, LogType.Protocol)
        Next
    End Sub

    ''' <summary>
    ''' Like the other handlers, this runs UI work through Me.Invoke, which runs the delegate on the
    ''' form's thread and waits for it to finish. Only a fixed message is logged; reason and code
    ''' are not shown. A session that no slot owns returns 0 without logging.
    ''' </summary>
    Public Function onACTVTransferFailure(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal reason As String, ByVal code As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onACTVTransferFailure
        Dim log As String = "Erro ao tranferir"

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))

        Return 0
    End Function
    ''' <summary>
    ''' After a successful transfer, the slot's own leg is hung up and the slot reset. The session
    ''' id is read for hangUp before reset runs on the slot.
    ''' </summary>
    Public Function onACTVTransferSuccess(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onACTVTransferSuccess
        Dim log As String = "Chamada transferida."

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If

        '// Hangup the call
        _sdkLib.hangUp(_CallSessions(sessIndex).getSessionId())
        _CallSessions(sessIndex).reset()

        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))

        Return 0
    End Function
    ''' <summary>
    ''' No audio samples are used. Every branch is empty and the handler returns 0 whatever the
    ''' mode.
    ''' </summary>
    Public Function onAudioRawCallback(ByVal callbackObject As IntPtr, ByVal sessionId As Integer, ByVal callbackType As Integer, ByVal data() As Byte, ByVal dataLength As Integer, ByVal samplingFreqHz As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onAudioRawCallback
        Select Case callbackType
            Case AUDIOSTREAM_CALLBACK_MODE.AUDIOSTREAM_LOCAL_MIX : '// need add this mode, or SDK will auto disable this Callback.
            Case AUDIOSTREAM_CALLBACK_MODE.AUDIOSTREAM_REMOTE_MIX : '// need add this mode, or SDK will auto disable this Callback.
            Case AUDIOSTREAM_CALLBACK_MODE.AUDIOSTREAM_LOCAL_PER_CHANNEL : '// need add this mode, or SDK will auto disable this Callback.
            Case AUDIOSTREAM_CALLBACK_MODE.AUDIOSTREAM_REMOTE_PER_CHANNEL
        End Select
        Return 0
    End Function
    ''' <summary>
    ''' Handles the far end answering a call. The slot becomes an established call, and its start
    ''' time and negotiated codec names are recorded before the UI switches through outgoing_answer.
    ''' </summary>
    Public Function onInviteAnswered(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal callerDisplayName As String, ByVal caller As String, ByVal calleeDisplayName As String, ByVal callee As String, ByVal audioCodecNames As String, ByVal videoCodecNames As String, ByVal existsAudio As Boolean, ByVal existsVideo As Boolean) As Integer Implements PortSIP.SIPCallbackEvents.onInviteAnswered
        Dim log As String = "Chamada ativa..."

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If

        ' Video only ever raises the slot's flag here and never clears it. The audio branch does
        ' nothing.
        If existsVideo Then
            _CallSessions(sessIndex).setSessionVideo(True)
        End If
        If existsAudio Then

        End If
        ' Both the boolean flag and the text state are written. KeyPress and onInviteIncoming test
        ' the flag, while Escape handling and onInviteClosed's missed-call check read the text.
        _CallSessions(sessIndex).setSessionState(True)
        _CallSessions(sessIndex).wn_set_session_state("UP")
        _CallSessions(sessIndex).wn_set_sessionCallStart(_getCallTimeStart())
        _CallSessions(sessIndex).wn_set_sessionAudioCodec(audioCodecNames)
        _CallSessions(sessIndex).wn_set_sessionVideoCodec(videoCodecNames)
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        Me.Invoke(New MethodInvoker(Sub() outgoing_answer()))

        ' A transfer call that gets answered has its refer mark cleared, and origin session 0 is
        ' passed with it.
        If _CallSessions(sessIndex).isReferCall() Then
            _CallSessions(sessIndex).setReferCall(False, 0)
            '// This is a out call transfer, set the status to REFER_STATUS_IDLE
            '// so that it can make call transfer again
        End If

        Return 0
    End Function
    Public Function onInviteBeginingForward(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal forwardTo As String) As Integer Implements PortSIP.SIPCallbackEvents.onInviteBeginingForward
        ' Forwarding notices are ignored.
        Return 0
    End Function
    ''' <summary>
    ''' Handles the end of a call on any line. The slot is recorded in history if needed, reset, and
    ''' then the UI is restored.
    ''' </summary>
    Public Function onInviteClosed(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onInviteClosed
        Dim log As String = "Chamada finalizada..."

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If

        Dim session_info As String() = _CallSessions(sessIndex).wn_get_session()
        ' Element 19 of the session array holds the text state. A slot still marked INCOMMING when
        ' the call closes is written to history as PERDIDA. Its display name is taken from element
        ' 1 alone when element 2 is not blank; otherwise it reuses the cleaned caller id.
        If session_info(19) = "INCOMMING" Then
            Dim caller_id As String = clean_caller_id(session_info(1), session_info(2))
            Dim caller_name = ""
            If session_info(2).Trim <> "" Then
                caller_name = clean_caller_id(session_info(1), "")
            Else
                caller_name = caller_id
            End If

            Me.Invoke(New MethodInvoker(Sub() add_call_history("PERDIDA", caller_id, caller_name)))

        End If
        ' The slot is freed before the microphone check and the UI steps. clean_display is raised
        ' for code outside this handler.
        _CallSessions(sessIndex).reset()
        clean_display = True

        ' With APP_MUTE_MIC on, mute is turned off only when count_active_channels reports fewer
        ' than one line. Because the count runs after this slot's reset, it looks at the remaining
        ' lines.
        If APP_MUTE_MIC = True Then
            If count_active_channels() < 1 Then
                Me.Invoke(New MethodInvoker(Sub() softphone_mute(False, False)))
            End If
        End If

        ' Each UI step is a separate blocking Invoke, so they run strictly in this order: log,
        ' hang-up handling, stop video, panel 1 to the front, then hide the popup.
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        Me.Invoke(New MethodInvoker(Sub() on_hangup()))
        Me.Invoke(New MethodInvoker(Sub() softphone_parar_video()))
        Me.Invoke(New MethodInvoker(Sub() bringPanelToFront(1)))
        Me.Invoke(New MethodInvoker(Sub() hide_frm_popup()))

        Return 0
    End Function
    Public Function onInviteConnected(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onInviteConnected
        Dim log As String = "Chamada ativa..."

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        ' Connection is only logged and passed to connect_call; the slot's fields are not touched.
        Me.Invoke(New MethodInvoker(Sub() connect_call()))

        Return 0
    End Function
    ''' <summary>
    ''' Handles a call attempt that failed. The message is built from reason and code. For example,
    ''' reason "Busy Here" with code 486 gives "Falha na chamada, Busy Here, 486". The failed slot
    ''' is reset at the end in every case.
    ''' </summary>
    Public Function onInviteFailure(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal reason As String, ByVal code As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onInviteFailure
        Dim log As String = "Falha na chamada, "

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If

        log = log & reason
        log = log & ", "
        log = log & code.ToString
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        ' When the failed call was a transfer attempt, the call it came from is looked up by its
        ' session id so it can be resumed.
        If _CallSessions(sessIndex).isReferCall() Then
            ' The scan keeps the first slot whose session id matches the origin. If none matches,
            ' orig_sess stays -1 and nothing is resumed.
            Dim orig_sess As Integer = -1
            For i As Integer = LINE_BASE To MAX_LINES Step 1
                If _CallSessions(i).getSessionId() = _CallSessions(sessIndex).getOriginCallSessionId() Then
                    orig_sess = i
                    Exit For
                End If
            Next
            If orig_sess <> -1 Then
                ' The origin is taken off hold both in the SDK and in the slot's own hold flag. It
                ' then becomes the current line.
                _sdkLib.unHold(_CallSessions(sessIndex).getOriginCallSessionId())
                _CallSessions(orig_sess).setHoldState(False)
                _CurrentlyLine = orig_sess
                Me.Invoke(New MethodInvoker(Sub() ComboBoxLines.SelectedIndex = _CurrentlyLine - 1))
                log = "Linha selecionada: "
                log = log & _CurrentlyLine.ToString
                Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
            End If

        End If
        _CallSessions(sessIndex).reset()
        Return 0
    End Function
    ''' <summary>
    ''' Places a new incoming call on a free line, or rejects it when every line is taken. It then
    ''' fills the slot and only shows caller details if that slot is the selected line.
    ''' </summary>
    Public Function onInviteIncoming(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal callerDisplayName As String, ByVal caller As String, ByVal calleeDisplayName As String, ByVal callee As String, ByVal audioCodecNames As String, ByVal videoCodecNames As String, ByVal existsAudio As Boolean, ByVal existsVideo As Boolean) As Integer Implements PortSIP.SIPCallbackEvents.onInviteIncoming
        Dim done As Boolean
        Dim i As Integer

        Const SELECTED_STATE As String = "SELECTED"

        Dim act_lines As Integer = count_active_channels()
        If act_lines = 0 Then
            _CurrentlyLine = 1
        End If

        '// Find out a line for new income call
        Dim sessIndex As Integer = -1
        For i = LINE_BASE To MAX_LINES Step 1
            If _CallSessions(i).getSessionState() = False AndAlso _CallSessions(i).getRecvCallState() = False AndAlso _CallSessions(i).wn_get_session_state() <> SELECTED_STATE Then
                sessIndex = i
                _CallSessions(i).setRecvCallState(True)
                _CallSessions(i).wn_set_session_state("INCOMMING")
                Exit For
            End If
        Next
        ' With no free line the call is refused with SIP 486 Busy Here, and no slot is changed.
        If sessIndex = -1 Then
            '// Maybe busy here
            _sdkLib.rejectCall(sessionId, 486)
            Return 0
        End If
        If existsVideo Then
            _CallSessions(sessIndex).setSessionVideo(True)
        End If
        If existsAudio Then

        End If

        ' Storing the SDK session id is what lets findSession map later callbacks for this call to
        ' this slot.
        _CallSessions(sessIndex).setSessionId(sessionId)
        _CallSessions(sessIndex).wn_set_sessionAudioCodec(audioCodecNames)
        _CallSessions(sessIndex).wn_set_sessionVideoCodec(videoCodecNames)

        Dim outText As String = String.Empty
        done = False

        ' done becomes True if any line already has an established session. The new slot's flag is
        ' still False here, so it never counts itself. The flag is used only to block auto-answer
        ' further down.
        For i = LINE_BASE To MAX_LINES Step 1
            If _CallSessions(i).getSessionState() Then
                done = True
                Exit For
            End If
        Next

        _CallSessions(sessIndex).wn_set_sessionWay("incoming")
        _CallSessions(sessIndex).wn_set_sessionLine(sessIndex)
        _CallSessions(sessIndex).wn_set_sessionCallerId(caller)
        _CallSessions(sessIndex).wn_set_sessionCallerIdName(callerDisplayName)
        _CallSessions(sessIndex).wn_set_sessionAudioCodec(audioCodecNames)
        _CallSessions(sessIndex).wn_set_sessionVideoCodec(videoCodecNames)

        ' The line list and the ringing tone are updated for every incoming call, whichever line
        ' it lands on.
        Me.Invoke(New MethodInvoker(Sub() add_to_phy_dial_list(sessIndex)))
        Me.Invoke(New MethodInvoker(Sub() start_ring_phone()))

        ' Caller details and the answer panel are shown only when the call lands on the selected
        ' line. For example, display name "Suporte" with caller "101" shows "Suporte<101>". Calls
        ' on other lines only ring.
        If sessIndex = _CurrentlyLine Then
            outText = callerDisplayName
            outText = outText & "<"
            outText = outText & caller
            outText = outText & ">"
            Me.Invoke(New MethodInvoker(Sub() incoming_call(outText)))
            Me.Invoke(New MethodInvoker(Sub() incoming_start_ring()))
            ' These controls belong to the form, so their Invoke targets the same UI thread as
            ' Me.Invoke.
            pnl_atender.Invoke(New MethodInvoker(Sub() pnl_atender.BringToFront()))
            img_key_pad.Invoke(New MethodInvoker(Sub() img_key_pad.BringToFront()))

            'Soft Phone Auto Answer
            If done = False Then
                If APP_AUTO_ANSWER = True Then
                    Me.Invoke(New MethodInvoker(Sub() softphone_atender()))
                End If
            End If
        End If

        Return 0
    End Function
    Public Function onInviteRinging(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal statusText As String, ByVal statusCode As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onInviteRinging
        Dim log As String = "Chamando..."

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If
        ' The early-media flag read here is the one stored by onInviteSessionProgress; both
        ' branches currently do nothing.
        If _CallSessions(sessIndex).hasEarlyMedia() = False Then
            '// This example will use 180 ringing bachker
        End If
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        ' Ringing on an outgoing call logs a message and starts the outgoing ring indication.
        Me.Invoke(New MethodInvoker(Sub() outgoing_start_ring()))
        Return 0
    End Function
    ''' <summary>
    ''' Handles provisional progress on a call. The slot is marked established and UP even before an
    ''' answer, so Enter and Escape treat a progressing call like a live one. existsEarlyMedia is
    ''' saved for onInviteRinging to read later.
    ''' </summary>
    Public Function onInviteSessionProgress(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal audioCodecNames As String, ByVal videoCodecNames As String, ByVal existsEarlyMedia As Boolean, ByVal existsAudio As Boolean, ByVal existsVideo As Boolean) As Integer Implements PortSIP.SIPCallbackEvents.onInviteSessionProgress
        Dim log As String = "Sessão em andamento..."

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If
        If existsVideo Then

        End If
        If existsAudio Then

        End If
        _CallSessions(sessIndex).setSessionState(True)
        _CallSessions(sessIndex).wn_set_session_state("UP")
        _CallSessions(sessIndex).wn_set_sessionAudioCodec(audioCodecNames)
        _CallSessions(sessIndex).wn_set_sessionVideoCodec(videoCodecNames)
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        Me.Invoke(New MethodInvoker(Sub() session_progress()))
        If existsEarlyMedia Then

            '// 183 with SDP
            '// need to playback the EarlyMedia(Ringing)

        Else

            '// There is no Early Media from caller.

        End If
        _CallSessions(sessIndex).setEarlyMedia(existsEarlyMedia)

        Return 0
    End Function
    Public Function onInviteTrying(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onInviteTrying
        Dim log As String = "Chamando..."

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If

        ' Trying only logs and switches the UI to the outgoing state; the slot is left unchanged.
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        Me.Invoke(New MethodInvoker(Sub() outgoing_start()))

        Return 0
    End Function
    ''' <summary>
    ''' A re-negotiated call only refreshes the stored codec names. The log is written before they
    ''' change.
    ''' </summary>
    Public Function onInviteUpdated(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal audioCodecNames As String, ByVal videoCodecNames As String, ByVal existsAudio As Boolean, ByVal existsVideo As Boolean) As Integer Implements PortSIP.SIPCallbackEvents.onInviteUpdated
        Dim log As String = "Chamada Atualziada"

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If
        If existsVideo Then

        End If
        If existsAudio Then

        End If
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        _CallSessions(sessIndex).wn_set_sessionAudioCodec(audioCodecNames)
        _CallSessions(sessIndex).wn_set_sessionVideoCodec(videoCodecNames)


        Return 0
    End Function
    Public Function onPlayAudioFileFinished(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal fileName As String) As Integer Implements PortSIP.SIPCallbackEvents.onPlayAudioFileFinished
        Dim log As String

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If

        ' The log gives the file and slot index. For example, file "hold.wav" on slot 2 gives
        ' "Play audio file - hold.wav end on line: 2".
        log = "Play audio file - "
        log = log & fileName
        log = log & " end on line: "
        log = log & sessIndex.ToString()

        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        Return 0
    End Function
    Public Function onPlayVideoFileFinished(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onPlayVideoFileFinished
        Dim log As String

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If

        ' Only the slot index is logged; no playback state is changed.
        log = "Play video file end on line: "
        log = log & sessIndex.ToString()

        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        Return 0
    End Function
    Public Function onPresenceOffline(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal fromDisplayName As String, ByVal from As String) As Integer Implements PortSIP.SIPCallbackEvents.onPresenceOffline
        ' Presence events, online, offline or subscribe, are accepted and ignored.
        Return 0
    End Function
    Public Function onPresenceOnline(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal fromDisplayName As String, ByVal from As String, ByVal stateText As String) As Integer Implements PortSIP.SIPCallbackEvents.onPresenceOnline
        Return 0
    End Function

    Public Function onPresenceRecvSubscribe(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal subscribeId As Integer, ByVal fromDisplayName As String, ByVal from As String, ByVal subject As String) As Integer Implements PortSIP.SIPCallbackEvents.onPresenceRecvSubscribe
        Return 0
    End Function
    ''' <summary>
    ''' A REFER naming a session no slot owns is rejected outright. Otherwise it is accepted, and
    ''' acceptRefer returns the new session id.
    ''' </summary>
    Public Function onReceivedRefer(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal referId As Integer, ByVal [to] As String, ByVal from As String, ByVal referSipMessage As String) As Integer Implements PortSIP.SIPCallbackEvents.onReceivedRefer
        Dim log As String
        Dim recvSessions As Integer

        Dim origCallSessionIdx As Integer = findSession(sessionId)
        If origCallSessionIdx = -1 Then
            _sdkLib.rejectRefer(referId)
            Return 0
        End If

        log = "Received REFER on line "
        log = log & origCallSessionIdx.ToString()
        log = log & ", refer to "
        log = log & [to]
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))

        '// Auto accept the REFER
        recvSessions = _sdkLib.acceptRefer(referId, referSipMessage)
        ' A result of zero or less leaves the original call untouched and only logs the failure.
        If recvSessions <= 0 Then
            log = "Failed to accept REFER on line"
            Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
            Return 0
        End If

        '// Hangup the original call
        _sdkLib.hangUp(_CallSessions(origCallSessionIdx).getSessionId())
        _CallSessions(origCallSessionIdx).reset()

        _CallSessions(origCallSessionIdx).setSessionId(recvSessions)
        _CallSessions(origCallSessionIdx).setSessionState(True)
        _CallSessions(origCallSessionIdx).wn_set_session_state("UP")

        '// You could send a MESSAGE to the referTo
        '// That is someone implemented in their PBX system.
        '// For example, Google voice can auto forward the REFER
        '// You could use it make consult phone call, three way call, etc.

        log = "Accepted the REFER."
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))

        Return 0
    End Function
    ''' <summary>
    ''' RTP packets in both directions are not inspected.
    ''' </summary>
    Public Function onReceivedRtpPacket(ByVal callbackObject As IntPtr, ByVal sessionId As Integer, ByVal isAudio As Boolean, ByVal RTPPacket() As Byte, ByVal packetSize As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onReceivedRtpPacket
        Return 0
    End Function
    ''' <summary>
    ''' Header parsing and logging run together in one Invoke on the UI thread. findSession is
    ''' evaluated there, at the time the delegate runs. Because get_session_headers splits the full
    ''' log text, the prefix stays stuck to the first header line.
    ''' </summary>
    Public Function onReceivedSignaling(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal signaling As System.Text.StringBuilder) As Integer Implements PortSIP.SIPCallbackEvents.onReceivedSignaling
        Dim log As String
        log = "Received a SIGNAL message: "
        log = log & signaling.ToString
        Me.Invoke(New MethodInvoker(Sub()
                                        get_session_headers(log, findSession(sessionId))
                                        add_sip_log(log)
                                    End Sub))

        Return 0
    End Function
    Public Function onRecvDtmfTone(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal tone As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onRecvDtmfTone
        Dim log As String
        Dim strDTMF As String

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If

        ' Tones 0 to 9 show as their number, and 10 to 16 map to *, #, A to D and FLASH. Any other
        ' value is shown as its number. For example, tone 11 logs "Tom DTMF: #".
        strDTMF = tone.ToString()
        Select Case (tone)
            Case 10 : strDTMF = "*"
            Case 11 : strDTMF = "#"
            Case 12 : strDTMF = "A"
            Case 13 : strDTMF = "B"
            Case 14 : strDTMF = "C"
            Case 15 : strDTMF = "D"
            Case 16 : strDTMF = "FLASH"
        End Select

        log = "Tom DTMF: "
        log = log & strDTMF
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))

        Return 0
    End Function
    Public Function onRecvInfo(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal infoMessage As System.Text.StringBuilder) As Integer Implements PortSIP.SIPCallbackEvents.onRecvInfo
        ' INFO, MESSAGE and OPTIONS requests are not processed.
        Return 0
    End Function
    Public Function onRecvMessage(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal mimeType As String, ByVal subMimeType As String, ByVal messageData() As Byte, ByVal messageDataLength As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onRecvMessage
        Return 0
    End Function
    Public Function onRecvOptions(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal optionsMessage As System.Text.StringBuilder) As Integer Implements PortSIP.SIPCallbackEvents.onRecvOptions
        Return 0
    End Function
    Public Function onRecvOutOfDialogMessage(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal fromDisplayName As String, ByVal from As String, ByVal toDisplayName As String, ByVal [to] As String, ByVal mimeType As String, ByVal subMimeType As String, ByVal messageData() As Byte, ByVal messageDataLength As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onRecvOutOfDialogMessage
        Return 0
    End Function
    Public Function onReferAccepted(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onReferAccepted
        Dim log As String

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If

        ' Only the slot index is reported, not the SDK session id.
        log = "Linha "
        log = log & sessIndex.ToString()
        log = log & ", the REFER was accepted"
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        Return 0
    End Function
    Public Function onReferRejected(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal reason As String, ByVal code As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onReferRejected
        Dim log As String

        Dim sessIndex As Integer = findSession(sessionId)
        If sessIndex = -1 Then
            Return 0
        End If

        ' The rejection reason and code are not included in the message.
        log = "Linha "
        log = log & sessIndex.ToString()
        log = log & ", the REFER was rejected"
        Me.Invoke(New MethodInvoker(Sub() add_sip_log(log)))
        Return 0
    End Function
    Public Function onRegisterFailure(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal statusText As String, ByVal statusCode As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onRegisterFailure
        ' The status text and code are not logged. _SIPLogined is written on the callback thread,
        ' outside Invoke.
        Me.Invoke(New MethodInvoker(Sub() add_sip_log("Erro de registro", 0)))
        _SIPLogined = False
        Return 0
    End Function
    Public Function onRegisterSuccess(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal statusText As String, ByVal statusCode As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onRegisterSuccess

        ' Both Invokes block until done, so after_register runs while _SIPLogined still holds its
        ' earlier value. It becomes True only afterwards.
        Me.Invoke(New MethodInvoker(Sub() add_sip_log("Ramal " & My.Settings.sip_username & " registrado", 0)))
        Me.Invoke(New MethodInvoker(Sub() after_register()))

        _SIPLogined = True

        Return 0
    End Function
    Public Function onRemoteHold(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onRemoteHold
        ' Remote hold and unhold are ignored, so the slot's hold flag and text state stay as they
        ' were.
        Return 0
    End Function
    Public Function onRemoteUnHold(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal audioCodecNames As String, ByVal videoCodecNames As String, ByVal existsAudio As Boolean, ByVal existsVideo As Boolean) As Integer Implements PortSIP.SIPCallbackEvents.onRemoteUnHold
        Return 0
    End Function
    Public Function onSendingRtpPacket(ByVal callbackObject As IntPtr, ByVal sessionId As Integer, ByVal isAudio As Boolean, ByVal RTPPacket() As Byte, ByVal packetSize As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onSendingRtpPacket
        ' Outgoing RTP, signaling and message failures are ignored and return 0.
        Return 0
    End Function
    Public Function onSendingSignaling(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal signaling As System.Text.StringBuilder) As Integer Implements PortSIP.SIPCallbackEvents.onSendingSignaling
        Return 0
    End Function
    Public Function onSendMessageFailure(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal messageId As Integer, ByVal reason As String, ByVal code As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onSendMessageFailure
        Return 0
    End Function

End Class
