''' <summary>
''' A settings window that moves the softphone's stored configuration between My.Settings and its
''' controls. On Load it fills the fixed combo lists and the device lists taken from frm_softphone,
''' then load_sip_settings copies stored values into the controls, so the lists must be filled
''' before values are selected. Saving writes the controls back, persists them, hides the window and
''' has frm_softphone update its name label, deregister and restart. Dragging the header image moves
''' the window through three fields shared by the mouse handlers, and the reset button writes
''' defaults and ends the application.
''' </summary>
Public Class frm_settings


    ''' <summary>
    ''' Adds the drop-shadow window class style to whatever the base form requests; Windows reads
    ''' these parameters only when the window handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            Const CS_DROPSHADOW As Integer = &H20000
            ' The Or keeps every class style bit the base already set and only turns on the shadow
            ' bit.
            cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            Return cp
        End Get
    End Property


    ''' <summary>
    ''' Drag state shared by the three header mouse handlers: the flag is set on MouseDown and
    ''' cleared on MouseUp, and the offsets hold the cursor's screen position minus the form's
    ''' top-left corner.
    ''' </summary>
    Private drag_from As Boolean
    Private mousex_from As Integer
    Private mousey_from As Integer


    Private Sub img_header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseDown
        drag_from = True
        ' Example: the cursor is at X=500 and Left=300, so the offset is 200; when the cursor
        ' moves to 550, MouseMove sets Left to 350, and the grabbed point stays under the cursor.
        mousex_from = Cursor.Position.X - Me.Left
        mousey_from = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub img_header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseMove
        ' MouseMove also fires when no button is held, so the flag limits moving to the time
        ' between MouseDown and MouseUp.
        If drag_from = True Then
            Me.Top = Cursor.Position.Y - mousey_from
            Me.Left = Cursor.Position.X - mousex_from
        End If
    End Sub
    Private Sub img_header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseUp
        drag_from = False
    End Sub


    Private Sub load_sip_settings()
        txt_sip_authname.Text = My.Settings.sip_auth_name
        txt_sip_displayname.Text = My.Settings.sip_display_name
        txt_sip_domain.Text = My.Settings.sip_domain
        txt_sip_password.Text = My.Settings.sip_password
        txt_sip_port.Text = My.Settings.sip_port.ToString
        txt_sip_server.Text = My.Settings.sip_server
        txt_sip_username.Text = My.Settings.sip_username
        txt_stun_port.Text = My.Settings.stun_port.ToString
        txt_stun_server.Text = My.Settings.stun_server
        ' These Text assignments run after frm_settings_Load has already picked indexes for these
        ' two combos, so the stored text set here is the last thing to touch them.
        cbx_transport_type.Text = My.Settings.sip_transport_type
        cbx_srtp.Text = My.Settings.sip_srtp

        ' SelectedIndex throws if the stored index is not below the item count, for example a
        ' stored 3 when only two devices are listed. Because all four lines share one Try, the
        ' first failure skips the lines after it, and those combos keep their earlier selection.
        Try
            cbx_audio_mic.SelectedIndex = My.Settings.audio_device_mic
            cbx_audio_speaker.SelectedIndex = My.Settings.audio_device_speaker
            cbx_video_camera.SelectedIndex = My.Settings.video_device_camera
            cbx_audio_ring.SelectedIndex = My.Settings.audio_device_ring
        Catch ex As Exception

        End Try

        ' An empty stored path is shown as the default from get_audio_record_path, but only in the
        ' text box; it reaches My.Settings only if the user saves.
        If My.Settings.record_call_path = "" Then
            txt_record_call_path.Text = get_audio_record_path()
        Else
            txt_record_call_path.Text = My.Settings.record_call_path
        End If

        ' A frame rate below 5 is raised to 5 and saved at once, before the track bar below is
        ' assigned. A TrackBar throws when Value falls outside its Minimum..Maximum range.
        If My.Settings.record_frame_rate < 5 Then
            My.Settings.record_frame_rate = 5
            My.Settings.Save()
        End If

        chk_sip_register.Checked = My.Settings.sip_register

        chk_audio_aec.Checked = My.Settings.audio_aec
        chk_audio_agc.Checked = My.Settings.audio_agc
        chk_audio_ans.Checked = My.Settings.audio_ans
        chk_audio_gcn.Checked = My.Settings.audio_cgn
        chk_audio_vad.Checked = My.Settings.audio_vad

        chk_disable_dsp.Checked = My.Settings.disable_dsp

        chk_audiocodec_pcmu.Checked = My.Settings.audiocodec_pcmu
        chk_audiocodec_pcma.Checked = My.Settings.audiocodec_pcma
        chk_audiocodec_g729.Checked = My.Settings.audiocodec_g729
        chk_audiocodec_opus.Checked = My.Settings.audiocodec_opus
        chk_audiocodec_ilbc.Checked = My.Settings.audiocodec_ilbc
        chk_audiocodec_gsm.Checked = My.Settings.audiocodec_gsm
        chk_audiocodec_amr.Checked = My.Settings.audiocodec_amr
        chk_audiocodec_g722.Checked = My.Settings.audiocodec_g722
        chk_audiocodec_g7221.Checked = My.Settings.audiocodec_g7221
        chk_audiocodec_speex.Checked = My.Settings.audiocodec_speex

        chk_videocodec_h263.Checked = My.Settings.videocodec_h263
        chk_videocodec_h2631998.Checked = My.Settings.videocodec_h2631998
        chk_videocodec_h264.Checked = My.Settings.videocodec_h264
        chk_videocodec_vp8.Checked = My.Settings.videocodec_vp8

        chk_enable_video_calls.Checked = My.Settings.enable_video_calls
        chk_auto_answer_video.Checked = My.Settings.auto_answer_video

        cbx_video_resolution.Text = My.Settings.video_resolution

        chk_record_call.Checked = My.Settings.record_call

        trk_record_frame_rate.Value = My.Settings.record_frame_rate
        trk_record_video_quality.Value = My.Settings.record_quality
        trk_record_bit_rate.Value = My.Settings.video_record_bit_rate

        trk_record_tamanho.Value = My.Settings.video_record_size


        ' The labels use the same unit suffixes as the Scroll handlers, so their text looks the
        ' same before and after the user drags a bar.
        lbl_bit_rate.Text = My.Settings.video_record_bit_rate & "Mb/s"
        lbl_frame_rate.Text = My.Settings.record_frame_rate & " fps"
        lbl_quality_valor.Text = My.Settings.record_quality & "%"
        lbl_video_size.Text = My.Settings.video_record_size & "%"

        txt_transfer_code.Text = My.Settings.transfer_code

    End Sub
    ''' <summary>
    ''' Reverses load_sip_settings, control by control, and saves at the end. Port text goes through
    ''' Val, which reads only a leading number: "5060abc" gives 5060, and empty or non-numeric text
    ''' gives 0.
    ''' </summary>
    Private Sub save_sip_settings()


        My.Settings.sip_auth_name = txt_sip_authname.Text
        My.Settings.sip_display_name = txt_sip_displayname.Text
        My.Settings.sip_domain = txt_sip_domain.Text
        My.Settings.sip_password = txt_sip_password.Text
        My.Settings.sip_port = Val(txt_sip_port.Text)
        My.Settings.sip_server = txt_sip_server.Text
        My.Settings.sip_username = txt_sip_username.Text
        My.Settings.stun_port = Val(txt_stun_port.Text)
        My.Settings.stun_server = txt_stun_server.Text
        My.Settings.sip_transport_type = cbx_transport_type.Text
        My.Settings.sip_srtp = cbx_srtp.Text

        ' SelectedIndex is -1 when nothing is selected, such as an empty device list or an index
        ' that failed to apply on load, and that -1 is then stored as is.
        My.Settings.audio_device_mic = cbx_audio_mic.SelectedIndex
        My.Settings.audio_device_speaker = cbx_audio_speaker.SelectedIndex
        My.Settings.video_device_camera = cbx_video_camera.SelectedIndex
        My.Settings.audio_device_ring = cbx_audio_ring.SelectedIndex

        My.Settings.sip_register = chk_sip_register.Checked


        My.Settings.audio_aec = chk_audio_aec.Checked
        My.Settings.audio_agc = chk_audio_agc.Checked
        My.Settings.audio_ans = chk_audio_ans.Checked
        My.Settings.audio_cgn = chk_audio_gcn.Checked
        My.Settings.audio_vad = chk_audio_vad.Checked

        My.Settings.disable_dsp = chk_disable_dsp.Checked

        My.Settings.audiocodec_pcmu = chk_audiocodec_pcmu.Checked
        My.Settings.audiocodec_pcma = chk_audiocodec_pcma.Checked
        My.Settings.audiocodec_g729 = chk_audiocodec_g729.Checked
        My.Settings.audiocodec_opus = chk_audiocodec_opus.Checked
        My.Settings.audiocodec_ilbc = chk_audiocodec_ilbc.Checked
        My.Settings.audiocodec_gsm = chk_audiocodec_gsm.Checked
        My.Settings.audiocodec_amr = chk_audiocodec_amr.Checked
        My.Settings.audiocodec_g722 = chk_audiocodec_g722.Checked
        My.Settings.audiocodec_g7221 = chk_audiocodec_g7221.Checked
        My.Settings.audiocodec_speex = chk_audiocodec_speex.Checked

        My.Settings.videocodec_h263 = chk_videocodec_h263.Checked
        My.Settings.videocodec_h2631998 = chk_videocodec_h2631998.Checked
        My.Settings.videocodec_h264 = chk_videocodec_h264.Checked
        My.Settings.videocodec_vp8 = chk_videocodec_vp8.Checked

        My.Settings.enable_video_calls = chk_enable_video_calls.Checked
        My.Settings.auto_answer_video = chk_auto_answer_video.Checked

        My.Settings.video_resolution = cbx_video_resolution.Text

        My.Settings.video_record_bit_rate = trk_record_bit_rate.Value
        My.Settings.video_record_size = trk_record_tamanho.Value
        My.Settings.video_record_size = trk_record_tamanho.Value

        My.Settings.record_call = chk_record_call.Checked
        My.Settings.record_call_path = txt_record_call_path.Text

        My.Settings.record_frame_rate = trk_record_frame_rate.Value
        My.Settings.record_quality = trk_record_video_quality.Value

        My.Settings.transfer_code = txt_transfer_code.Text

        ' Writes the values to the user's settings file; without this the assignments above would
        ' last only until the application exits.
        My.Settings.Save()

    End Sub
    ''' <summary>
    ''' Public so it can be called from outside this form. Besides the values this form shows, it
    ''' also resets settings the form never displays, such as screen recording, the callbox fields,
    ''' the LDAP options and the debug flag, and it saves them all at once.
    ''' </summary>
    Public Sub reset_sip_settings()


        My.Settings.sip_auth_name = ""
        My.Settings.sip_display_name = ""
        My.Settings.sip_domain = ""
        My.Settings.sip_password = ""
        My.Settings.sip_port = 5060
        My.Settings.sip_server = ""
        My.Settings.sip_username = ""
        My.Settings.stun_port = 0
        My.Settings.stun_server = ""
        My.Settings.sip_transport_type = "UDP"
        My.Settings.sip_srtp = "none"

        My.Settings.audio_device_mic = 0
        My.Settings.audio_device_speaker = 0
        My.Settings.video_device_camera = 0

        My.Settings.sip_register = True


        My.Settings.audio_aec = False
        My.Settings.audio_agc = False
        My.Settings.audio_ans = False
        My.Settings.audio_cgn = False
        My.Settings.audio_vad = False

        My.Settings.disable_dsp = False

        My.Settings.audiocodec_pcmu = True
        My.Settings.audiocodec_pcma = True
        My.Settings.audiocodec_g729 = True
        My.Settings.audiocodec_opus = True
        My.Settings.audiocodec_ilbc = True
        My.Settings.audiocodec_gsm = True
        My.Settings.audiocodec_amr = True
        My.Settings.audiocodec_g722 = True
        My.Settings.audiocodec_g7221 = True
        My.Settings.audiocodec_speex = True

        My.Settings.videocodec_h263 = True
        My.Settings.videocodec_h2631998 = True
        My.Settings.videocodec_h264 = True
        My.Settings.videocodec_vp8 = True

        My.Settings.enable_video_calls = False
        My.Settings.auto_answer_video = False

        My.Settings.video_resolution = ""

        My.Settings.record_call = False
        My.Settings.record_screen = False
        ' The default recording folders come from get_audio_record_path and get_video_record_path
        ' rather than an empty string, so a reset leaves a usable path.
        My.Settings.record_call_path = get_audio_record_path()
        My.Settings.record_screen_path = get_video_record_path()

        My.Settings.cti_callbox = False
        My.Settings.callbox_ws = ""
        My.Settings.callbox_ws_key = ""

        My.Settings.record_frame_rate = 5
        My.Settings.record_quality = 10
        My.Settings.video_record_bit_rate = 48
        My.Settings.video_record_format = "FLV"
        My.Settings.video_record_size = 100

        My.Settings.ldap_enable = False
        My.Settings.ldap_sip_settings = False
        My.Settings.ldap_sip_settings_field = ""
        My.Settings.ldap_agent_settings = False
        My.Settings.ldap_agent_settings_field = ""
        My.Settings.ldap_agent_auto_login = False

        My.Settings.geral_debug = False

        My.Settings.Save()

    End Sub


    ''' <summary>
    ''' Resets and then stops the process with End, which skips form closing events; the defaults
    ''' are read on the next start.
    ''' </summary>
    Private Sub cmd_clean_all_Click(sender As System.Object, e As System.EventArgs) Handles cmd_clean_all.Click
        reset_sip_settings()
        End
    End Sub
    ''' <summary>
    ''' Hides without saving. Load runs only once for a form instance, so unsaved edits stay in the
    ''' controls when the same instance is shown again.
    ''' </summary>
    Private Sub cmdCancelSettings_Click(sender As Object, e As System.EventArgs) Handles cmdCancelSettings.Click
        Me.Hide()
    End Sub
    Private Sub cmdSaveSettings_Click(sender As Object, e As System.EventArgs) Handles cmdSaveSettings.Click


        ' Saving must come first, because the frm_softphone calls below re-register using the
        ' values just written; it deregisters before it restarts.
        save_sip_settings()

        Me.Hide()

        frm_softphone.set_name_label()
        frm_softphone.deRegisterFromServer()
        frm_softphone.restartFromServer()
        frm_softphone.Show()

    End Sub


    ''' <summary>
    ''' Public so the device combos can be rebuilt from frm_softphone's current lists. Clearing
    ''' first keeps items from being duplicated on repeated calls. Each selection has its own Try,
    ''' so an out-of-range index for one device does not block the others.
    ''' </summary>
    Public Sub update_audio_devices()

        cbx_audio_mic.Items.Clear()
        cbx_audio_speaker.Items.Clear()
        cbx_audio_ring.Items.Clear()

        For Each list_mic_devices As String In frm_softphone.list_mic_devices
            cbx_audio_mic.Items.Add(list_mic_devices)
        Next
        For Each list_speaker_devices As String In frm_softphone.list_speaker_devices
            cbx_audio_speaker.Items.Add(list_speaker_devices)
        Next

        ' The ring combo is filled from list_ring_device, not from the speaker list, even though
        ' the loop variable name matches the speaker loop.
        For Each list_speaker_devices As String In frm_softphone.list_ring_device
            cbx_audio_ring.Items.Add(list_speaker_devices)
        Next

        Try
            cbx_audio_speaker.SelectedIndex = My.Settings.audio_device_speaker
        Catch ex As Exception

        End Try


        Try
            cbx_audio_mic.SelectedIndex = My.Settings.audio_device_mic
        Catch ex As Exception

        End Try

        Try
            cbx_audio_ring.SelectedIndex = My.Settings.audio_device_ring
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The combo lists are filled before load_sip_settings runs. The index and text selections
    ''' there need those items to be present already.
    ''' </summary>
    Private Sub frm_settings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Clearing first means items are not duplicated if Load runs again. The camera list is
        ' filled further down, not in update_audio_devices.
        cbx_transport_type.Items.Clear()
        cbx_srtp.Items.Clear()
        cbx_video_resolution.Items.Clear()
        cbx_video_camera.Items.Clear()

        update_audio_devices()



        cbx_transport_type.Items.Add("UDP")
        cbx_transport_type.Items.Add("TLS")
        cbx_transport_type.Items.Add("TCP")
        cbx_transport_type.Items.Add("PERS")

        'Load transport type DDL.
        If My.Settings.sip_transport_type = "" Then
            ' An empty or unknown transport falls back to index 0, which is "UDP", the same value
            ' reset_sip_settings stores.
            cbx_transport_type.SelectedIndex = 0
        Else
            Select Case My.Settings.sip_transport_type
                Case "UDP"
                    cbx_transport_type.SelectedIndex = 0
                Case "TLS"
                    cbx_transport_type.SelectedIndex = 1
                Case "TCP"
                    cbx_transport_type.SelectedIndex = 2
                Case "PERS"
                    cbx_transport_type.SelectedIndex = 3
                Case Else
                    cbx_transport_type.SelectedIndex = 0
            End Select

        End If


        cbx_srtp.Items.Add("None")
        cbx_srtp.Items.Add("Prefer")
        cbx_srtp.Items.Add("Force")

        ' Preselecting "None" gives the combo a selection even when no Case below matches, since
        ' this Select has no Case Else. Under the default binary text comparison, the lowercase
        ' "none" written by reset_sip_settings matches no Case and so stays at index 0.
        cbx_srtp.SelectedIndex = 0

        'Load SDRTP DDL.
        If My.Settings.sip_srtp = "" Then
            cbx_srtp.SelectedIndex = 0
        Else
            Select Case My.Settings.sip_srtp
                Case "None"
                    cbx_srtp.SelectedIndex = 0
                Case "Prefer"
                    cbx_srtp.SelectedIndex = 1
                Case "Force"
                    cbx_srtp.SelectedIndex = 2
            End Select

        End If


        cbx_video_resolution.Items.Add("QCIF")
        cbx_video_resolution.Items.Add("CIF")
        cbx_video_resolution.Items.Add("VGA")
        cbx_video_resolution.Items.Add("SVGA")
        cbx_video_resolution.Items.Add("XVGA")
        cbx_video_resolution.Items.Add("720P")
        cbx_video_resolution.Items.Add("QVGA")

        'Load video resolution DDL.
        If My.Settings.video_resolution = "" Then
            ' Both an empty and an unrecognised resolution select index 5, which is "720P";
            ' reset_sip_settings stores an empty resolution, so after a reset the form shows 720P.
            cbx_video_resolution.SelectedIndex = 5
        Else
            Select Case My.Settings.video_resolution
                Case "QCIF"
                    cbx_video_resolution.SelectedIndex = 0
                Case "CIF"
                    cbx_video_resolution.SelectedIndex = 1
                Case "VGA"
                    cbx_video_resolution.SelectedIndex = 2
                Case "SVGA"
                    cbx_video_resolution.SelectedIndex = 3
                Case "XVGA"
                    cbx_video_resolution.SelectedIndex = 4
                Case "720P"
                    cbx_video_resolution.SelectedIndex = 5
                Case "QVGA"
                    cbx_video_resolution.SelectedIndex = 6
                Case Else
                    cbx_video_resolution.SelectedIndex = 5
            End Select

        End If


        ' The camera list comes from frm_softphone like the audio lists. Its stored index is
        ' applied in its own Try, so a camera that has since been removed leaves the combo with no
        ' selection.
        For Each list_camera_devices As String In frm_softphone.list_camera_devices
            cbx_video_camera.Items.Add(list_camera_devices)
        Next

        Try
            cbx_video_camera.SelectedIndex = My.Settings.video_device_camera
        Catch ex As Exception

        End Try


        load_sip_settings()

    End Sub

    Private Sub cmd_open_folder_tela_Click(sender As System.Object, e As System.EventArgs)
        fdl_browser.ShowDialog()
    End Sub
    Private Sub cmd_open_folder_audio_Click(sender As System.Object, e As System.EventArgs) Handles cmd_open_folder_audio.Click
        ' The text box changes only when the dialog returns OK; cancelling keeps the current path.
        If fdl_browser.ShowDialog() = DialogResult.OK Then
            txt_record_call_path.Text = fdl_browser.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Updates the label while the bar moves, with the same "%" format load_sip_settings uses. The
    ''' value is stored only when the user saves.
    ''' </summary>
    Private Sub trk_record_video_quality_Scroll(sender As System.Object, e As System.EventArgs) Handles trk_record_video_quality.Scroll
        lbl_quality_valor.Text = trk_record_video_quality.Value & "%"
    End Sub
    Private Sub trk_record_frame_rate_Scroll(sender As System.Object, e As System.EventArgs) Handles trk_record_frame_rate.Scroll
        lbl_frame_rate.Text = trk_record_frame_rate.Value & " fps"
    End Sub
    Private Sub cmd_testar_ldap_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub trk_record_tamanho_Scroll(sender As System.Object, e As System.EventArgs) Handles trk_record_tamanho.Scroll
        lbl_video_size.Text = trk_record_tamanho.Value & "%"
    End Sub
    Private Sub trk_record_bit_rate_Scroll(sender As System.Object, e As System.EventArgs) Handles trk_record_bit_rate.Scroll
        lbl_bit_rate.Text = trk_record_bit_rate.Value & "Mb/s"
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' Closes the window the same way as Cancel: the form is hidden and nothing is saved.
    ''' </summary>
    Private Sub img_sair_Click(sender As System.Object, e As System.EventArgs) Handles img_sair.Click
        Me.Hide()
    End Sub
End Class
