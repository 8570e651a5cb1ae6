' Implements the PortSIP callbacks and the call-control actions of a multi-line softphone form:
' dialing, answering, rejecting, hanging up, transferring, muting, sending video, and holding or
' resuming calls when the user switches lines. Per-line state lives in _CallSessions, indexed by
' line number from LINE_BASE to MAX_LINES, and _CurrentlyLine names the active line. ComboBoxLines
' is zero-based, so a line number is always its index plus one. Most actions return early unless
' _SIPInited is set and, when sip_register is on, _SIPLogined is set too. The state strings IDLE,
' SELECTED, INCOMMING, UP and HOLD, kept through wn_set_session_state, drive both the actions and
' tmr_session_Tick, which redraws the line buttons and panels on every tick.
Partial Public Class frm_softphone
    Inherits System.Windows.Forms.Form
    Implements PortSIP.SIPCallbackEvents

    ''' <summary>
    ''' The message-result callbacks return 0 and change no UI or line state.
    ''' </summary>
    Public Function onSendMessageSuccess(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer, ByVal messageId As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onSendMessageSuccess
        Return 0
    End Function

    Public Function onSendOutOfDialogMessageFailure(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal messageId As Integer, ByVal fromDisplayName As String, ByVal from As String, ByVal toDisplayName As String, ByVal [to] As String, ByVal reason As String, ByVal code As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onSendOutOfDialogMessageFailure
        Return 0
    End Function

    Public Function onSendOutOfDialogMessageSuccess(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal messageId As Integer, ByVal fromDisplayName As String, ByVal from As String, ByVal toDisplayName As String, ByVal [to] As String) As Integer Implements PortSIP.SIPCallbackEvents.onSendOutOfDialogMessageSuccess
        Return 0
    End Function

    Public Function onTransferRinging(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onTransferRinging
        ' findSession yields -1 for a session that is on no line, and the event is then ignored.
        If findSession(sessionId) = -1 Then
            Return 0
        End If
        ' Invoke runs the log update on the thread that owns the form and waits for it to finish
        ' before the callback returns 0.
        Invoke(New MethodInvoker(Sub() add_sip_log("Transfer Ringing")))
        Return 0
    End Function

    Public Function onTransferTrying(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal sessionId As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onTransferTrying
        If findSession(sessionId) = -1 Then
            Return 0
        End If
        Invoke(New MethodInvoker(Sub() add_sip_log("Transfer Trying")))
        Return 0
    End Function

    Public Function onVideoRawCallback(ByVal callbackObject As IntPtr, ByVal sessionId As Integer, ByVal callbackType As Integer, ByVal width As Integer, ByVal height As Integer, ByVal data() As Byte, ByVal dataLength As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onVideoRawCallback
        Select Case callbackType
            Case PortSIP.VIDEOSTREAM_CALLBACK_MODE.VIDEOSTREAM_LOCAL
            Case PortSIP.VIDEOSTREAM_CALLBACK_MODE.VIDEOSTREAM_REMOTE
        End Select
        Return 0
    End Function

    Public Function onWaitingFaxMessage(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal messageAccount As String, ByVal urgentNewMessageCount As Integer, ByVal urgentOldMessageCount As Integer, ByVal newMessageCount As Integer, ByVal oldMessageCount As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onWaitingFaxMessage
        ' Only the account name is logged; the four message counts are not used.
        Invoke(New MethodInvoker(Sub() add_debug_log(messageAccount & " has FAX message.")))
        Return 0
    End Function

    Public Function onWaitingVoiceMessage(ByVal callbackIndex As Integer, ByVal callbackObject As Integer, ByVal messageAccount As String, ByVal urgentNewMessageCount As Integer, ByVal urgentOldMessageCount As Integer, ByVal newMessageCount As Integer, ByVal oldMessageCount As Integer) As Integer Implements PortSIP.SIPCallbackEvents.onWaitingVoiceMessage
        Invoke(New MethodInvoker(Sub() add_debug_log(messageAccount & " has voice message.")))
        Return 0
    End Function

    Private Sub ComboBoxLines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLines.SelectedIndexChanged
        txt_log.Text = "selected index " + ComboBoxLines.SelectedIndex.ToString()
        lbl_message.Text = "Linha" + (ComboBoxLines.SelectedIndex + 1).ToString()
        lbl_display.Text = ""
        ' When the softphone is not ready, the selection is forced back to index 0. If the index
        ' actually changes, this handler runs once more, and that second run stops at this same
        ' guard.
        If ((Not _SIPInited) OrElse (My.Settings.sip_register AndAlso (Not _SIPLogined))) Then
            ComboBoxLines.SelectedIndex = 0
            Return
        End If
        ' Reselecting the current line has nothing to hold or resume.
        If (_CurrentlyLine = ComboBoxLines.SelectedIndex + 1) Then
            Return
        End If
        ' In conference mode only the pointer moves, so the lines in the conference are neither
        ' held nor resumed.
        If (Me.CALL_CONFERENCE) Then
            _CurrentlyLine = ComboBoxLines.SelectedIndex + 1
            Return
        End If

        'he current line will be put on hold
        Dim cs = _CallSessions(_CurrentlyLine)
        ' Only an established call that is not already held is put on hold. Its remote video
        ' window is detached so that the next line can use the same panel.
        If (cs.getSessionState() AndAlso (Not cs.getHoldState())) Then
            _sdkLib.hold(cs.getSessionId)
            _sdkLib.setRemoteVideoWindow(cs.getSessionId, IntPtr.Zero)
            cs.setHoldState(True)
            cs.wn_set_session_state("HOLD")
            add_sip_log("Linha " + _CurrentlyLine.ToString + ": Em espera", 0)
        End If

        _CurrentlyLine = ComboBoxLines.SelectedIndex + 1

        cs = _CallSessions(_CurrentlyLine)

        ' A held call on the newly chosen line is resumed and gets the remote video panel back.
        If (cs.getSessionState() AndAlso cs.getHoldState()) Then
            _sdkLib.unHold(cs.getSessionId)
            _sdkLib.setRemoteVideoWindow(cs.getSessionId, frm_video.remoteVideoPanel.Handle)

            cs.setHoldState(False)
            cs.wn_set_session_state("UP")
            add_sip_log("Linha " + _CurrentlyLine.ToString + ": Chamada atendida", 0)
        End If

        ' Switching to a ringing line answers it at once, and the incoming-call popup is hidden
        ' first.
        If cs.wn_get_session_state = "INCOMMING" Then
            frm_popup_call.Hide()
            softphone_atender()
        End If

        ' An idle line becomes SELECTED. The timer treats this as "ready to dial" and clears it
        ' after 30 seconds without activity.
        If cs.wn_get_session_state = "IDLE" Or cs.wn_get_session_state = "SELECTED" Then
            cs.wn_set_session_state("SELECTED")
        End If


    End Sub

    Private Sub cmd_clean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        softphone_limpar()
    End Sub

    Private Sub btn_dial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        softphone_chamar()
    End Sub

    Public Sub seleciona_linha_livre()
        ' If the current line is already SELECTED it is kept. Otherwise the first line with no
        ' call, no ringing and no selection is chosen. It is passed as i - 1 because the combo box
        ' is zero-based, and with ton False so no dial tone plays. If no line is free, nothing
        ' changes.
        If _CallSessions(_CurrentlyLine).wn_get_session_state = "SELECTED" Then Exit Sub
        For i = LINE_BASE To MAX_LINES
            If _CallSessions(i).getSessionState = False AndAlso _CallSessions(i).getRecvCallState = False AndAlso _CallSessions(i).wn_get_session_state <> "SELECTED" Then
                softphone_seleciona_linha(i - 1, False)
                Exit For
            End If
        Next
    End Sub

    Public Sub softphone_limpar()
        ' Stops any sound playing, empties the display, shows the local extension, and returns the
        ' current line to IDLE.
        My.Computer.Audio.Stop()
        clean_display = False
        lbl_display.Text = ""
        lbl_message.Text = ""
        lbl_message.Text = "Ramal " + clean_caller_id(My.Settings.sip_username, "")
        _CallSessions(_CurrentlyLine).wn_set_session_state("IDLE")
    End Sub

    Public Sub softphone_start_transfer()
        ' Without a transfer_code the modal transfer dialog is used. Otherwise each character is
        ' sent as DTMF with a 200 ms pause, which blocks the UI thread, so a 3-character code
        ' takes about 600 ms.
        If My.Settings.transfer_code = "" Then
            frm_transfer.lbl_acao.Text = "Transferir"
            frm_transfer.ShowDialog()
        Else
            For Each this_char As String In My.Settings.transfer_code
                send_dtmf(this_char)
                Threading.Thread.Sleep(200)
            Next
        End If
    End Sub

    Public Sub softphone_transferir(ByVal referTo As String)
        ' clean_display is set even when the guards below exit.
        clean_display = True
        If ((Not _SIPInited) OrElse (My.Settings.sip_register AndAlso (Not _SIPLogined))) Then Exit Sub
        If (Not _CallSessions(_CurrentlyLine).getSessionState) Then Exit Sub

        _sdkLib.displayLocalVideo(False)

        ' A non-zero result from refer counts as failure. Either way, the line's session state is
        ' not reset here.
        Dim result As Integer = _sdkLib.refer(_CallSessions(_CurrentlyLine).getSessionId(), referTo)
        If (result <> 0) Then

            add_sip_log("Linha " + _CurrentlyLine.ToString + ": Erro ao transferir", 0)
            Exit Sub
        End If

        pnl_chamar.BringToFront()
        img_key_pad.BringToFront()

        add_sip_log("Linha " + _CurrentlyLine.ToString + ": Transferindo", 0)

    End Sub

    Public Sub softphone_mute(ByVal auto As Boolean, ByVal mute As Boolean)
        ' With auto True the current mute flag is toggled and the mute argument is ignored: if
        ' APP_MUTE_MIC is True, the result is unmute. With auto False the given value is applied.
        ' The flag, the SDK and the icon are updated together.
        If auto Then
            If Me.APP_MUTE_MIC Then
                mute = False

            Else
                mute = True
            End If
        End If

        add_debug_log("MUTE : " & mute.ToString(), 1)

        Me.APP_MUTE_MIC = mute
        _sdkLib.muteMicrophone(mute)
        If mute Then
            img_mic_status.Image = img_lib_mic_mute.Image
        Else
            img_mic_status.Image = img_lib_mic.Image
        End If
    End Sub

    Public Sub softphone_chamar()
        '****************
        My.Computer.Audio.Stop()
        ' The microphone is always unmuted before dialing or running a display code.
        Me.softphone_mute(False, False)
        ' A display matching either of two fixed key sequences opens the settings-reset dialog or
        ' the log form instead of dialing.
        Select Case lbl_display.Text
            Case "#9#73887##"
                lbl_display.Text = ""
                frm_reset_settings.ShowDialog()
            Case "#9#33284##"
                Me.show_log_form = True
                lbl_display.Text = ""
                frm_sip_log.Show()
            Case Else
                clean_display = True

                If ((Not _SIPInited) OrElse (My.Settings.sip_register AndAlso (Not _SIPLogined))) Then
                    add_sip_log("O ramal não encontra-se registrado", 0)
                    Exit Sub
                End If

                If Not lbl_display.Text.Length > 0 Then
                    add_sip_log("Informe o número", 0)
                    Exit Sub
                End If

                ' After a call ended or was rejected, the first press of dial reloads the last
                ' history subtitle into the display and stops. A second press dials it. Four
                ' checks cover both capitalizations of the two status texts.
                If lbl_message.Text = "Chamada Finalizada" Then
                    If Call_history1.lbl_subtitulo.Text <> "" Then
                        lbl_display.Text = Call_history1.lbl_subtitulo.Text
                        lbl_message.Text = ""
                        Exit Sub
                    End If
                End If

                If lbl_message.Text = "Chamada finalizada" Then
                    If Call_history1.lbl_subtitulo.Text <> "" Then
                        lbl_display.Text = Call_history1.lbl_subtitulo.Text
                        lbl_message.Text = ""
                        Exit Sub
                    End If
                End If

                If lbl_message.Text = "Chamada Rejeitada" Then
                    If Call_history1.lbl_subtitulo.Text <> "" Then
                        lbl_display.Text = Call_history1.lbl_subtitulo.Text
                        lbl_message.Text = ""
                        Exit Sub
                    End If
                End If

                If lbl_message.Text = "Chamada rejeitada" Then
                    If Call_history1.lbl_subtitulo.Text <> "" Then
                        lbl_display.Text = Call_history1.lbl_subtitulo.Text
                        lbl_message.Text = ""
                        Exit Sub
                    End If
                End If


                ' With * and # removed, the rest must be numeric. For example, "*72#100" becomes
                ' "72100" and is accepted, while letters clear the display.
                If Not IsNumeric(lbl_display.Text.Replace("*", "").Replace("#", "")) Then
                    lbl_display.Text = ""
                    add_sip_log("Informe o número", 0)
                    Exit Sub
                End If

                ' Dialing the account's own extension does nothing.
                If lbl_display.Text = My.Settings.sip_username Then
                    'não faz
                    Exit Sub
                End If

                Try
                    ' A line that already has a call or a ringing call is refused. An exception
                    ' while checking is caught, and dialing continues.
                    If _CallSessions(_CurrentlyLine).getSessionState OrElse _CallSessions(_CurrentlyLine).getRecvCallState Then
                        add_sip_log("Linha ocupada", 0)
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try

                Dim dest = lbl_display.Text

                ' History is written before the call attempt, so a call that fails to start is
                ' still recorded as EFETUADA.
                add_call_history("EFETUADA", dest, dest)

                ' Codecs are refreshed from the settings on every call, and the defaults are
                ' loaded only when no audio codec remains.
                UpdateAudioCodecs()
                UpdateVideoCodecs()
                If (_sdkLib.isAudioCodecEmpty) Then
                    InitDefaultAudioCodecs()
                End If

                ' Echo cancellation is passed to the call as on unless disable_dsp is set.
                Dim enableAEC = True
                If My.Settings.disable_dsp Then
                    enableAEC = False
                End If

                set_audio_mode()
                Dim ss_id = _sdkLib.call(dest, enableAEC, Me.APP_VIDEO_CALL)

                ' A session id of zero or less means the SDK did not start the call, and the line
                ' is left unchanged.
                If ss_id <= 0 Then
                    add_sip_log("Erro", 0)
                    Exit Sub
                End If

                ' For video calls, the remote and local panels of frm_video are attached to the
                ' new session.
                If (Me.APP_VIDEO_CALL) Then
                    _sdkLib.setRemoteVideoWindow(ss_id, frm_video.remoteVideoPanel.Handle)
                    _sdkLib.setLocalVideoWindow(frm_video.localVideoPanel.Handle)
                    _sdkLib.displayLocalVideo(True)
                End If

                ' The line takes on the session only after the call started. Its state is set to
                ' UP right away, before any answer from the far end.
                _CallSessions(_CurrentlyLine).setSessionId(ss_id)
                _CallSessions(_CurrentlyLine).setSessionState(True)
                _CallSessions(_CurrentlyLine).wn_set_session_state("UP")
                _CallSessions(_CurrentlyLine).wn_set_sessionCallDST(dest)
                _CallSessions(_CurrentlyLine).wn_set_sessionWay("outgoing")
                _CallSessions(_CurrentlyLine).wn_set_sessionCallStart(_getCallTimeStart)

                add_sip_log("Chamando...", 0)

                add_debug_log("Chamando " + dest, 0)

                pnl_desligar.BringToFront()
                img_key_pad.BringToFront()

        End Select

        '****************
    End Sub

    Public Sub softphone_enviar_video()
        ' Requires video calls to be enabled and the current line to have a call or a ringing
        ' call. The local preview is shown even when sendVideo returns an error.
        If (Not Me.APP_VIDEO_CALL) Then Exit Sub

        If (Not _CallSessions(_CurrentlyLine).getSessionState) And (Not _CallSessions(_CurrentlyLine).getRecvCallState) Then Exit Sub
        Dim r_video = _sdkLib.sendVideo(_CallSessions(_CurrentlyLine).getSessionId, True)

        _sdkLib.setLocalVideoWindow(frm_video.localVideoPanel.Handle)
        _sdkLib.displayLocalVideo(True)

        If r_video <> 0 Then
            add_sip_log("Falha ao enviar video", 0)

        End If
    End Sub

    Private Sub cmd_hangup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        softphone_desligar()
    End Sub

    Public Sub softphone_parar_video()
        ' Each step has its own Try, so a failure in one still lets the others run.
        Try
            _sdkLib.sendVideo(_CallSessions(_CurrentlyLine).getSessionId, False)
        Catch ex As Exception

        End Try

        Try
            _sdkLib.displayLocalVideo(False)
        Catch ex As Exception

        End Try

        Try
            frm_video.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub softphone_desligar()
        ' The video form is hidden before the readiness check, so it closes even when the
        ' softphone is not registered.
        frm_video.Hide()

        clean_display = True
        If ((Not _SIPInited) OrElse (My.Settings.sip_register AndAlso (Not _SIPLogined))) Then Exit Sub

        ' A ringing line is refused with SIP 486 Busy Here. An established call is hung up. In
        ' both cases the line's session is reset.
        If (_CallSessions(_CurrentlyLine).getRecvCallState) Then
            _sdkLib.rejectCall(_CallSessions(_CurrentlyLine).getSessionId, 486)
            _CallSessions(_CurrentlyLine).reset()
            add_sip_log("Chamada Rejeitada", 0)
            hide_frm_popup()
            Exit Sub
        ElseIf (_CallSessions(_CurrentlyLine).getSessionState) Then
            _sdkLib.hangUp(_CallSessions(_CurrentlyLine).getSessionId)
            _CallSessions(_CurrentlyLine).reset()
            add_sip_log("Chamada Finalizada", 0)
            on_hangup()
            softphone_parar_video()
            hide_frm_popup()
            ' A muted microphone is unmuted once count_active_channels finds no active line left.
            If Me.APP_MUTE_MIC Then
                If count_active_channels() < 1 Then
                    softphone_mute(False, False)
                End If
            End If
        End If

        ' When the line had neither a call nor a ringing call, the dial panel is still restored.
        pnl_chamar.BringToFront()
        img_key_pad.BringToFront()

        clean_display = True
        hide_frm_popup()

    End Sub

    Public Sub softphone_idle_time_update()
        '****************
        If _CallSessions(_CurrentlyLine).wn_get_session_state = "IDLE" Or _CallSessions(_CurrentlyLine).wn_get_session_state = "SELECTED" Then
            last_change_idle_time = DateTime.Now
        End If

        '****************
    End Sub

    ''' <summary>
    ''' indice_linha is 0-based. Setting SelectedIndex runs the change handler first, which holds,
    ''' resumes or answers and updates _CurrentlyLine. The Select below then acts on the new line.
    ''' When the index is unchanged the handler does not run, so a ringing line is answered here
    ''' instead, and a SELECTED line is cleared.
    ''' </summary>
    Public Sub softphone_seleciona_linha(ByVal indice_linha As Integer, ByVal ton As Boolean)
        '****************
        softphone_idle_time_update()
        ' The previous line is kept so the SELECTED case can tell whether the change handler moved
        ' to another line.
        Dim linha_anterior As Integer = _CurrentlyLine
        ComboBoxLines.SelectedIndex = indice_linha
        add_debug_log("Linha: " + (indice_linha + 1).ToString() + " selecionada ", 0)
        ' DoEvents lets pending window messages run before the state is read.
        Application.DoEvents()

        Select Case _CallSessions(_CurrentlyLine).wn_get_session_state
            Case "INCOMMING"
                softphone_atender()
            Case "SELECTED"
                ' The change handler has just selected the new line; only the line that was already
                ' current is cleared.
                If _CurrentlyLine = linha_anterior Then
                    softphone_limpar()
                ElseIf ton Then
                    start_dial_tone()
                End If
            ' An IDLE line reaches this case when the change handler left it unmarked, for example
            ' in conference mode. It is marked SELECTED here.
            Case "IDLE"
                _CallSessions(_CurrentlyLine).wn_set_session_state("SELECTED")
                If ton Then start_dial_tone()
        End Select

        '****************
    End Sub

    Private Sub cmd_answer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        softphone_atender()
    End Sub

    Public Sub softphone_atender_video()
        softphone_enviar_video()

    End Sub

    Public Sub softphone_atender()
        '****************
        If ((Not _SIPInited) OrElse (My.Settings.sip_register AndAlso (Not _SIPLogined))) Then Exit Sub
        ' Only a line that is ringing can be answered.
        If (Not _CallSessions(_CurrentlyLine).getRecvCallState) Then
            add_sip_log("Não há chamada tocando na linha atual", 0)
            Exit Sub
        End If

        ' Whether the incoming call offered video is read before the line's state is changed.
        Dim r_video As Boolean
        r_video = _CallSessions(_CurrentlyLine).getSessionVideo


        '********************
        _CallSessions(_CurrentlyLine).setRecvCallState(False)
        _CallSessions(_CurrentlyLine).setSessionState(True)
        _CallSessions(_CurrentlyLine).wn_set_session_state("UP")
        _sdkLib.setRemoteVideoWindow(_CallSessions(_CurrentlyLine).getSessionId(), frm_video.remoteVideoPanel.Handle)

        set_audio_mode()
        _CallSessions(_CurrentlyLine).wn_set_sessionCallStart(_getCallTimeStart)

        ' APP_ANSWER_VIDEO decides whether the answer accepts video.
        Dim res As Integer = _sdkLib.answerCall(_CallSessions(_CurrentlyLine).getSessionId, Me.APP_ANSWER_VIDEO)
        If (res = 0) Then
            add_sip_log("Chamada Atendida", 0)
            pnl_desligar.BringToFront()
            img_key_pad.BringToFront()
            Application.DoEvents()
            Application.DoEvents()
        Else
            _CallSessions(_CurrentlyLine).reset()
            add_sip_log(display_error_message(res), 0)
            ' A call that could not be answered is not logged as answered; its ring and popup end.
            hide_frm_popup()
            on_hangup()
            Exit Sub
        End If

        Application.DoEvents()
        '********************
        If (Me.APP_VIDEO_CALL And r_video) Then
            softphone_enviar_video()
            softphone_atender_video()
        End If

        '********************
        Dim sessionArray = _CallSessions(_CurrentlyLine).wn_get_session
        ' Elements 1 and 2 of the session array form the caller id. When element 2 is not blank,
        ' the line text is built from element 1 alone.
        Dim caller_id_clean As String = clean_caller_id(sessionArray(1), sessionArray(2))
        Dim cid_line As String

        If sessionArray(2).Trim <> "" Then
            cid_line = clean_caller_id(sessionArray(1), "")
        Else
            cid_line = caller_id_clean
        End If

        add_call_history("ATENDIDA", caller_id_clean, cid_line)
        hide_frm_popup()
        '********************
        My.Computer.Audio.Stop()
        ' The ring sound is stopped before incoming_answer runs.
        incoming_answer()
        '****************
    End Sub

    Private Sub cmd_reject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        softphone_rejeitar()
    End Sub

    Public Sub softphone_rejeitar()
        '****************
        stop_ring_phone()
        clean_display = True
        _sdkLib.rejectCall(_CallSessions(_CurrentlyLine).getSessionId, 486)

        Dim sessionArray As String()
        sessionArray = _CallSessions(_CurrentlyLine).wn_get_session


        Dim caller_id_clean As String = clean_caller_id(sessionArray(1), sessionArray(2))

        Dim cid_line As String
        If sessionArray(2).Trim <> "" Then
            cid_line = clean_caller_id(sessionArray(1), "")
        Else
            cid_line = caller_id_clean
        End If

        ' A rejected call is recorded as PERDIDA, with the same caller-id split as in
        ' softphone_atender.
        add_call_history("PERDIDA", caller_id_clean, cid_line)

        _CallSessions(_CurrentlyLine).reset()
        hide_frm_popup()
        pnl_chamar.BringToFront()
        img_key_pad.BringToFront()
        add_sip_log("Chamada rejeitada", 0)

        '****************
    End Sub



    Private Sub trk_microphone_Scroll_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The volume slider reaches the SDK only after initialisation.
        If (Not _SIPInited) Then
            Return
        End If

        _sdkLib.setMicVolume(trk_microphone.Value)

    End Sub

    Public Function _getCallTimeStart() As String
        ' Returns the date as yyyy-MM-dd, a space, then the long time in the current culture's
        ' format.
        Dim current_time = Now
        Return current_time.ToString("yyyy-MM-dd") + " " + current_time.ToLongTimeString

    End Function

    ''' <summary>
    ''' Counts the lines whose session array has element 11 equal to "True", element 12 equal to
    ''' True, or element 19 equal to "SELECTED".
    ''' </summary>
    Public Function count_open_channels() As Integer
        '****************
        Dim active_channels As Integer
        active_channels = 0

        For num_linha As Integer = LINE_BASE To MAX_LINES
            Dim session As String()
            session = _CallSessions(num_linha).wn_get_session
            If session(11) = "True" Or session(12) = True Or session(19) = "SELECTED" Then
                active_channels = active_channels + 1
            End If
        Next

        Return active_channels

        '****************
    End Function

    ''' <summary>
    ''' Counts only the lines whose session array has element 11 equal to "True". Hang-up and the
    ''' conference checks rely on this count.
    ''' </summary>
    Public Function count_active_channels() As Integer
        '****************
        Dim active_channels As Integer
        active_channels = 0

        For num_linha As Integer = LINE_BASE To MAX_LINES
            Dim session As String()
            session = _CallSessions(num_linha).wn_get_session
            If session(11) = "True" Then
                active_channels = active_channels + 1
            End If
        Next

        Return active_channels

        '****************
    End Function

    Private Function get_object_layer(ByVal control As System.Windows.Forms.Control) As Integer
        ' Returns the control's z-order position among its siblings, where 0 is the front. The
        ' timer brings a panel forward only when its index is above 1, which leaves room for one
        ' control, the keypad, to sit above it.
        Return control.Parent.Controls.GetChildIndex(control)
    End Function

    Private Sub tmr_session_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_session.Tick

        ' The backspace image shows only when the current line has no call and the display holds
        ' text.
        Dim visor_size = lbl_display.Text.Length

        If _CallSessions(_CurrentlyLine).getSessionState = False Then
            If visor_size > 0 Then
                If img_backspace.Visible = False Then img_backspace.Visible = True
            Else
                If img_backspace.Visible = True Then img_backspace.Visible = False
            End If
        Else
            If img_backspace.Visible = True Then img_backspace.Visible = False
        End If

        ' The answer image switches on every tick, which makes it blink.
        If img_line_blink_state_incoming = True Then
            img_line_blink_state_incoming = False
            img_atender.Image = img_lib_atender.Image
        Else
            img_line_blink_state_incoming = True
            img_atender.Image = img_lib_atender_over.Image
        End If

        ' The hold counter bounces between 0 and 4. It switches direction and image at each end,
        ' so the cycle is 0,1,2,3,4,3,2,1,0 and each image lasts four ticks.
        If tmr_blink_state_hold = 4 Then
            tmr_blink_way_hold = False
            img_play.Image = img_lib_pause_on.Image
        End If

        If tmr_blink_state_hold = 0 Then
            tmr_blink_way_hold = True
            img_play.Image = img_lib_pause.Image
        End If

        If tmr_blink_way_hold Then
            tmr_blink_state_hold = tmr_blink_state_hold + 1
        Else
            tmr_blink_state_hold = tmr_blink_state_hold - 1
        End If

        '------------

        Select Case _CallSessions(_CurrentlyLine).wn_get_session_state

            Case "SELECTED"
                ' A SELECTED line left untouched for more than 30 seconds is cleared back to IDLE.
                If DateDiff(DateInterval.Second, last_change_idle_time, DateTime.Now) > 30 Then
                    softphone_limpar()
                End If
        End Select

        ' The flag is set on an earlier tick after a conference ends, so softphone_espera runs
        ' once on the following tick.
        If FORCE_UNHOLD Then
            softphone_espera()
            FORCE_UNHOLD = False
        End If

        ' The conference icon shows whenever more than one line is active or a conference is
        ' flagged.
        Dim active_calls = count_active_channels()
        If active_calls > 1 Or CALL_CONFERENCE Then
            img_call_conference.Visible = True
        Else
            img_call_conference.Visible = False
        End If

        ' A conference left with fewer than two active lines is ended and an active line is
        ' selected. The thread then sleeps for 500 ms on the UI thread before scheduling the
        ' unhold.
        If active_calls < 2 And CALL_CONFERENCE Then
            finaliza_conferencia()
            select_ative_channel()
            Threading.Thread.Sleep(500)
            FORCE_UNHOLD = True
        End If

        ' The session grid is rebuilt on every tick, but only while the form is wider than 400.
        If Me.Width > 400 Then
            dgv_call_sessions.Rows.Clear()
        End If

        For cs As Integer = LINE_BASE To MAX_LINES

            Dim call_sessions As String()
            call_sessions = _CallSessions(cs).wn_get_session

            Select Case _CallSessions(cs).wn_get_session_state()

                Case "IDLE"

                    Call setLineButtonIdle(cs)

                    If cs = _CurrentlyLine Then
                        If get_object_layer(pnl_chamar) > 1 Then
                            pnl_chamar.BringToFront()
                        End If
                    End If

                ' A SELECTED state on any line other than the current one is reverted to IDLE, so
                ' at most the current line stays SELECTED.
                Case "SELECTED"
                    Call setLineButtonBusy(cs)
                    If cs = _CurrentlyLine Then
                        If get_object_layer(pnl_chamar) > 1 Then
                            pnl_chamar.BringToFront()
                        End If
                    Else
                        _CallSessions(cs).wn_set_session_state("IDLE")
                        Call setLineButtonIdle(cs)
                    End If

                Case "INCOMMING"

                    Call setLineButtonRinging(cs)
                    If cs = _CurrentlyLine Then
                        If get_object_layer(pnl_atender) > 1 Then
                            pnl_atender.BringToFront()
                        End If
                    End If

                Case "UP"
                    Call setLineButtonBusy(cs)
                    If cs = _CurrentlyLine Then
                        If get_object_layer(pnl_desligar) > 1 Then
                            pnl_desligar.BringToFront()
                        End If
                    End If

                Case "HOLD"

                    Call setLineButtonHold(cs)
                    If cs = _CurrentlyLine Then

                        If get_object_layer(pnl_despausar) > 1 Then
                            pnl_despausar.BringToFront()
                        End If
                    End If


            End Select

            ' The status area is filled from the current line's session array only.
            If cs = _CurrentlyLine Then
                Call updateCallStatus(call_sessions)
            End If

            ' The keypad is brought back to the front after each line's panel changes.
            If get_object_layer(img_key_pad) > 0 Then
                img_key_pad.BringToFront()
            End If


            If Me.Width > 400 Then
                dgv_call_sessions.Rows.Add(call_sessions)
            End If

        Next

        '------------
    End Sub

End Class
