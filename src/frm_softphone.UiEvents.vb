' Turns the softphone window's clicks, hovers, slider moves, key presses, menu choices and timer
' ticks into calls on the SIP SDK object _sdkLib or on form routines such as softphone_chamar,
' softphone_atender and softphone_seleciona_linha. The handlers share form-level state:
' _CallSessions and _CurrentlyLine for calls, _SIPInited as a guard before any SDK call, and flags
' such as CALL_CONFERENCE, APP_AUDIO_MODE and main_panel_mode that each click reads and flips.
' Window height moves between two limits computed by set_moviment_limits, and the handlers only
' set the target FRM_SET_HEIGHT before handing the animation to tmr_form_resize. Conference setup
' and teardown, DTMF sending, clipboard pasting and a polling timer that watches audio device
' counts also live here.
Imports System.Runtime.InteropServices
Imports System.Timers

Imports MetroFramework

Imports System.Text
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports SOFTPHONE.PortSIP


Partial Public Class frm_softphone
    Inherits System.Windows.Forms.Form

    ''Sub para verfificar as dimensões para mover o formulário
    Private Sub set_moviment_limits()
        ' The width is fixed first, and the two height limits are then read from the footer's
        ' design position.
        Me.Width = 300
        ' The maximum height is the footer's bottom edge minus 1, so the whole footer fits. For
        ' example, with pnl_rodape.Top = 500 and Height = 40, FRM_MAX_HEIGHT = 539.
        FRM_MAX_HEIGHT = pnl_rodape.Top + pnl_rodape.Height - 1
        ' The minimum height keeps the form just below img_botton_display plus room for the
        ' footer. With Top = 150 and a 40-pixel footer it is 187.
        FRM_MIN_HEIGHT = img_botton_display.Top + pnl_rodape.Height - 3
        ' The footer is re-anchored to the current bottom only after both limits are computed,
        ' because they read pnl_rodape.Top at its design position. Moving it first would change
        ' FRM_MAX_HEIGHT.
        pnl_rodape.Top = Me.Height - pnl_rodape.Height + 1
        ''Verificar altura no lauch
        If My.Settings.app_sf_size = FRM_MIN_HEIGHT Then
            frm_set_mode("min")
        Else
            ' Any saved height other than the exact minimum opens the form expanded. This includes
            ' a default value, or a value saved before the layout changed.
            frm_set_mode("max")
        End If
    End Sub
    ''https://msdn.microsoft.com/library/system.windows.forms.imagelist.imagesize(v=vs.100).aspx

    ''Sub para maximizar e minimizar o teclado
    Private Sub img_key_pad_Click(sender As Object, e As EventArgs) Handles img_key_pad.Click
        ' This is an exact equality test. While the form is at any other height, including partway
        ' through an animation, the click targets the minimum height.
        If Me.Height = FRM_MIN_HEIGHT Then
            FRM_SET_HEIGHT = FRM_MAX_HEIGHT
        Else
            FRM_SET_HEIGHT = FRM_MIN_HEIGHT
        End If
        ' The resize itself is done by the timer, which moves the height toward FRM_SET_HEIGHT.
        tmr_form_resize.Enabled = True
    End Sub
    ''Sub pre chamar o formulario de video
    Private Sub img_chamar_video_Click(sender As Object, e As EventArgs) Handles img_chamar_video.Click
        ' The video window is shown before sending starts. Unlike the two img_video_form buttons,
        ' this button also starts sending video.
        frm_video.Show()
        softphone_enviar_video()
    End Sub


    ''Sub para mostrar o menu ao clicar com o botão direito
    Private Sub img_menu_MouseUp(sender As Object, e As MouseEventArgs) Handles img_menu.MouseUp
        ' This runs on MouseUp with no check of e.Button, so releasing any mouse button opens the
        ' menu. e.Location is relative to img_menu, so the menu appears where the pointer was.
        MainMenu.Show(img_menu, e.Location)
    End Sub
    ''Sub para esconder o softphone na bandeja do sitema
    Private Sub img_minimizar_Click(sender As Object, e As EventArgs) Handles img_minimizar.Click
        ' The form is only minimized here. tray_Click and tray_MouseDoubleClick bring it back with
        ' Me.Show.
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''Sub para alterar o volume do microphone
    Private Sub trk_microphone_Scroll(sender As Object, e As ScrollEventArgs) Handles trk_microphone.Scroll
        ' Until the SDK is initialized, the slider keeps its position but nothing is sent to
        ' _sdkLib.
        If _SIPInited = False Then
            Return
        End If

        _sdkLib.setMicVolume(trk_microphone.Value)
    End Sub
    'SUB PARA ALTERAR O VOLUME DOS ALTO FALANTES
    Private Sub trk_speaker_Scroll(sender As Object, e As ScrollEventArgs) Handles trk_speaker.Scroll
        If _SIPInited = False Then
            Return
        End If

        ' trk_speaker and trk_speaker2 both set the same SDK speaker volume, and neither one moves
        ' the other slider.
        _sdkLib.setSpeakerVolume(trk_speaker.Value)
        ''As vezes o miscrophone volta para o nivel mais alto
        _sdkLib.setMicVolume(trk_microphone.Value)
    End Sub
    Private Sub img_chamar_Click(sender As Object, e As EventArgs) Handles img_chamar.Click
        ' softphone_chamar is also the path used by the call-history double-click handlers, which
        ' fill lbl_display before calling it.
        softphone_chamar()
    End Sub


    Private Sub img_atender_Click(sender As Object, e As EventArgs) Handles img_atender.Click
        ''SOFTPHONE_ATENDER
        softphone_atender()
    End Sub

    Private Sub img_rejeitar_Click(sender As Object, e As EventArgs) Handles img_rejeitar.Click
        softphone_rejeitar()

    End Sub
    Private Sub img_desligar_Click(sender As Object, e As EventArgs) Handles img_desligar.Click
        softphone_desligar()
    End Sub
    ''' <summary>
    ''' img_pausa, img_play and img_lib_pause_on all route to softphone_espera, so hold and resume
    ''' share one routine.
    ''' </summary>
    Private Sub img_pausa_Click(sender As Object, e As EventArgs) Handles img_pausa.Click
        softphone_espera()
    End Sub
    Private Sub img_video_form_Click(sender As Object, e As EventArgs) Handles img_video_form.Click
        ' This only shows the video window and starts no video, unlike img_chamar_video_Click.
        frm_video.Show()
    End Sub
    Private Sub img_transfer_Click(sender As Object, e As EventArgs) Handles img_transfer.Click
        ' img_transfer and img_transfer2 both start the same transfer routine.
        softphone_start_transfer()
    End Sub
    Private Sub img_header_Click(sender As Object, e As EventArgs) Handles img_header.Click

    End Sub
    Private Sub img_video_form2_Click(sender As Object, e As EventArgs) Handles img_video_form2.Click
        frm_video.Show()
    End Sub
    Private Sub img_transfer2_Click(sender As Object, e As EventArgs) Handles img_transfer2.Click
        softphone_start_transfer()
    End Sub
    Private Sub img_play_Click(sender As Object, e As EventArgs) Handles img_play.Click
        softphone_espera()
    End Sub
    Private Sub img_desligar2_Click(sender As Object, e As EventArgs) Handles img_desligar2.Click
        softphone_desligar()
    End Sub
    Private Sub img_key_pad_MouseLeave(sender As Object, e As EventArgs) Handles img_key_pad.MouseLeave
        ' The hover handlers swap in pictures held by the img_lib_* controls. Each MouseEnter sets
        ' an _over image, and the matching MouseLeave puts the normal one back.
        img_key_pad.Image = img_lib_keypad.Image
    End Sub
    Private Sub img_chamar_video_MouseLeave(sender As Object, e As EventArgs) Handles img_chamar_video.MouseLeave
        img_chamar_video.Image = img_lib_camera.Image
    End Sub
    Private Sub img_chamar_MouseLeave(sender As Object, e As EventArgs) Handles img_chamar.MouseLeave
        ' The call button rests on the answer image, and the reject button reuses the hang-up
        ' images.
        img_chamar.Image = img_lib_atender.Image
    End Sub
    Private Sub img_rejeitar_MouseLeave(sender As Object, e As EventArgs) Handles img_rejeitar.MouseLeave
        img_rejeitar.Image = img_lib_desligar.Image
    End Sub
    Private Sub img_atender_MouseLeave(sender As Object, e As EventArgs) Handles img_atender.MouseLeave

    End Sub
    Private Sub img_desligar_MouseEnter(sender As Object, e As EventArgs) Handles img_desligar.MouseEnter
        img_desligar.Image = img_lib_desligar_over.Image
    End Sub
    Private Sub img_desligar_MouseLeave(sender As Object, e As EventArgs) Handles img_desligar.MouseLeave
        img_desligar.Image = img_lib_desligar.Image
    End Sub
    Private Sub img_key_pad_MouseEnter(sender As Object, e As EventArgs) Handles img_key_pad.MouseEnter
        img_key_pad.Image = img_lib_keypad_over.Image
    End Sub
    Private Sub img_chamar_video_MouseEnter(sender As Object, e As EventArgs) Handles img_chamar_video.MouseEnter
        img_chamar_video.Image = img_lib_camera_over.Image
    End Sub
    Private Sub img_chamar_MouseEnter(sender As Object, e As EventArgs) Handles img_chamar.MouseEnter
        img_chamar.Image = img_lib_atender_over.Image
    End Sub
    Private Sub img_rejeitar_MouseEnter(sender As Object, e As EventArgs) Handles img_rejeitar.MouseEnter
        img_rejeitar.Image = img_lib_desligar_over.Image
    End Sub
    Private Sub img_atender_MouseEnter(sender As Object, e As EventArgs) Handles img_atender.MouseEnter

    End Sub
    Private Sub img_video_form_MouseEnter(sender As Object, e As EventArgs) Handles img_video_form.MouseEnter
        img_video_form.Image = img_lib_camera_over.Image
    End Sub
    Private Sub img_video_form_MouseLeave(sender As Object, e As EventArgs) Handles img_video_form.MouseLeave
        img_video_form.Image = img_lib_camera.Image
    End Sub
    Private Sub img_transfer_MouseEnter(sender As Object, e As EventArgs) Handles img_transfer.MouseEnter
        img_transfer.Image = img_lib_transfer_over.Image
    End Sub
    Private Sub img_transfer_MouseLeave(sender As Object, e As EventArgs) Handles img_transfer.MouseLeave
        img_transfer.Image = img_lib_transfer.Image
    End Sub
    Private Sub img_pausa_MouseEnter(sender As Object, e As EventArgs) Handles img_pausa.MouseEnter
        img_pausa.Image = img_lib_pause_over.Image
    End Sub
    Private Sub img_pausa_MouseLeave(sender As Object, e As EventArgs) Handles img_pausa.MouseLeave
        img_pausa.Image = img_lib_pause.Image
    End Sub
    Private Sub img_desligar2_MouseEnter(sender As Object, e As EventArgs) Handles img_desligar2.MouseEnter
        img_desligar2.Image = img_lib_desligar_over.Image
    End Sub
    Private Sub img_desligar2_MouseLeave(sender As Object, e As EventArgs) Handles img_desligar2.MouseLeave
        img_desligar2.Image = img_lib_desligar.Image
    End Sub
    Private Sub img_video_form2_MouseEnter(sender As Object, e As EventArgs) Handles img_video_form2.MouseEnter
        img_video_form2.Image = img_lib_camera_over.Image
    End Sub
    Private Sub img_video_form2_MouseLeave(sender As Object, e As EventArgs) Handles img_video_form2.MouseLeave
        img_video_form2.Image = img_lib_camera.Image
    End Sub
    Private Sub img_transfer2_MouseEnter(sender As Object, e As EventArgs) Handles img_transfer2.MouseEnter
        img_transfer2.Image = img_lib_transfer_over.Image
    End Sub
    Private Sub img_transfer2_MouseLeave(sender As Object, e As EventArgs) Handles img_transfer2.MouseLeave
        img_transfer2.Image = img_lib_transfer.Image
    End Sub
    Private Sub img_play_MouseEnter(sender As Object, e As EventArgs) Handles img_play.MouseEnter

    End Sub
    Private Sub img_play_MouseLeave(sender As Object, e As EventArgs) Handles img_play.MouseLeave

    End Sub

    ''SUB PARA MUDAR TAMANHO DA FONTE DO DISPLAY
    Public Sub update_display_font_size()
        ''3 TAMANHOS
        '''#1 - 18 
        ''#2 - 13
        '#3 - 9

        Dim disp_length As Integer = lbl_display.Text.Length
        ' Font.Size is a Single, and storing it in an Integer rounds it. The three sizes set below
        ' are whole numbers, so the comparison with new_font_size stays exact.
        Dim disp_font_size As Integer = lbl_display.Font.Size
        ''Font size Normal= 18

        ''Font Size Middle = 13

        Dim new_font_size As Integer

        ' Up to 19 characters gives 18 pt bold, 20 to 25 gives 13 pt regular, and 26 or more gives
        ' 9 pt regular. For example, a 22-character number gets 13 pt.
        If disp_length <= 19 Then
            new_font_size = 18
        Else

            If disp_length <= 25 Then
                new_font_size = 13
            Else
                new_font_size = 9
            End If


        End If

        ' A new Font is built only when the size band changes, so typing a digit inside the same
        ' band allocates nothing.
        If Not disp_font_size = new_font_size Then


            If new_font_size = 18 Then
                lbl_display.Font = New Font("Microsoft Sans Serif", new_font_size, FontStyle.Bold)

            Else

                lbl_display.Font = New Font("Microsoft Sans Serif", new_font_size, FontStyle.Regular)
            End If
        End If

    End Sub
    Private Sub lbl_display_TextChanged(sender As Object, e As EventArgs) Handles lbl_display.TextChanged

        ' This also runs when code sets the text, such as paste, history dial and backspace, so
        ' every path that changes the display resizes the font.
        update_display_font_size()

    End Sub
    Private Sub trk_speaker2_Scroll(sender As Object, e As EventArgs) Handles trk_speaker2.Scroll
        If _SIPInited = False Then
            Return
        End If

        _sdkLib.setSpeakerVolume(trk_speaker2.Value)
        ''As vezes o miscrophone volta para o nivel mais alto
        _sdkLib.setMicVolume(trk_microphone.Value)
    End Sub
    Private Sub img_atender_2_Click(sender As Object, e As EventArgs) Handles img_atender_2.Click
        softphone_atender()
    End Sub
    ' ''SUB PARA COLOAR EM ESPERA
    Private Sub img_play_2_Click(sender As Object, e As EventArgs) Handles img_lib_pause_on.Click
        ' The handler name refers to img_play_2, but it is bound to img_lib_pause_on.Click.
        softphone_espera()
    End Sub
    Private Sub tray_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles tray.MouseDoubleClick
        ' Both tray handlers do the same three steps. A NotifyIcon double click also raises Click,
        ' but each step only sets a value, so repeating them gives the same result.
        Me.Show()
        ' tmr_session is re-enabled whenever the window is restored from the tray.
        tmr_session.Enabled = True
        mnuSoftphone.Visible = False
    End Sub

    ''Sub a ser disparada para abrir a caixa de dialogo
    Private Sub tray_Click(sender As Object, e As EventArgs) Handles tray.Click
        Me.Show()
        tmr_session.Enabled = True
        mnuSoftphone.Visible = False
    End Sub
    Private Sub img_btn_config_Click(sender As Object, e As EventArgs) Handles img_btn_config.Click
        frm_basic_settings.Show()

    End Sub

#Region "ROTINAS PARA CHECAR STATUS DAS LINHAS AO CLICAR SOBRE OS BOTOES DAS LINHAS"
    'SUB PARA TROCAR PARA LINHA ESPECIFICA
    Private Sub img_linha_1_Click(sender As Object, e As EventArgs) Handles img_linha_1.Click
        ' softphone_seleciona_linha takes a zero-based line, so button 1 passes 0.
        ' select_ative_channel maps session slot i to i - 1 the same way.
        softphone_seleciona_linha(0, True)

    End Sub
    Private Sub img_linha_2_Click(sender As Object, e As EventArgs) Handles img_linha_2.Click

        softphone_seleciona_linha(1, True)

    End Sub
    Private Sub img_linha_3_Click(sender As Object, e As EventArgs) Handles img_linha_3.Click
        softphone_seleciona_linha(2, True)

    End Sub
    Private Sub img_linha_4_Click(sender As Object, e As EventArgs) Handles img_linha_4.Click
        softphone_seleciona_linha(3, True)

    End Sub
    Private Sub img_linha_5_Click(sender As Object, e As EventArgs) Handles img_linha_5.Click
        softphone_seleciona_linha(4, True)

    End Sub
    Private Sub img_linha_6_Click(sender As Object, e As EventArgs) Handles img_linha_6.Click
        softphone_seleciona_linha(5, True)

    End Sub
#End Region

    Private Sub img_btn_config_MouseEnter(sender As Object, e As EventArgs) Handles img_btn_config.MouseEnter
        img_btn_config.Image = img_lib_btn_config_over.Image
    End Sub

    Private Sub img_btn_config_MouseLeave(sender As Object, e As EventArgs) Handles img_btn_config.MouseLeave
        img_btn_config.Image = img_lib_btn_config.Image
    End Sub

    Private Sub img_mic_status_Click(sender As Object, e As EventArgs) Handles img_mic_status.Click
        softphone_mute(True, False)
    End Sub

#Region "ROTINAS DE MUDANÇA DE PANELS"
    Public Sub change_main_panel_mode(ByVal startup As Boolean)
        ' The startup path always forces keypad mode and moves pnl_call_history to 0,0. Both
        ' panels then overlap, so a later switch is only a z-order change.
        If startup = True Then
            ''ao abrir o softphone, mostrar sempre o keyboard
            main_panel_mode = "keypad"
            img_panel_mode.Image = img_lib_panel_mode_clock.Image
            pnl_call_history.Left = 0
            pnl_call_history.Top = 0
            pnl_keyboard.BringToFront()
            ' pnl_volume is brought forward after every switch so it stays above whichever main
            ' panel is now in front.
            pnl_volume.BringToFront()

        Else ''' Se for um click
            ' Any value other than "keypad", including an unset one, switches to the keypad.
            If main_panel_mode = "keypad" Then
                'ir para chamadas
                main_panel_mode = "history"
                ' The icon shows the mode a click would switch to. In history mode it shows the
                ' keypad, and in keypad mode the clock.
                img_panel_mode.Image = img_lib_panel_mode_keypad.Image
                pnl_call_history.BringToFront()
                pnl_volume.BringToFront()
            Else
                '' ir para teclado
                main_panel_mode = "keypad"
                img_panel_mode.Image = img_lib_panel_mode_clock.Image
                pnl_keyboard.BringToFront()
                pnl_volume.BringToFront()
            End If
        End If

    End Sub
    Private Sub img_panel_mode_Click(sender As Object, e As EventArgs) Handles img_panel_mode.Click
        change_main_panel_mode(False)
    End Sub
#End Region

#Region "Chamar numero por double click"
    Private Sub Call_history1_DoubleClick(sender As Object, e As EventArgs) Handles Call_history1.DoubleClick
        ' Setting the text first fires lbl_display_TextChanged, which resizes the font. The panel
        ' toggle then returns to the keypad, since a double click is only possible while history
        ' is in front.
        lbl_display.Text = Call_history1.lbl_subtitulo.Text
        change_main_panel_mode(False)
        ' The call is placed only after the display holds the history number. All 20 history
        ' handlers follow this same three-step order.
        softphone_chamar()
    End Sub
    Private Sub Call_history2_DoubleClick(sender As Object, e As EventArgs) Handles Call_history2.DoubleClick
        lbl_display.Text = Call_history2.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history3_DoubleClick(sender As Object, e As EventArgs) Handles Call_history3.DoubleClick
        lbl_display.Text = Call_history3.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history4_DoubleClick(sender As Object, e As EventArgs) Handles Call_history4.DoubleClick
        lbl_display.Text = Call_history4.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history5_DoubleClick(sender As Object, e As EventArgs) Handles Call_history5.DoubleClick
        lbl_display.Text = Call_history5.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history6_DoubleClick(sender As Object, e As EventArgs) Handles Call_history6.DoubleClick
        lbl_display.Text = Call_history6.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history7_DoubleClick(sender As Object, e As EventArgs) Handles Call_history7.DoubleClick
        lbl_display.Text = Call_history7.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history8_DoubleClick(sender As Object, e As EventArgs) Handles Call_history8.DoubleClick
        lbl_display.Text = Call_history8.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history9_DoubleClick(sender As Object, e As EventArgs) Handles Call_history9.DoubleClick
        lbl_display.Text = Call_history9.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history10_DoubleClick(sender As Object, e As EventArgs) Handles Call_history10.DoubleClick
        lbl_display.Text = Call_history10.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history11_DoubleClick(sender As Object, e As EventArgs) Handles Call_history11.DoubleClick
        lbl_display.Text = Call_history11.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history12_DoubleClick(sender As Object, e As EventArgs) Handles Call_history12.DoubleClick
        lbl_display.Text = Call_history12.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history13_DoubleClick(sender As Object, e As EventArgs) Handles Call_history13.DoubleClick
        lbl_display.Text = Call_history13.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history14_DoubleClick(sender As Object, e As EventArgs) Handles Call_history14.DoubleClick
        lbl_display.Text = Call_history14.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history15_DoubleClick(sender As Object, e As EventArgs) Handles Call_history15.DoubleClick
        lbl_display.Text = Call_history15.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history16_DoubleClick(sender As Object, e As EventArgs) Handles Call_history16.DoubleClick
        lbl_display.Text = Call_history16.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history17_DoubleClick(sender As Object, e As EventArgs) Handles Call_history17.DoubleClick
        lbl_display.Text = Call_history17.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history18_DoubleClick(sender As Object, e As EventArgs) Handles Call_history18.DoubleClick
        lbl_display.Text = Call_history18.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history19_DoubleClick(sender As Object, e As EventArgs) Handles Call_history19.DoubleClick
        lbl_display.Text = Call_history19.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
    Private Sub Call_history20_DoubleClick(sender As Object, e As EventArgs) Handles Call_history20.DoubleClick
        lbl_display.Text = Call_history20.lbl_subtitulo.Text
        change_main_panel_mode(False)
        softphone_chamar()
    End Sub
#End Region


    Private Sub img_conferencia_Click(sender As Object, e As EventArgs) Handles img_conferencia.Click
    End Sub
    Private Sub img_conferencia_MouseEnter(sender As Object, e As EventArgs) Handles img_conferencia.MouseEnter
        img_conferencia.Image = img_lib_conference_over.Image
    End Sub
    Private Sub img_conferencia_MouseLeave(sender As Object, e As EventArgs) Handles img_conferencia.MouseLeave
        img_conferencia.Image = img_lib_conference.Image
    End Sub
    Private Sub img_conferencia_2_MouseEnter(sender As Object, e As EventArgs) Handles img_conferencia_2.MouseEnter
        img_conferencia_2.Image = img_lib_conference_over.Image
    End Sub
    Private Sub img_conferencia_2_MouseLeave(sender As Object, e As EventArgs) Handles img_conferencia_2.MouseLeave
        img_conferencia_2.Image = img_lib_conference.Image
    End Sub
    Private Sub img_call_conference_Click(sender As Object, e As EventArgs) Handles img_call_conference.Click
        If CALL_CONFERENCE = False Then
            ' The icon is switched on before the attempt. cria_conferencia turns it back off if
            ' creation fails.
            img_call_conference.Image = img_lib_callconference_on.Image


            cria_conferencia()
        Else
            ' The flag is cleared before teardown, and finaliza_conferencia clears it again.
            CALL_CONFERENCE = False
            img_call_conference.Image = img_lib_callconference_off.Image
            finaliza_conferencia()
        End If
    End Sub
    Public Sub cria_conferencia()
        ' CIF is the starting value, but Case Else picks VGA, so an unrecognized or empty setting
        ' gives VGA.
        Dim videoResolutions As VIDEO_RESOLUTION = VIDEO_RESOLUTION.VIDEO_CIF
        Dim returnValue As Integer

        Select Case My.Settings.video_resolution
            Case "QCIF"
                videoResolutions = VIDEO_RESOLUTION.VIDEO_QCIF
            Case "CIF"
                videoResolutions = VIDEO_RESOLUTION.VIDEO_CIF
            Case "VGA"
                videoResolutions = VIDEO_RESOLUTION.VIDEO_VGA
            Case "SVGA"
                videoResolutions = VIDEO_RESOLUTION.VIDEO_SVGA
            Case "XVGA"
                videoResolutions = VIDEO_RESOLUTION.VIDEO_XVGA
            Case "720P"
                videoResolutions = VIDEO_RESOLUTION.VIDEO_720P
            Case "QVGA"
                videoResolutions = VIDEO_RESOLUTION.VIDEO_QVGA
            Case Else
                videoResolutions = VIDEO_RESOLUTION.VIDEO_VGA
        End Select

        ''CRIAR PARA AGORA APENAS UM PARA 5

        returnValue = _sdkLib.createConference(frm_video.remoteVideoPanel.Handle, videoResolutions, False)

        ' A non-zero return from createConference counts as failure, and the flag and icon are
        ' rolled back to the off state.
        If Not returnValue = 0 Then


            add_sip_log("Falha ao criar conferencia", 0)
            CALL_CONFERENCE = False
            img_call_conference.Image = img_lib_callconference_off.Image


        Else

            add_sip_log("Conferencia criada com sucesso.", 0)


            CALL_CONFERENCE = True


            ' Only session slots 1 to 5 are checked, and each one whose getSessionState is True is
            ' passed to joinConference.
            For index As Integer = 1 To 5
                If _CallSessions(index).getSessionState Then
                    ' Add the call to conference
                    joinConference(index)

                End If

            Next

            ' The local preview is turned off once the conference is running.
            _sdkLib.displayLocalVideo(False)

        End If




    End Sub

    Public Sub finaliza_conferencia()
        Dim err_code As Integer

        'colocando linhas em hold
        For i As Integer = 1 To 5
            ' Each active session not already on hold is held before the conference is destroyed.
            If _CallSessions(i).getSessionState Then
                If _CallSessions(i).getHoldState = False Then

                    err_code = _sdkLib.hold(_CallSessions(i).getSessionId)
                    If err_code = 0 Then
                        ' The hold and "HOLD" state are recorded only when the SDK returns 0, so a
                        ' failed hold leaves the session marked as not held.
                        _CallSessions(i).setHoldState(True)
                        _CallSessions(i).wn_set_session_state("HOLD")
                    End If
                End If
            End If

        Next

        ' The conference is destroyed whatever the hold results were, and this return value is not
        ' checked.
        _sdkLib.destroyConference()
        add_sip_log("Conferencia Finalizada", 0)
        CALL_CONFERENCE = False


        _sdkLib.displayLocalVideo(False)

    End Sub

    Public Sub select_ative_channel()

        ''Selecionando a primeria linha 

        For i As Integer = 1 To 5
            ' This selects the first slot from 1 to 5 that is both active and on hold. For
            ' example, with slots 2 and 4 held, it calls softphone_seleciona_linha(1). If none
            ' match, nothing is selected.
            If _CallSessions(i).getSessionState Then
                If _CallSessions(i).getHoldState Then
                    softphone_seleciona_linha(i - 1, True)
                    Exit For

                End If

            End If

        Next
    End Sub

    Public Sub send_dtmf(ByVal codigo As String)

        ' Digits map to codes 0 to 9, "*" to 10 and "#" to 11. All are sent as RFC 2833 events on
        ' the current line's session, with 160 and True as the last two arguments. Any other
        ' string sends nothing.
        Select Case codigo

            Case "1"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 1, 160, True)

            Case "2"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 2, 160, True)

            Case "3"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 3, 160, True)

            Case "4"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 4, 160, True)

            Case "5"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 5, 160, True)

            Case "6"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 6, 160, True)
            Case "7"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 7, 160, True)

            Case "8"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 8, 160, True)

            Case "9"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 9, 160, True)

            Case "0"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 0, 160, True)

            Case "*"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 10, 160, True)

            Case "#"
                _sdkLib.sendDtmf(_CallSessions(_CurrentlyLine).getSessionId(), DTMF_METHOD.DTMF_RFC2833, 11, 160, True)

        End Select

    End Sub

    Private Sub img_header_DoubleClick(sender As Object, e As EventArgs) Handles img_header.DoubleClick
        ''Sub para maximizar e minimizar o teclado
        If Me.Height = FRM_MIN_HEIGHT Then
            ' This repeats img_key_pad_Click, so double-clicking the header also folds or unfolds
            ' the keypad.
            FRM_SET_HEIGHT = FRM_MAX_HEIGHT
        Else
            FRM_SET_HEIGHT = FRM_MIN_HEIGHT
        End If
        tmr_form_resize.Enabled = True
    End Sub
    Public Sub set_audio_mode()
        If APP_AUDIO_MODE = "Headset" Then
            ' The settings hold 1-based device numbers and the SDK receives them minus 1, so
            ' setting 1 becomes device 0. Headset mode uses the audio_device_mic/speaker pair, and
            ' every other mode uses the audio_device_speaker_* pair.
            _sdkLib.setAudioDeviceId(My.Settings.audio_device_mic - 1, My.Settings.audio_device_speaker - 1)
        Else

            _sdkLib.setAudioDeviceId(My.Settings.audio_device_speaker_mic - 1, My.Settings.audio_device_speaker_speaker - 1)

        End If
    End Sub


    Private Sub img_audio_mode_MouseUp(sender As Object, e As MouseEventArgs) Handles img_audio_mode.MouseUp
        ' The audio-mode menu opens at the pointer position on any button release, like the main
        ' menu.
        audioModeMenu.Show(img_audio_mode, e.Location)
    End Sub

    Private Sub tmr_hardware_monitor_Tick(sender As Object, e As EventArgs) Handles tmr_hardware_monitor.Tick

        ' The timer works in two states. After a change it shows the popup and waits 5 s. On the
        ' next tick it hides frm_change_audio_devices, returns to 1 s and skips the device check.
        If show_change_hardware_form = True Then
            tmr_hardware_monitor.Interval = 1000
            show_change_hardware_form = False
            frm_change_audio_devices.Hide()
        Else
            ' Only device counts are compared, so swapping one device for another of the same
            ' count is not detected.
            Dim play_dev_num As Integer = _sdkLib.getNumOfPlayoutDevices()

            ''mudando o intervalo para 5 segundos

            If Not play_dev_num = total_speaker_devices Then

                ' Playout count is checked first. The recording count is read only when the
                ' playout count matched.
                tmr_hardware_monitor.Interval = 5000
                update_device_list()
                show_change_hardware_form = True

                frm_audio_mode.update_audio_devices()
                frm_settings.update_audio_devices()
                frm_basic_settings.update_audio_devices()

                show_change_hardware_popup()
            Else

                ' In this branch the popup is shown before the three forms refresh their device
                ' lists, which is the reverse of the playout branch.
                Dim recording_dev_num As Integer = _sdkLib.getNumOfRecordingDevices()

                If Not recording_dev_num = total_mic_devices Then

                    tmr_hardware_monitor.Interval = 5000
                    update_device_list()
                    show_change_hardware_form = True
                    show_change_hardware_popup()
                    frm_audio_mode.update_audio_devices()
                    frm_settings.update_audio_devices()
                    frm_basic_settings.update_audio_devices()

                End If
            End If


        End If


    End Sub

    ''TRATANDO LIMPEZA DA AREA DE TRANSFERENCIA

    Private Sub frm_softphone_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' The test is for Control alone, so Ctrl+Shift+V or Ctrl+Alt+V does not paste.
        If e.Modifiers = Keys.Control Then


            If e.KeyCode = Keys.V Then


                Dim buffer_data As String
                buffer_data = System.Windows.Forms.Clipboard.GetText
                ' A paste replaces the whole display with only its digits. For example, "(11)
                ' 2345-6789" becomes "1123456789".
                buffer_data = limpa_string_clip_board(buffer_data)
                lbl_display.Text = buffer_data
            End If

        End If


    End Sub
    ''' <summary>
    ''' Each character is kept only if IsNumeric accepts it, so "*", "#", "+", spaces and separators
    ''' are dropped. An empty input returns an empty string.
    ''' </summary>
    Public Function limpa_string_clip_board(ByVal value As String) As String

        Dim sb As New StringBuilder()

        ' For an empty string the loop runs zero times.
        For i As Integer = 0 To value.Length - 1

            If IsNumeric(value.Chars(i)) Then
                sb.Append(value.Chars(i))
            End If

        Next

        Return sb.ToString()
    End Function

#Region "IMPLEMETAÇÃO DE BOTÃO DE BACKSPACE"
    ''funçao para lpa display
    Private Sub img_backspace_Click(sender As Object, e As EventArgs) Handles img_backspace.Click

        ''Apagar os numeros apenas se a chamada tiver sido nao iniciada
        ''TRANCAR BOTOES DE LIMPAR DISPLAY AO CORRER DE UMA LIGAÇÃO
        If (_CallSessions(_CurrentlyLine).getSessionState = False) Then
            ' The backspace works only while the current line has no active session, so digits
            ' cannot be erased during a call.
            Dim actual_number As String
            actual_number = lbl_display.Text
            ' An empty display is left alone, which avoids Substring with a negative length.
            If actual_number.Length > 0 Then
                ''Removendo base de digito do objeto
                actual_number = actual_number.Substring(0, (actual_number.Length - 1))
                ' Writing the shortened text fires TextChanged, so the font can grow back as the
                ' number gets shorter.
                lbl_display.Text = actual_number
            End If
        End If

    End Sub
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The Finally block makes sure the base Dispose runs even if disposing components
            ' throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "MENUS"
    Private Sub mnu_config_Click(sender As Object, e As EventArgs) Handles mnu_config.Click
        ' The menu item reuses the settings button handler, so both open frm_basic_settings.
        img_btn_config_Click(sender, e)
    End Sub

    ' Do-not-disturb reaches the SDK through call_settings.
    Private Sub mnu_dnd_Click(sender As Object, e As EventArgs) Handles mnu_dnd.Click
        APP_DND = Not APP_DND
        lbl_dnd.Visible = APP_DND
        ' The label and the menu image both mirror the new APP_DND value, so they cannot show
        ' different states.
        mnu_dnd.Image = If(APP_DND, img_lib_menu_item_on.Image, img_lib_menu_item_off.Image)
        call_settings()
    End Sub

    Private Sub mnu_aa_Click(sender As Object, e As EventArgs) Handles mnu_aa.Click
        ' Auto-answer only changes the flag and its indicators, with no SDK call here.
        APP_AUTO_ANSWER = Not APP_AUTO_ANSWER
        lbl_aa.Visible = APP_AUTO_ANSWER
        mnu_aa.Image = If(APP_AUTO_ANSWER, img_lib_menu_item_on.Image, img_lib_menu_item_off.Image)
    End Sub

    ' Any text other than "Transferir" makes frm_transfer's OK set call forwarding.
    Private Sub mnucwf_Click(sender As Object, e As EventArgs) Handles mnucwf.Click
        frm_transfer.lbl_acao.Text = "Desviar"
        ' ShowDialog blocks until frm_transfer closes.
        frm_transfer.ShowDialog()
    End Sub

    Private Sub mnu_aways_on_top_Click(sender As Object, e As EventArgs) Handles mnu_aways_on_top.Click
        ' TopMost is read after aways_on_top has run, so the saved value is the state the form
        ' actually ended up in.
        aways_on_top(Not Me.TopMost)
        My.Settings.app_aways_on_top = Me.TopMost
        My.Settings.Save()
    End Sub

    ' sf_check_update returns False when a newer version exists.
    Private Sub mnu_update_Click(sender As Object, e As EventArgs) Handles mnu_update.Click
        If Not sf_check_update() Then frm_sf_update.Show()
    End Sub

    Private Sub mnu_sair_Click(sender As Object, e As EventArgs) Handles mnu_sair.Click, mnu_tray_sair.Click
        ' Both exit menu items go through img_sair_Click, so there is one shutdown path.
        img_sair_Click(sender, e)
    End Sub

    Private Sub mnu_headset_Click(sender As Object, e As EventArgs) Handles mnu_headset.Click
        ' Neither audio-mode menu handler calls set_audio_mode. The device switch takes effect
        ' only when that routine next runs.
        APP_AUDIO_MODE = "Headset"
        img_audio_mode.Image = img_lib_headset.Image
    End Sub

    ' Any mode other than "Headset" makes set_audio_mode use the speakerphone devices.
    Private Sub mnu_viva_voz_Click(sender As Object, e As EventArgs) Handles mnu_viva_voz.Click
        APP_AUDIO_MODE = "Viva-voz"
        img_audio_mode.Image = img_lib_speaker.Image
    End Sub

    Private Sub mnu_audio_config_Click(sender As Object, e As EventArgs) Handles mnu_audio_config.Click
        ' This opens frm_audio_mode without a modal wait.
        frm_audio_mode.Show()
    End Sub

    Private Sub mnu_abrir_Click(sender As Object, e As EventArgs) Handles mnu_abrir.Click
        ' Opening from the menu reuses tray_Click, so it also re-enables tmr_session and hides
        ' mnuSoftphone.
        tray_Click(sender, e)
    End Sub
#End Region
End Class
