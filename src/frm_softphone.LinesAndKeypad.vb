' Drives the softphone window's call controls. updateCallStatus takes a session record as a string
' array and shows its codec, elapsed time and caller number. The keypad sends DTMF on the current
' line's live session in _CallSessions(_CurrentlyLine), and otherwise appends digits to
' lbl_display to build a number to dial. softphone_espera toggles hold on that same session and
' keeps the SDK result, the session's hold flag and its text state in step. Other parts show
' line-button images, play ring, beep and dial tones, slide in popups, let the user drag the
' window by its header, and animate the window between collapsed and expanded heights.
Imports MetroFramework
Imports SOFTPHONE.PortSIP
Imports System.Runtime.InteropServices

Partial Public Class frm_softphone
    Inherits System.Windows.Forms.Form

    'CALL STATUS --------------------
    Private Sub updateCallStatus(ByVal session As String())
        ' Elements 11 and 12 hold connected and ringing flags as text, so they are compared with
        ' the string "True". The status labels are filled only when either flag is set; otherwise
        ' the codec and time labels are cleared below.
        Dim st_connected As String = session(11)
        Dim st_ringing As String = session(12)
        If (st_connected = "True" Or st_ringing = "True") Then
            Try
                img_key_pad.BringToFront()


                ' This inner Try keeps a bad codec field or start time from stopping the caller
                ' display update that follows.
                Try
                    'captura codec
                    Dim arr_data_info As String() = session(8).Split("#")
                    ' The codec name is the text before the first "#" in element 8; with no "#"
                    ' the whole element is shown.
                    lbl_codec.Text = arr_data_info(0)


                    'CAPTURA HORA DA CHAMADA
                    Dim time_now As DateTime = Now
                    ' Element 4 is parsed with the current culture's date format; a string that
                    ' will not parse throws and skips only the codec and time update.
                    Dim time_start As DateTime = DateTime.Parse(session(4))
                    ' Whole seconds from call start to now. Example: a start of 10:00:00 read at
                    ' 10:01:05 gives 65, which TimeSpan shows as "00:01:05".
                    Dim uptime As Long = DateDiff(DateInterval.Second, time_start, time_now)
                    lbl_calltime.Text = TimeSpan.FromSeconds(uptime).ToString
                Catch ex As Exception
                End Try
                

                'exibe o numero da linha
                If session(5) = "outgoing" Then '        chamada saindo
                    ' Outgoing calls show element 3 as stored, without clean_caller_id.
                    lbl_display.Text = session(3)
                Else
                    'chamada entrada
                    lbl_display.Text = clean_caller_id(session(1), session(2))

                    'check for a display name
                    If Not session(2).Trim() = "" Then
                        ' When element 2 holds a display name, lbl_display already shows that
                        ' name, because clean_caller_id returns a non-blank callerid as is.
                        ' Passing "" instead strips element 1 down to the bare number, which goes
                        ' to lbl_message only when it differs from the name.
                        Dim res4 As String = clean_caller_id(session(1), "")
                        If Not res4 = lbl_display.Text Then
                            lbl_message.Text = res4
                        End If
                    End If

                End If

            Catch ex As Exception

            End Try
        Else
            lbl_codec.Text = ""
            lbl_calltime.Text = ""
        End If
    End Sub


    '    BOTOES DE LINHAS ===============================================
    Private Sub setLineButtonHold(ByVal line As Integer)

        'exibir estados da chamada
        Select Case line
            ' Line numbers here run 1 to 6; any other value changes nothing. The image depends on
            ' tmr_blink_way_hold, which this method only reads, so calling it while that flag
            ' alternates makes a held line's button flash between idle and busy.
            Case 1
                If tmr_blink_way_hold = True Then
                    'piscar
                    img_linha_1.Image = img_lib_linha_1_idle.Image
                Else
                    'apagar
                    img_linha_1.Image = img_lib_linha_1_busy.Image
                End If
                Exit Select
            Case 2
                If tmr_blink_way_hold = True Then
                    img_linha_2.Image = img_lib_linha_2_idle.Image
                Else
                    img_linha_2.Image = img_lib_linha_2_busy.Image
                End If
                Exit Select
            Case 3
                If tmr_blink_way_hold = True Then
                    img_linha_3.Image = img_lib_linha_3_idle.Image
                Else
                    img_linha_3.Image = img_lib_linha_3_busy.Image
                End If
                Exit Select
            Case 4
                If tmr_blink_way_hold = True Then
                    img_linha_4.Image = img_lib_linha_4_idle.Image
                Else
                    img_linha_4.Image = img_lib_linha_4_busy.Image
                End If
                Exit Select
            Case 5
                If tmr_blink_way_hold = True Then
                    img_linha_5.Image = img_lib_linha_5_idle.Image
                Else
                    img_linha_5.Image = img_lib_linha_5_busy.Image
                End If
                Exit Select
            Case 6
                If tmr_blink_way_hold = True Then
                    img_linha_6.Image = img_lib_linha_6_idle.Image
                Else
                    img_linha_6.Image = img_lib_linha_6_busy.Image
                End If
                Exit Select
        End Select
    End Sub


    Private Sub setLineButtonRinging(ByVal line As Integer)
        'exibir estados da chamada
        Select Case line
            ' Same pattern as setLineButtonHold but keyed on img_line_blink_state_incoming, so
            ' ringing lines blink on their own flag, separate from held lines.
            Case 1
                If img_line_blink_state_incoming = True Then
                    img_linha_1.Image = img_lib_linha_1_idle.Image
                Else
                    img_linha_1.Image = img_lib_linha_1_busy.Image
                End If
                Exit Select
            Case 2
                If img_line_blink_state_incoming = True Then
                    img_linha_2.Image = img_lib_linha_2_idle.Image
                Else
                    img_linha_2.Image = img_lib_linha_2_busy.Image
                End If
                Exit Select
            Case 3
                If img_line_blink_state_incoming = True Then
                    img_linha_3.Image = img_lib_linha_3_idle.Image
                Else
                    img_linha_3.Image = img_lib_linha_3_busy.Image
                End If
                Exit Select
            Case 4
                If img_line_blink_state_incoming = True Then
                    img_linha_4.Image = img_lib_linha_4_idle.Image
                Else
                    img_linha_4.Image = img_lib_linha_4_busy.Image
                End If
                Exit Select
            Case 5
                If img_line_blink_state_incoming = True Then
                    img_linha_5.Image = img_lib_linha_5_idle.Image
                Else
                    img_linha_5.Image = img_lib_linha_5_busy.Image
                End If
                Exit Select
            Case 6
                If img_line_blink_state_incoming = True Then
                    img_linha_6.Image = img_lib_linha_6_idle.Image
                Else
                    img_linha_6.Image = img_lib_linha_6_busy.Image
                End If
                Exit Select
        End Select
    End Sub

    Private Sub setLineButtonIdle(ByVal line As Integer)

        'exibir estados da chamada
        Select Case line
            Case 1
                img_linha_1.Image = img_lib_linha_1_idle.Image
                Exit Select
            Case 2
                img_linha_2.Image = img_lib_linha_2_idle.Image
                Exit Select
            Case 3
                img_linha_3.Image = img_lib_linha_3_idle.Image
                Exit Select
            Case 4
                img_linha_4.Image = img_lib_linha_4_idle.Image
                Exit Select
            Case 5
                img_linha_5.Image = img_lib_linha_5_idle.Image
                Exit Select
            Case 6
                img_linha_6.Image = img_lib_linha_6_idle.Image
                Exit Select
        End Select
    End Sub

    Private Sub setLineButtonBusy(ByVal line As Integer)

        'exibir estados da chamada
        Select Case line
            Case 1
                img_linha_1.Image = img_lib_linha_1_busy.Image
                Exit Select
            Case 2
                img_linha_2.Image = img_lib_linha_2_busy.Image
                Exit Select
            Case 3
                img_linha_3.Image = img_lib_linha_3_busy.Image
                Exit Select
            Case 4
                img_linha_4.Image = img_lib_linha_4_busy.Image
                Exit Select
            Case 5
                img_linha_5.Image = img_lib_linha_5_busy.Image
                Exit Select
            Case 6
                img_linha_6.Image = img_lib_linha_6_busy.Image
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Turns a SIP address into a short number for display. A non-blank callerid wins and is
    ''' returned as is. Otherwise the steps below strip the angle brackets, a leading "sip:",
    ''' everything from "@" on, and, in multi-tenancy mode, the tenant prefix. Example:
    ''' "&lt;sip:1001@host&gt;" becomes "sip:1001@host", then "1001@host", then "1001".
    ''' </summary>
    Function clean_caller_id(ByVal str As String, ByVal callerid As String) As String
        Try
            ' A Nothing callerid makes Trim throw, and the Catch then returns "".
            If Not callerid.Trim() = "" Then
                Return callerid
            End If

            str = str.Replace("<", "")
            str = str.Replace(">", "")

            ' The address must have at least four characters after the brackets are removed. A
            ' shorter one makes Substring throw, and the Catch returns "".
            Dim initial As String = str.Substring(0, 4)
            If (initial = "sip:") Then
                str = str.Substring(4)
            End If

            Dim startIdx As Integer = str.IndexOf("@")

            ' Only an "@" after the first character cuts the string; one at index 0 leaves it
            ' whole.
            If startIdx > 0 Then
                str = str.Substring(0, startIdx)
            End If

            If Me.multi_tenancy = True Then
                'aplicando 
                Dim startIdx2 As Integer = str.IndexOf(Me.multi_tenancy_account_separator)
                If startIdx2 > 0 Then
                    ' Keeps everything after one character past the start of the separator.
                    ' Example with separator "_": "t5_1001" becomes "1001". A separator at index 0
                    ' is left in place.
                    str = str.Substring(startIdx2 + 1)
                End If
            End If
            Return str
        Catch ex As Exception
            Return ""
        End Try
    End Function


    Private Sub cmd_hold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        softphone_espera()
    End Sub

    ''' <summary>
    ''' Does nothing until the SDK is initialized and, when registration is enabled in settings, the
    ''' account is logged in. After that the current line's hold flag decides which way the toggle
    ''' goes.
    ''' </summary>
    Sub softphone_espera()
        If Not _SIPInited OrElse (My.Settings.sip_register AndAlso Not _SIPLogined) Then

            Return
        End If

        ' If the line is in talking, hold the call
        If Not _CallSessions(_CurrentlyLine).getSessionState() Then
            Return
        End If

        If Not _CallSessions(_CurrentlyLine).getHoldState() Then
            ' api hold the current line
            Dim ret As Integer
            ret = _sdkLib.hold(_CallSessions(_CurrentlyLine).getSessionId())
            ' The SDK returns 0 on success. On failure the session's flags stay untouched, so the
            ' next press tries hold again.
            If ret <> 0 Then
                '0 Sucesso
                add_sip_log("Linha " & _CurrentlyLine.ToString() & ": Falha ao colocar chamada em espera.", 0)
                Return
            End If

            ' Mark hold state 
            _CallSessions(_CurrentlyLine).setHoldState(True)
            _CallSessions(_CurrentlyLine).wn_set_session_state("HOLD")

            add_sip_log("Linha " & _CurrentlyLine.ToString() & ": Em espera", 0)
            ' The resume panel comes to the front, then the keypad image is raised again so the
            ' panel does not cover it.
            pnl_despausar.BringToFront()
            img_key_pad.BringToFront()

        Else
            ' Do unHold
            Dim ret As Integer = _sdkLib.unHold(_CallSessions(_CurrentlyLine).getSessionId())
            If ret <> 0 Then
                ' The call stays on hold.
                _CallSessions(_CurrentlyLine).setHoldState(True)
                _CallSessions(_CurrentlyLine).wn_set_session_state("HOLD")

                add_sip_log("Linha " & _CurrentlyLine.ToString() & ": Falha ao retornar chamada.", 0)
                Return
            End If

            ' Mark unhold state in current line
            _CallSessions(_CurrentlyLine).setHoldState(False)
            ' "UP" is the text state that goes back with a resumed call, the counterpart of "HOLD"
            ' above.
            _CallSessions(_CurrentlyLine).wn_set_session_state("UP")

            ' api set incall state                
            add_sip_log("Linha " & _CurrentlyLine.ToString() & ": Retornada", 0)
            ' The hang-up panel replaces the resume panel, and the keypad image is raised again to
            ' stay on top.
            pnl_desligar.BringToFront()
            img_key_pad.BringToFront()
        End If
    End Sub


    'Change audio devices popup
    Private Sub show_change_hardware_popup()
        ' Slides the audio-device popup in from the right edge of the primary screen. It starts at
        ' width 0, anchored to the bottom of the working area, and grows 10 pixels per step.
        frm_change_audio_devices.Visible = False
        frm_change_audio_devices.Show()
        frm_change_audio_devices.Width = 0
        frm_change_audio_devices.Top = Screen.PrimaryScreen.WorkingArea.Height - frm_change_audio_devices.Height
        frm_change_audio_devices.Left = Screen.PrimaryScreen.WorkingArea.Width - frm_change_audio_devices.Width
        frm_change_audio_devices.Opacity = 20
        Application.DoEvents()
        frm_change_audio_devices.Show()
        frm_change_audio_devices.Visible = True
        ' Each step resets Left to the screen width minus the current width, so the right edge
        ' stays put while the form grows leftward. The last step snaps to FRM_POPUP_WIDTH. Example
        ' with a width of 35: 10, 20, 30, then 35.
        Dim inc As Integer = 10

        Dim frm_width As Integer = Screen.PrimaryScreen.WorkingArea.Width 'pega a largura da tela
        Do Until frm_change_audio_devices.Width >= FRM_POPUP_WIDTH
            If frm_change_audio_devices.Width + inc >= FRM_POPUP_WIDTH Then
                frm_change_audio_devices.Width = FRM_POPUP_WIDTH
                frm_change_audio_devices.Left = frm_width - frm_change_audio_devices.Width
                ' The animation runs on the UI thread; DoEvents repaints between steps and also
                ' lets other queued events run during the loop.
                Application.DoEvents()
            Else
                frm_change_audio_devices.Width = frm_change_audio_devices.Width + inc
                frm_change_audio_devices.Left = frm_width - frm_change_audio_devices.Width
                Application.DoEvents()
            End If
        Loop
        frm_change_audio_devices.Opacity = 100
        Application.DoEvents()
    End Sub


    'exibe um popup 
    Friend Sub display_frm_popup(ByVal src As String, ByVal callerId As String, ByVal line As Integer, ByVal sessionId As Integer)

        ' The caller text is cleaned the same way as in updateCallStatus, so a display name takes
        ' priority over the number.
        Dim new_src As String = clean_caller_id(src, callerId)

        ' While the main window is hidden, no popup slides in. Instead the window is collapsed,
        ' placed at the bottom-right of the work area, shown, and its session timer is started.
        If Me.Visible = False Then
            frm_set_mode("min")
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
            Me.tmr_session.Enabled = True
            Me.Visible = True
        Else
            ' The line and session id are written into labels on the popup, so the popup form
            ' carries them as text.
            frm_popup_call.lbl_sub.Text = new_src
            frm_popup_call.lbl_linha.Text = "Linha " & line.ToString()
            frm_popup_call.lbl_selected_line.Text = line.ToString()
            frm_popup_call.lbl_session_id.Text = sessionId.ToString()
            ' Same slide-in animation as show_change_hardware_popup: start at width 0, grow 10
            ' pixels per step, and keep the right edge at the screen width.
            frm_popup_call.Width = 0

            frm_popup_call.Top = Screen.PrimaryScreen.WorkingArea.Height - frm_popup_call.Height
            frm_popup_call.Left = Screen.PrimaryScreen.WorkingArea.Width - frm_popup_call.Width
            frm_popup_call.Opacity = 20
            Application.DoEvents()
            frm_popup_call.Show()

            frm_popup_call.Visible = True

            Dim inc As Integer = 10

            Dim frm_width As Integer = Screen.PrimaryScreen.WorkingArea.Width 'pega a largura da tela
            Do Until frm_popup_call.Width >= FRM_POPUP_WIDTH
                If frm_popup_call.Width + inc >= FRM_POPUP_WIDTH Then
                    frm_popup_call.Width = FRM_POPUP_WIDTH
                    frm_popup_call.Left = frm_width - frm_popup_call.Width
                    Application.DoEvents()
                Else
                    frm_popup_call.Width = frm_popup_call.Width + inc
                    frm_popup_call.Left = frm_width - frm_popup_call.Width
                    Application.DoEvents()
                End If
            Loop
            frm_popup_call.Opacity = 100
            Application.DoEvents()

        End If
    End Sub

    Friend Sub hide_frm_popup()
        frm_popup_call.Hide()
    End Sub


    Friend Sub SetVideoQuality()
        If _SIPInited = False Then Return
    End Sub


    Private Sub img_header_MouseDown(sender As Object, e As MouseEventArgs) Handles img_header.MouseDown
        ' Saves the cursor's offset from the window's top-left corner in screen coordinates.
        ' Example: Left 100 with the cursor at X 130 gives 30.
        Me.drag_from = True
        Me.mousex_from = Cursor.Position.X - Me.Left
        Me.mousey_from = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub img_header_MouseMove(sender As Object, e As MouseEventArgs) Handles img_header.MouseMove
        If Me.drag_from = True Then
            ' The window moves so that the saved offset stays the same. Continuing the example, a
            ' cursor at X 200 puts Left at 170.
            Me.Top = Cursor.Position.Y - Me.mousey_from
            Me.Left = Cursor.Position.X - Me.mousex_from
        End If
    End Sub

    Private Sub img_header_MouseUp(sender As Object, e As MouseEventArgs) Handles img_header.MouseUp
        Me.drag_from = False
    End Sub


    ''' <summary>
    ''' start_ring_phone enables this timer with a 10 ms interval, so the first ring plays almost at
    ''' once. Setting 5000 here makes later ticks replay the ring every five seconds. Errors, such
    ''' as a bad device number, are swallowed, and the timer keeps trying.
    ''' </summary>
    Private Sub tmr_play_ring_Tick(sender As Object, e As EventArgs) Handles tmr_play_ring.Tick
        Try
            tmr_play_ring.Interval = 5000
            ring_sound.Stop()
            ' The same ring_file is reused, so it is rewound to the start before each Init and
            ' Play.
            ring_file.Position = 0
            ' The stored ring volume is divided by 10; for example, a setting of 7 gives 0.7.
            ring_sound.Volume = My.Settings.audio_device_ring_volume / 10
            ring_sound.DeviceNumber = My.Settings.audio_device_ring

            ring_sound.Init(ring_file)
            ring_sound.Play()
        Catch ex As Exception
        End Try

    End Sub

    Sub start_ring_phone()

        ' When count_active_channels reports an active channel, a looping beep plays instead of
        ' the ring. SF_IS_RINGING and the ring timer are left untouched in that case.
        If count_active_channels() > 0 Then
            My.Computer.Audio.Play(System.AppDomain.CurrentDomain.BaseDirectory + "Beep.wav", AudioPlayMode.BackgroundLoop)
            Return
        End If

        ' SF_IS_RINGING makes repeated calls harmless: the timer starts only once per ring.
        ' Audio.Stop ends any looping beep or dial tone.
        If SF_IS_RINGING = False Then
            SF_IS_RINGING = True
            tmr_play_ring.Interval = 10
            tmr_play_ring.Enabled = True
            My.Computer.Audio.Stop()
        End If

    End Sub

    Sub stop_ring_phone()
        ' Stopping My.Computer.Audio always ends a beep or dial tone, even when no ring was
        ' flagged.
        My.Computer.Audio.Stop()
        If SF_IS_RINGING Then
            SF_IS_RINGING = False
            tmr_play_ring.Enabled = False
            ring_sound.Stop()
        End If
    End Sub


    Sub start_dial_tone()
        Try
            ' The dial tone plays once, and only when the current line's text state is "SELECTED".
            ' A missing session throws and is swallowed.
            If _CallSessions(_CurrentlyLine).wn_get_session_state() = "SELECTED" Then
                My.Computer.Audio.Play(System.AppDomain.CurrentDomain.BaseDirectory + "Line.wav")
            End If
        Catch ex As Exception
        End Try

    End Sub
#Region "BOTOES DE LINHAS"
    ''' <summary>
    ''' Line buttons pass zero-based indexes 0 to 5, while the setLineButton methods take 1 to 6.
    ''' </summary>
    Private Sub btn_line_1_Click(sender As Object, e As EventArgs) Handles btn_line_1.Click
        softphone_seleciona_linha(0, True)
        Return
    End Sub

    Private Sub btn_line_2_Click(sender As Object, e As EventArgs) Handles btn_line_2.Click
        softphone_seleciona_linha(1, True)
        Return
    End Sub

    Private Sub btn_line_3_Click(sender As Object, e As EventArgs) Handles btn_line_3.Click
        softphone_seleciona_linha(2, True)
        Return
    End Sub

    Private Sub btn_line_4_Click(sender As Object, e As EventArgs) Handles btn_line_4.Click
        softphone_seleciona_linha(3, True)
        Return
    End Sub

    Private Sub btn_line_5_Click(sender As Object, e As EventArgs) Handles btn_line_5.Click
        softphone_seleciona_linha(4, True)
        Return
    End Sub

    Private Sub btn_line_6_Click(sender As Object, e As EventArgs) Handles btn_line_6.Click
        softphone_seleciona_linha(5, True)
        Return
    End Sub
#End Region

#Region "BOTOES DA DISCADORA"
    ''' <summary>
    ''' Each keypad button defers to the matching key_pad routine, so mouse clicks and any other
    ''' callers share the same DTMF-or-dial logic.
    ''' </summary>
    Private Sub btn_key_1_Click(sender As Object, e As EventArgs) Handles btn_key_1.Click
        key_pad_1()
        Return
    End Sub

    Private Sub btn_key_2_Click(sender As Object, e As EventArgs) Handles btn_key_2.Click
        key_pad_2()
        Return
    End Sub

    Private Sub btn_key_3_Click(sender As Object, e As EventArgs) Handles btn_key_3.Click
        key_pad_3()
        Return
    End Sub

    Private Sub btn_key_4_Click(sender As Object, e As EventArgs) Handles btn_key_4.Click
        key_pad_4()
    End Sub

    Private Sub btn_key_5_Click(sender As Object, e As EventArgs) Handles btn_key_5.Click
        key_pad_5()
    End Sub

    Private Sub btn_key_6_Click(sender As Object, e As EventArgs) Handles btn_key_6.Click
        key_pad_6()
    End Sub

    Private Sub btn_key_7_Click(sender As Object, e As EventArgs) Handles btn_key_7.Click
        key_pad_7()
    End Sub

    Private Sub btn_key_8_Click(sender As Object, e As EventArgs) Handles btn_key_8.Click
        key_pad_8()
    End Sub

    Private Sub btn_key_9_Click(sender As Object, e As EventArgs) Handles btn_key_9.Click
        key_pad_9()
    End Sub

    Private Sub btn_key_ast_Click(sender As Object, e As EventArgs) Handles btn_key_ast.Click
        key_pad_ast()
    End Sub

    Private Sub btn_key_0_Click(sender As Object, e As EventArgs) Handles btn_key_0.Click
        key_pad_0()
    End Sub

    Private Sub btn_key_sharp_Click(sender As Object, e As EventArgs) Handles btn_key_sharp.Click
        key_pad_sharp()
    End Sub


    Private Sub softphone_clean_display()
        ' clean_display decides whether the next typed digit first clears the display through
        ' softphone_limpar.
        If clean_display = True Then
            Me.softphone_limpar()
        End If

    End Sub

#End Region

#Region "KEY PAD"
    Private Sub key_pad_1()
        Try
            ' AndAlso skips the session lookup until the SDK is initialized. With a live session
            ' on the current line, the key goes out as RFC 2833 DTMF carrying the digit's value;
            ' any error is swallowed.
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 1, 160, True)
            Else
                ' Clearing comes before choosing a free line and appending, so a pending clear
                ' wipes old text before the first new digit lands.
                softphone_clean_display()
                seleciona_linha_livre()
                lbl_display.Text += "1"
                ' Typing a digit is recorded as activity through softphone_idle_time_update.
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_pad_2()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 2, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                lbl_display.Text += "2"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_pad_3()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 3, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                lbl_display.Text += "3"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_pad_4()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 4, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                lbl_display.Text += "4"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_pad_5()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 5, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                lbl_display.Text += "5"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_pad_6()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 6, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                lbl_display.Text += "6"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_pad_7()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 7, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                lbl_display.Text += "7"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_pad_8()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 8, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                lbl_display.Text += "8"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_pad_9()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 9, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                lbl_display.Text += "9"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_pad_ast()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                ' The star key is sent as event code 10.
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 10, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                ' The display gets the literal "*" even though DTMF sends it as 10.
                lbl_display.Text += "*"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub key_pad_0()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 0, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                lbl_display.Text += "0"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub key_pad_sharp()
        Try
            If _SIPInited AndAlso _CallSessions(_CurrentlyLine).getSessionState() Then
                ' The hash key is sent as event code 11.
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 11, 160, True)
            Else
                softphone_clean_display()
                seleciona_linha_livre()
                ' The display gets the literal "#" even though DTMF sends it as 11.
                lbl_display.Text += "#"
                Me.softphone_idle_time_update()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub img_sair_Click(sender As Object, e As EventArgs) Handles img_sair.Click
        ' ShowDialog is modal, so the Focus call runs only after the confirmation dialog closes.
        frm_confirmacao.ShowDialog()
        frm_confirmacao.cmd_minimizar.Focus()
    End Sub

    Private Sub frm_set_mode(ByVal mode As String)
        ' Only the exact string "min" collapses the window; any other value expands it and shows
        ' the main panel.
        If mode = "min" Then
            main_pannel.Visible = False
            Me.Height = FRM_MIN_HEIGHT
        Else
            main_pannel.Visible = True
            Me.Height = FRM_MAX_HEIGHT
        End If
        ' The footer is moved to the new bottom edge after every height change.
        pnl_rodape.Top = Me.Height - pnl_rodape.Height
    End Sub

    Private Sub tmr_form_resize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_form_resize.Tick
        Dim resize_inc As Integer = 20
        ' Height moves 20 pixels per tick toward FRM_SET_HEIGHT. The final step snaps to it, stops
        ' the timer and saves the height. Example: 400 down to 250 goes 380, 360, … 260, then 250.
        If Not Me.Height = FRM_SET_HEIGHT Then
            'check if the window is up
            If Me.Height > FRM_SET_HEIGHT Then
                ' The main panel is hidden as soon as shrinking starts. The growing branch shows
                ' it on its first step.
                main_pannel.Visible = False
                Dim dif As Integer = Me.Height - FRM_SET_HEIGHT
                If dif <= resize_inc Then
                    Me.Height = FRM_SET_HEIGHT
                    Me.tmr_form_resize.Enabled = False
                    ' Only the final height is saved to settings; the heights between steps are
                    ' never stored.
                    My.Settings.app_sf_size = Me.Height
                    My.Settings.Save()
                    lbl_form_size.Text = Me.Height.ToString
                Else
                    Me.Height = Me.Height - resize_inc
                End If

            ElseIf Me.Height < FRM_SET_HEIGHT Then
                'check if the window is down   
                main_pannel.Visible = True
                Dim dif As Integer = FRM_SET_HEIGHT - Me.Height
                If dif <= resize_inc Then
                    Me.Height = FRM_SET_HEIGHT
                    Me.tmr_form_resize.Enabled = False
                    lbl_form_size.Text = Me.Height.ToString
                    My.Settings.app_sf_size = Me.Height
                    My.Settings.Save()
                Else
                    Me.Height = Me.Height + resize_inc
                End If
            End If
            ' After every step the footer is placed 2 pixels lower than frm_set_mode places it.
            pnl_rodape.Top = Me.Height - pnl_rodape.Height + 2
        End If
    End Sub

#Region "not essentials - just for functionality"

    ''' <summary>
    ''' Builds the initials badge from the display name. A blank name gives "L5", one word gives its
    ''' first letter, and more words give the first letters of the first and last words. Empty
    ''' entries are dropped, so extra spaces are ignored. Example: "alpha beta gamma" gives "AG".
    ''' </summary>
    Sub set_name_label()
        Dim s As String = My.Settings.sip_display_name
        Dim re As String = ""
        If s.Trim() = "" Then
            re = "L5"
        Else
            Dim sa As String() = s.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim qtd As Integer = sa.Length
            If qtd = 1 Then
                re = sa(0).Substring(0, 1).ToUpper()
            Else
                re = sa(0).Substring(0, 1).ToUpper() & sa(qtd - 1).Substring(0, 1).ToUpper()
            End If
        End If

        lbl_name.Text = re

    End Sub

#End Region

End Class
