' Windows: mute and volume, video, history, audio mode, device change, the SIP log window, exit/minimize/tray, the
' window itself, and the rules they rest on. PBX on 127.0.0.1:15400 (media 16400), provisioning stand-in on 8120.
Public Class WindowTests
    Implements IDisposable

    ''' <summary>
    ''' The SIP server listens here and takes Port + 1000 for media; each test starts its own server
    ''' on this port and Dispose kills it.
    ''' </summary>
    Private Const Port = 15400
    Private pbx, prov, program As Process
    ''' <summary>
    ''' Writing a count to this file changes the number of audio devices the program reports.
    ''' Dispose deletes it so later tests see the original count.
    ''' </summary>
    Private ReadOnly devicesFile As String = IO.Path.Combine(Bin, "audio_devices.txt")
    ''' <summary>
    ''' The history is read from and written to this per-user file, so tests that check history
    ''' order delete it first to start from an empty list.
    ''' </summary>
    Private ReadOnly historyFile As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "SOFTPHONE", "call_history.txt")

    ''' <summary>
    ''' The My.Forms default instances outlive a test, so each shared window is hidden here;
    ''' otherwise a form left visible by one test would make the next test's Visible checks pass or
    ''' fail wrongly.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(devicesFile)
        OnUi(Sub()
                 StopPhone()
                 For Each f As Form In {SOFTPHONE.My.MyProject.Forms.frm_video, SOFTPHONE.My.MyProject.Forms.frm_sip_log, SOFTPHONE.My.MyProject.Forms.frm_audio_mode, SOFTPHONE.My.MyProject.Forms.frm_change_audio_devices}
                     f.Hide()
                 Next
             End Sub)
        ' A field that a test never assigned is still Nothing when it is passed to Kill.
        For Each p In {pbx, prov, program}
            Kill(p)
        Next
    End Sub

    ' The PBX and the softphone registered on it; setup changes settings.
    Private Sub Start(Optional setup As Action = Nothing)
        pbx = StartPbx(Port, Port + 1000)
        StartPhone(Port, setup)
    End Sub

    Private Sub Dial(number As String)
        Phone.lbl_display.Text = number
        ClickOn(Phone.img_chamar)
        WaitFor(Function() Phone.lbl_message.Text = "Chamada ativa...", "chamada atendida")
    End Sub

    ''' <summary>
    ''' The current call is the session in _CallSessions at the slot _CurrentlyLine points to; the
    ''' video and SDK checks use its session id.
    ''' </summary>
    Private Function Line() As SOFTPHONE.Session
        Return Phone._CallSessions(Phone._CurrentlyLine)
    End Function

    <Fact> Public Sub Mute_and_volumes_reach_the_sdk()
        OnUi(Sub()
                 Start()
                 ClickOn(Phone.img_mic_status)
                 Assert.Same(Phone.img_lib_mic_mute.Image, Phone.img_mic_status.Image)
                 ' Told reports what the SDK was given under that key, so each click must flip the
                 ' flag as well as the icon.
                 Assert.Equal(True, Told("microphone muted"))
                 ClickOn(Phone.img_mic_status)
                 Assert.Same(Phone.img_lib_mic.Image, Phone.img_mic_status.Image)
                 Assert.Equal(False, Told("microphone muted"))

                 ' The Metro track bars move where they are pressed: left end = minimum, right end = maximum.
                 CallPrivate(Phone.trk_microphone, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 3, 5, 0))
                 ' The bar is pressed 3 pixels from its left end, which must give 0, not a step
                 ' below the old value.
                 Assert.Equal(0, Phone._sdkLib.getMicVolume())
                 CallPrivate(Phone.trk_speaker, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, Phone.trk_speaker.Width - 3, 5, 0))
                 Assert.Equal(Phone.trk_speaker.Maximum, Phone._sdkLib.getSpeakerVolume())
                 ' The speaker press must leave the microphone at 0, so the two bars have to drive
                 ' separate SDK volumes.
                 Assert.Equal(0, Phone._sdkLib.getMicVolume())
                 Phone.trk_speaker2.Value = 77
                 ' Setting Value does not count here; only the Scroll handler, called directly, is
                 ' expected to pass 77 on to the SDK.
                 CallPrivate(Phone.trk_speaker2, "OnScroll", EventArgs.Empty)
                 Assert.Equal(77, Phone._sdkLib.getSpeakerVolume())
             End Sub)
    End Sub

    <Fact> Public Sub Video_window_opens_and_video_is_sent()
        OnUi(Sub()
                 Start(Sub() S.enable_video_calls = True)
                 Dial("200")
                 ' The server's answer never offers video, so an "m=video " line in the logged
                 ' messages can only come from the softphone's own INVITE.
                 WaitFor(Function() SippLog(pbx, "messages").Contains("m=video "), "INVITE com vídeo") ' the PBX itself offers no video
                 ClickOn(Phone.img_chamar_video)
                 Dim v = SOFTPHONE.My.MyProject.Forms.frm_video
                 Assert.True(v.Visible)
                 ' The local panel's right and bottom edges match the remote panel's width and
                 ' height, so the preview sits in the bottom-right corner of the remote video.
                 Assert.Equal({v.remoteVideoPanel.Width, v.remoteVideoPanel.Height}, {v.localVideoPanel.Right, v.localVideoPanel.Bottom}) ' the preview in the corner
                 Assert.Equal(True, Told("send video " & Line().getSessionId()))
                 SOFTPHONE.My.MyProject.Forms.frm_video.Hide()
                 ClickOn(Phone.img_video_form)
                 Assert.True(SOFTPHONE.My.MyProject.Forms.frm_video.Visible)
                 ClickOn(Phone.img_desligar)
                 ' Hanging up must hide the video window as well as end the call.
                 Assert.False(SOFTPHONE.My.MyProject.Forms.frm_video.Visible)
             End Sub)
    End Sub

    <Fact> Public Sub History_lists_redials_and_survives_a_restart()
        IO.File.Delete(historyFile)
        OnUi(Sub()
                 Start()
                 ' In WinForms a lower child index means nearer the front, so the comparisons
                 ' below show which panel covers the other.
                 Dim front = Function(p As Control) Phone.main_pannel.Controls.GetChildIndex(p)
                 ClickOn(Phone.img_panel_mode)
                 Assert.True(front(Phone.pnl_call_history) < front(Phone.pnl_keyboard))
                 ClickOn(Phone.img_panel_mode)
                 Assert.True(front(Phone.pnl_keyboard) < front(Phone.pnl_call_history))

                 Dial("200")
                 ClickOn(Phone.img_desligar)
                 Assert.Equal("Chamada Finalizada", Phone.lbl_message.Text)
                 ' After a call the first press of the call button only puts the last number back
                 ' on the display and places no call; the display is then cleared so the redial
                 ' below comes from history.
                 ClickOn(Phone.img_chamar) ' dial again after a call: the last number comes back
                 Assert.Equal("200", Phone.lbl_display.Text)
                 Phone.lbl_display.Text = ""

                 ClickOn(Phone.img_panel_mode)
                 ' Double-clicking the newest history entry must switch the panel back to the
                 ' keypad and dial its number, which makes the second INVITE to 200 counted below.
                 CallPrivate(Phone.Call_history1, "OnDoubleClick", EventArgs.Empty)
                 Assert.Equal("keypad", Phone.main_panel_mode)
                 WaitFor(Function() Phone.lbl_message.Text = "Chamada ativa...", "rediscagem atendida")
                 Assert.Equal(2, Text.RegularExpressions.Regex.Matches(SippLog(pbx), "INVITE sip:200@").Count)
                 ClickOn(Phone.img_desligar)

                 ' Stopping and showing the phone again makes the history load from disk. Both
                 ' calls to 200 must then appear as outgoing, and the third slot must stay hidden.
                 StopPhone()
                 Phone.Show() ' a new softphone reads the history kept on disk
                 For Each h In {Phone.Call_history1, Phone.Call_history2}
                     Assert.True(h.Visible)
                     Assert.Equal("200", h.lbl_subtitulo.Text)
                     Assert.Same(Phone.img_lib_chamada_efetuada.Image, h.img_tipo.Image)
                 Next
                 Assert.False(Phone.Call_history3.Visible)
             End Sub)
    End Sub

    <Fact> Public Sub Audio_mode_picks_the_devices_of_each_call()
        OnUi(Sub()
                 Start(Sub()
                           ' These are the headset devices. Each SDK device number turns out to be
                           ' one below its stored setting: 2 gives recording device 1 and 3 gives
                           ' playout device 2.
                           S.audio_device_mic = 2
                           S.audio_device_speaker = 3
                       End Sub)
                 Phone.mnu_viva_voz.PerformClick()
                 Assert.Equal("Viva-voz", Phone.APP_AUDIO_MODE)
                 Assert.Same(Phone.img_lib_speaker.Image, Phone.img_audio_mode.Image)
                 Phone.mnu_audio_config.PerformClick()
                 Dim f = SOFTPHONE.My.MyProject.Forms.frm_audio_mode
                 Assert.True(f.Visible)
                 ' Index 0 is the system default, so list index n is SDK device n - 1.
                 Assert.Equal(3, f.cbx_audio_mic.Items.Count) ' "Padrão do sistema" and the stand-in's 2 devices
                 f.cbx_audio_mic.SelectedIndex = 2
                 f.cbx_audio_speaker.SelectedIndex = 1
                 ClickOn(f.cmd_ok)
                 Assert.False(f.Visible)
                 ' The dialog saves the combo indexes as they are (mic 2, speaker 1) into the
                 ' speaker-mode settings. During the call below they become recording device 1 and
                 ' playout device 0.
                 Assert.Equal(2, S.audio_device_speaker_mic)
                 Assert.Equal(1, S.audio_device_speaker_speaker)
                 Dial("200")
                 Assert.Equal(1, Told("recording device"))
                 Assert.Equal(0, Told("playout device"))
                 ClickOn(Phone.img_desligar)

                 Phone.mnu_headset.PerformClick()
                 Assert.Same(Phone.img_lib_headset.Image, Phone.img_audio_mode.Image)
                 ' This press only loads the last number, as after any call, so Dial then sets the
                 ' display and places the real call.
                 ClickOn(Phone.img_chamar) ' after a call the first press only loads the last number
                 Dial("200")
                 Assert.Equal(1, Told("recording device"))
                 Assert.Equal(2, Told("playout device"))
                 ClickOn(Phone.img_desligar)
             End Sub)
    End Sub

    <Fact> Public Sub Device_count_change_shows_the_popup_and_refreshes_the_lists()
        OnUi(Sub()
                 Start()
                 Assert.Equal(3, Phone.list_speaker_devices.Count)
                 ' Raising the device count from 2 to 3 must be noticed while the program runs.
                 ' Each list holds the default entry plus the devices, so it grows from 3 to 4.
                 IO.File.WriteAllText(devicesFile, "3")
                 ' The popup is waited on with a limit of 5 because the change only shows up when
                 ' the program next checks the device count.
                 WaitFor(Function() SOFTPHONE.My.MyProject.Forms.frm_change_audio_devices.Visible, "popup de dispositivos", 5)
                 Assert.Equal(4, Phone.list_speaker_devices.Count)
                 Assert.Equal(4, Phone.list_mic_devices.Count)
                 Assert.Equal(4, SOFTPHONE.My.MyProject.Forms.frm_audio_mode.cbx_audio_speaker.Items.Count)
             End Sub)
    End Sub

    <Fact> Public Sub Service_code_opens_the_sip_log()
        OnUi(Sub()
                 Start()
                 ' The service code is typed and ended with Enter. It must open the SIP log and
                 ' clear the display instead of being dialled.
                 Press("#9#33284##" & ChrW(13))
                 Dim log = SOFTPHONE.My.MyProject.Forms.frm_sip_log
                 Assert.True(log.Visible)
                 Assert.Equal("", Phone.lbl_display.Text)
                 ClickOn(Phone.img_chamar)
                 ' With the display now empty, pressing call must only write an info line to the
                 ' log, and it must be the newest entry.
                 Assert.EndsWith("Info: Informe o número", log.lst_log.Items(log.lst_log.Items.Count - 1).ToString())
             End Sub)
    End Sub

    ' Exit itself (cmd_sair: unregister, then End) would end this test process: see Menu_exit_unregisters_and_ends.
    <Fact> Public Sub Exit_dialog_cancels_or_hides_to_the_tray()
        OnUi(Sub()
                 Start()
                 Dim confirm = SOFTPHONE.My.MyProject.Forms.frm_confirmacao
                 ' PerformClick blocks while the confirmation dialog is modal, so the click on its
                 ' button is queued first for WhileModal to run while the dialog is up.
                 WhileModal(Sub() ClickOn(confirm.cmd_cancelar))
                 Phone.mnu_sair.PerformClick()
                 Assert.True(Phone.Visible)
                 ' Cancel must leave the phone registered as well as visible.
                 Assert.True(Phone._SIPLogined)

                 WhileModal(Sub() ClickOn(confirm.cmd_minimizar))
                 Phone.mnu_sair.PerformClick()
                 Assert.False(Phone.Visible)
                 ' Hiding to the tray stops the session timer, and reopening from the tray menu
                 ' must start it again.
                 Assert.False(Phone.tmr_session.Enabled)
                 Assert.True(Phone.tray.Visible)
                 Phone.mnu_abrir.PerformClick()
                 Assert.True(Phone.Visible)
                 Assert.True(Phone.tmr_session.Enabled)
             End Sub)
    End Sub

    ' Exit to its end, by mouse in a program run on its own: img_menu opens the menu, its Sair the dialog, and the
    ' dialog's Sair unregisters (REGISTER with Expires: 0) and ends the program.
    <Fact> Public Sub Menu_exit_unregisters_and_ends()
        pbx = StartPbx(Port, Port + 1000)
        UseAccount(Port)
        ' These credentials are the ones the REGISTER is sent with; the separate program is
        ' started only after the settings are written.
        S.sip_username = "12$1001" : S.sip_password = "senha1001"
        prov = StartProvisioning(8120, "1.0")
        program = RunProgram()
        WaitFor(Function() SippLog(pbx).Contains("REGISTER"), "o registro", 30)
        Thread.Sleep(1000)
        ' xdotool drives the real mouse at offsets from the matched window: first the menu icon,
        ' then its exit item, and then the dialog's exit button. Each step fails the test if its
        ' window is never found.
        Assert.True(Xdo("search --sync --onlyvisible --name ""^Softphone ValsaNia$"" mousemove --window %1 285 85 click 1 sleep 1 mousemove_relative 60 144 click 1"), "o menu")
        Assert.True(Xdo("search --sync --onlyvisible --name ^Sair$ mousemove --window %1 70 118 click 1"), "a pergunta")
        ' The program must end on its own within 10 seconds; the unregister is then looked for in
        ' the server's message log.
        Assert.True(program.WaitForExit(10000), "o programa não terminou")
        WaitFor(Function() SippLog(pbx, "messages").Contains("Expires: 0"), "REGISTER com Expires: 0")
    End Sub

    <Fact> Public Sub Window_size_position_and_on_top_are_kept()
        OnUi(Sub()
                 Start()
                 Dim full = Phone.Height
                 ClickOn(Phone.img_key_pad)
                 ' The resize is animated by a timer, so the new height is read only after the
                 ' timer has stopped.
                 Assert.True(Phone.tmr_form_resize.Enabled) ' animated, not at once
                 WaitFor(Function() Not Phone.tmr_form_resize.Enabled, "compactar")
                 Dim compact = Phone.Height
                 Assert.True(compact < full)
                 ' The compact height is saved at once, so a restarted phone opens at that height.
                 Assert.Equal(compact, S.app_sf_size)
                 Assert.False(Phone.main_pannel.Visible)
                 Phone.mnu_aways_on_top.PerformClick()
                 Assert.True(Phone.TopMost)
                 Assert.True(S.app_aways_on_top)

                 StopPhone()
                 Phone.Show() ' a new softphone opens compact and on top
                 Assert.Equal(compact, Phone.Height)
                 Assert.True(Phone.TopMost)
                 ' Double-clicking the header toggles size; from compact it must grow back to the
                 ' full height and save that height.
                 CallPrivate(Phone.img_header, "OnDoubleClick", EventArgs.Empty)
                 WaitFor(Function() Not Phone.tmr_form_resize.Enabled, "expandir")
                 Assert.Equal(full, Phone.Height)
                 Assert.Equal(full, S.app_sf_size)
                 Phone.mnu_aways_on_top.PerformClick()
                 Assert.False(Phone.TopMost)
                 Assert.False(S.app_aways_on_top)

                 Dim at = Phone.Location
                 ' The drag moves the window by the cursor's own movement, not by the mouse-event
                 ' offsets: 400,300 to 430,320 must shift Location by 30,20.
                 Cursor.Position = New Drawing.Point(400, 300)
                 CallPrivate(Phone.img_header, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                 Cursor.Position = New Drawing.Point(430, 320)
                 CallPrivate(Phone.img_header, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 35, 25, 0))
                 CallPrivate(Phone.img_header, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 35, 25, 0))
                 Assert.Equal(at + New Drawing.Size(30, 20), Phone.Location)
             End Sub)
    End Sub

    <Theory>
    <InlineData("(11) 9876-5432", "1198765432")>
    <InlineData("*12#3 a", "123")>
    <InlineData("", "")>
    Public Sub Pasted_text_keeps_only_digits(text As String, expected As String)
        ' Only digits survive, so '*', '#', spaces, brackets and dashes are all dropped, and empty
        ' text stays empty.
        OnUi(Sub() Assert.Equal(expected, Phone.limpa_string_clip_board(text)))
    End Sub

    <Theory>
    <InlineData("  ", "L5")>
    <InlineData("maria", "M")>
    <InlineData("ana  maria silva", "AS")>
    Public Sub Name_label_shows_the_initials(name As String, expected As String)
        OnUi(Sub()
                 ' The settings are reset so that only the display name affects the label.
                 S.Reset()
                 S.sip_display_name = name
                 ' The expected values show the rule: one word gives its first letter, and several
                 ' words give the first and last initials even with double spaces ("ana  maria
                 ' silva" gives "AS"). Blank text gives "L5".
                 Phone.set_name_label()
                 Assert.Equal(expected, Phone.lbl_name.Text)
             End Sub)
    End Sub

    <Theory>
    <InlineData(26, 9, False)>
    <InlineData(25, 13, False)>
    <InlineData(20, 13, False)>
    <InlineData(19, 18, True)>
    Public Sub Display_font_shrinks_with_the_number(length As Integer, size As Integer, bold As Boolean)
        OnUi(Sub()
                 ' The rows pin the boundaries: up to 19 digits shows bold size 18, 20 to 25 shows
                 ' size 13, and 26 shows size 9, both not bold.
                 Phone.lbl_display.Text = New String("9"c, length)
                 Assert.Equal(CSng(size), Phone.lbl_display.Font.Size)
                 Assert.Equal(bold, Phone.lbl_display.Font.Bold)
             End Sub)
    End Sub

    <Fact> Public Sub History_keeps_the_newest_20_first()
        IO.File.Delete(historyFile)
        OnUi(Sub()
                 Dim types = {"EFETUADA", "ATENDIDA", "PERDIDA"}
                 For i = 1 To 21
                     ' types(i Mod 3) makes i = 21 EFETUADA, i = 19 ATENDIDA and i = 2 PERDIDA.
                     ' Adding 21 calls to a list capped at 20 drops n1, the oldest.
                     SOFTPHONE.mod_softphone.add_call_history(types(i Mod 3), "n" & i, CStr(i))
                 Next
                 Dim lines = SOFTPHONE.mod_softphone.call_history_lines()
                 Assert.Equal(20, lines.Length)
                 Assert.StartsWith("EFETUADA" & vbTab & "n21" & vbTab & "21" & vbTab, lines(0))
                 Assert.StartsWith("PERDIDA" & vbTab & "n2" & vbTab & "2" & vbTab, lines(19))
                 Assert.Equal("21", Phone.Call_history1.lbl_subtitulo.Text)
                 Assert.Equal("2", Phone.Call_history20.lbl_subtitulo.Text)
                 ' Slot 3 holds call 19, which was ATENDIDA, so it shows the received icon. Slot
                 ' 20 holds call 2, which was PERDIDA, so it shows the missed icon.
                 Assert.Same(Phone.img_lib_chamada_recebida.Image, Phone.Call_history3.img_tipo.Image)
                 Assert.Same(Phone.img_lib_chamada_perdida.Image, Phone.Call_history20.img_tipo.Image)
             End Sub)
    End Sub
End Class
