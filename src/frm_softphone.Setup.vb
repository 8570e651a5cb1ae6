Imports System.Threading
Imports System.Security.Permissions
Imports System.Text
Imports SOFTPHONE.PortSIP
Imports NAudio.Wave
Imports System.Net
Imports System.IO


Partial Public Class frm_softphone
    Inherits System.Windows.Forms.Form
    Implements PortSIP.SIPCallbackEvents

    ''' <summary>
    ''' The array holds indices 0 to 6, but every loop here runs 1 to 6; slot 0 is never read in
    ''' this file.
    ''' </summary>
    Friend _CallSessions(MAX_LINES) As Session ' lines

    Dim SESSION_COUNTER As Double = 0
    Public SF_IS_RINGING As Boolean = False
    Public SF_DIAL_TONE As Boolean = False
    Public FORCE_UNHOLD As Boolean = False
    Friend _SIPInited As Boolean = False ' Is the SDK is initialized
    Friend _SIPLogined As Boolean = False ' Is register to sip server is succeed
    Friend _CurrentlyLine As Integer = 1 ' The current line session


    ''' <summary>
    ''' The debug setting is read once when the form is constructed, so later changes to it do not
    ''' affect this instance.
    ''' </summary>
    Public show_log_form As Boolean = My.Settings.geral_debug
    Private tmr_blink_state_hold As Integer = 0
    Private tmr_blink_way_hold As Boolean = True

    Private multi_tenancy As Boolean = True
    Private multi_tenancy_account_separator As String = "$"

    Private img_line_blink_state_incoming As Boolean = False
    Public main_panel_mode As String = "keypad"

    Dim FRM_MAX_HEIGHT As Integer = 394
    Dim FRM_MIN_HEIGHT As Integer = 170
    Dim FRM_MAX_WIDTH As Integer = 269
    Dim FRM_SET_HEIGHT As Integer = FRM_MAX_HEIGHT

    ''' <summary>
    ''' Reading frm_popup_call here creates that form's default instance during field
    ''' initialization, which runs before InitializeComponent.
    ''' </summary>
    Dim FRM_POPUP_HEIGHT As Integer = frm_popup_call.Height
    Dim FRM_POPUP_WIDTH As Integer = frm_popup_call.Width

    Dim clean_display = False

    Dim CALL_CONFERENCE As Boolean = False


    Public list_speaker_devices As New List(Of String)
    Public list_mic_devices As New List(Of String)
    Public list_camera_devices As New List(Of String)
    Public list_ring_device As New List(Of String)

    Public total_speaker_devices As Integer = 0
    Public total_mic_devices As Integer = 0

    Public show_change_hardware_form As Boolean = False 'use only one Message Box

    'app config vars
    Public APP_NAME As String = "Softphone ValsaNia"
    Public APP_SIP_UA As String = "VALSANIA - V1.0"
    Public APP_DND As Boolean = False
    Public APP_AUTO_ANSWER As Boolean = False
    Public APP_CFW As String = ""
    Dim APP_ANSWER_VIDEO As Boolean = True
    Dim APP_VIDEO_CALL As Boolean = True
    Dim APP_MUTE_MIC As Boolean = False


    ' speaker ring
    Dim callCounter As Double = 0

    Public ring_file_path As String = System.AppDomain.CurrentDomain.BaseDirectory & "Ring.wav"
    ''' <summary>
    ''' The ring file is opened while the form is being constructed, so a missing or unreadable
    ''' Ring.wav makes creating frm_softphone itself throw.
    ''' </summary>
    Public ring_file As WaveFileReader = New WaveFileReader(ring_file_path)
    Public ring_sound As WaveOut = New WaveOut()
    Public APP_AUDIO_MODE As String = "Headset"

    'estado
    Public status_agente As Integer = 0
    Public last_update_status_agente As DateTime = DateTime.Now
    Public motivo_pausa As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp = MyBase.CreateParams
            ' The bit is ORed in so the base class styles are kept. Class styles are read when the
            ' window handle is created.
            cp.ClassStyle = cp.ClassStyle Or &H20000
            Return cp

        End Get
    End Property

    Private Function findSession(ByVal sessionId As Integer) As Integer
        Dim i As Integer

        ' Find session by sessionId, if not find return the currentliy session.
        findSession = _CurrentlyLine
        ' An unknown sessionId is not reported: it falls back to _CurrentlyLine, so callers cannot
        ' tell a miss from a match on the current line.
        For i = LINE_BASE To MAX_LINES
            If (_CallSessions(i).getSessionId() = sessionId) Then
                findSession = i
                Exit For
            End If
        Next

    End Function

    Private Sub InitDefaultAudioCodecs()
        'Define default audio codecs
        If Not _SIPInited Then
            Return
        End If

        ' Clearing first makes repeated calls replace the codec list instead of appending
        ' duplicates.
        _sdkLib.clearAudioCodec()

        _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_PCMU)
        _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_PCMA)
        _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_G729)
        ' DTMF is added after the voice codecs, the same as in UpdateAudioCodecs.
        _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_DTMF)
    End Sub

    ''' <summary>
    ''' Set the resolution of video.
    ''' it supports:
    ''' common intermediate format (CIF), resolution is 352×288
    ''' quarter common intermediate format (QCIF), resolution is 176×144
    ''' quarter video graphics array(QVGA), resolution is 320×240
    ''' Video graphic array(VGA), resolution is 640×480
    ''' </summary>
    Friend Sub SetVideoResolution()
        If Not _SIPInited Then
            Return
        End If

        ' Currently, Only these resolution supports: CIF: 352X288, VGA: 640X480, QCIF:176X144,
        '                                            QVGA: 320X240, SVGA: 800X600, XVGA: 1024X768,
        '                                            720P: 1280X720.

        Dim videoResolution As VIDEO_RESOLUTION = VIDEO_RESOLUTION.VIDEO_CIF
        Select Case My.Settings.video_resolution
            Case "QCIF"
                videoResolution = VIDEO_RESOLUTION.VIDEO_QCIF
            Case "CIF"
                videoResolution = VIDEO_RESOLUTION.VIDEO_CIF
            Case "VGA"
                videoResolution = VIDEO_RESOLUTION.VIDEO_VGA
            Case "SVGA"
                videoResolution = VIDEO_RESOLUTION.VIDEO_SVGA
            Case "XVGA"
                videoResolution = VIDEO_RESOLUTION.VIDEO_XVGA
            Case "720P"
                videoResolution = VIDEO_RESOLUTION.VIDEO_720P
            Case "QVGA"
                videoResolution = VIDEO_RESOLUTION.VIDEO_QVGA
            ' The declared default is CIF, but an empty or unrecognised setting lands here and
            ' selects VGA.
            Case Else
                videoResolution = VIDEO_RESOLUTION.VIDEO_VGA
        End Select
        _sdkLib.setVideoResolution(videoResolution)
    End Sub

    Private Sub SetSRTPType()
        ' for SRTP
        ' srtp_request_mode: Disable SRTP
        ' srtp_prefer_mode: If possible,enable SRTP
        ' srtp_force_mode: Must use SRTP, otherwise fail.
        If Not _SIPInited Then
            Return
        End If

        Dim srtpPolicy As SRTP_POLICY = SRTP_POLICY.SRTP_POLICY_NONE
        Select Case My.Settings.sip_srtp
            Case "None"
                srtpPolicy = SRTP_POLICY.SRTP_POLICY_NONE
            Case "Prefer"
                srtpPolicy = SRTP_POLICY.SRTP_POLICY_PREFER
            Case "Force"
                srtpPolicy = SRTP_POLICY.SRTP_POLICY_FORCE
            ' Any value other than the three names, including an empty setting, turns SRTP off.
            Case Else
                srtpPolicy = SRTP_POLICY.SRTP_POLICY_NONE
        End Select

        _sdkLib.setSrtpPolicy(srtpPolicy)
    End Sub

    Private Function getLocalIP() As String
        Dim localIP As New StringBuilder
        ' Setting Length pads the builder to 64 characters, matching the size passed to
        ' getLocalIpAddress.
        localIP.Length = 64

        ' 选择用于SIP的IP地址
        ' Select the IP address for attach to the sip stack.
        Dim nicNums As Integer = _sdkLib.getNICNums()
        ' The first address without a colon is chosen, so IPv4 wins over IPv6. If every address
        ' has a colon, the last one read is returned. With zero NICs, the 64 padding characters
        ' are returned unchanged.
        For i As Integer = 0 To nicNums - 1
            _sdkLib.getLocalIpAddress(i, localIP, 64)
            If localIP.ToString().IndexOf(":") = -1 Then
                Exit For
            End If
        Next i

        Return localIP.ToString()
    End Function


    Private Function joinConference(ByVal index As Integer) As Integer
        If Not _SIPInited Then
            Return 0
        End If

        ' If we in conference, added the session to.
        If Not CALL_CONFERENCE Then
            Return 0            ' not in conference
        End If

        ' Add the session to conference
        _sdkLib.joinToConference(_CallSessions(index).getSessionId())

        ' If the session is in hold, doUnHold
        If (_CallSessions(index).getHoldState()) Then
            _sdkLib.unHold(_CallSessions(index).getSessionId())
            _CallSessions(index).setHoldState(False)
            _CallSessions(index).wn_set_session_state("UP")
        End If

        ' Every path returns 0, so the result does not show whether anything was joined.
        Return 0
    End Function

    Friend Sub restartFromServer()

        ' The flags are cleared so startup_softphone begins from a fresh state. No unInitialize or
        ' unregister is sent here.
        _SIPInited = False ' Is the SDK is initialized
        _SIPLogined = False ' Is register to sip server is succeed
        _CurrentlyLine = 1 ' The current line session
        ComboBoxLines.SelectedIndex = 0

        systemTray()
        startup_softphone()
    End Sub

    Friend Sub deRegisterFromServer()
        'Logined failure
        If Not _SIPInited Then
            Return
        End If

        Dim i As Integer
        Dim ret As Integer

        ' Ringing inbound calls are rejected with SIP 486 Busy Here and established calls are hung
        ' up. Every slot is reset either way, including idle ones.
        For i = LINE_BASE To MAX_LINES
            If (_CallSessions(i).getRecvCallState()) Then
                ' If the call is ringing, we should send to busy here.
                _sdkLib.rejectCall(_CallSessions(i).getSessionId(), 486)
            ElseIf _CallSessions(i).getSessionState() Then
                _sdkLib.hangUp(_CallSessions(i).getSessionId())
            End If

            _CallSessions(i).reset()
        Next

        ' Unregistering comes before unInitialize because it needs a running stack. Callback
        ' handlers are released only after the stack is down.
        If _SIPLogined Then
            ret = _sdkLib.unRegisterServer()
            _SIPLogined = False
        End If

        If _SIPInited Then
            ' UnInitialize SDK
            ret = _sdkLib.unInitialize()

            _sdkLib.releaseCallbackHandlers()

            _SIPInited = False
        End If

        ' Choose the first line as the default line session
        ComboBoxLines.SelectedIndex = 0
        _CurrentlyLine = 1


    End Sub

    Public Sub update_device_list()
        'initialize variables
        list_camera_devices.Clear()
        list_mic_devices.Clear()
        list_speaker_devices.Clear()
        list_ring_device.Clear()

        ' The default entry takes index 0, so a list index is the SDK device index plus one. This
        ' holds only while every name lookup succeeds; a failed lookup is skipped and shifts all
        ' later entries down by one.
        list_speaker_devices.Add("Padrão do sistema")
        Dim play_devices_num As Integer = _sdkLib.getNumOfPlayoutDevices()
        ' This is the SDK device count. It excludes the added default entry and still counts
        ' devices whose names could not be read.
        total_speaker_devices = play_devices_num
        For i As Integer = 0 To play_devices_num - 1
            Dim playName As New StringBuilder()
            playName.Length = 256

            Dim ret = _sdkLib.getPlayoutDeviceName(i, playName, 256)
            If ret = 0 Then
                list_speaker_devices.Add(playName.ToString())
            End If
        Next i

        list_mic_devices.Add("Padrão do sistema")
        Dim record_device_num As Integer = _sdkLib.getNumOfRecordingDevices()
        total_mic_devices = record_device_num
        For i As Integer = 0 To record_device_num - 1
            Dim recordName As New StringBuilder()
            recordName.Length = 256
            Dim ret = _sdkLib.getRecordingDeviceName(i, recordName, 256)
            If ret = 0 Then
                list_mic_devices.Add(recordName.ToString())
            End If
        Next i

        Dim video_device_num = _sdkLib.getNumOfVideoCaptureDevices()
        For i As Integer = 0 To video_device_num - 1
            Dim name As New StringBuilder()
            name.Length = 256
            Dim id As New StringBuilder()
            id.Length = 256
            Dim ret = _sdkLib.getVideoCaptureDeviceName(i, name, 256, id, 256)
            If ret = 0 Then
                ' The camera list stores the device id, not the display name read alongside it.
                list_camera_devices.Add(id.ToString())
            End If
        Next i


        Dim nwave_device As New NAudio.Wave.WaveOut
        For i = 0 To NAudio.Wave.WaveOut.DeviceCount - 1
            ' This list has no default entry, so its indices line up with NAudio WaveOut device
            ' numbers.
            list_ring_device.Add(NAudio.Wave.WaveOut.GetCapabilities(i).ProductName)
        Next
        nwave_device.Dispose()

    End Sub

    Private Sub loadDevices()
        'Update the Speakers device list
        If Not _SIPInited Then
            Return
        End If
        update_device_list()

        ' The hardware monitor starts only after the device lists have been filled.
        tmr_hardware_monitor.Enabled = True

        Dim speakerVolume As Integer = _sdkLib.getSpeakerVolume()
        ' Minimum and Maximum are set before Value because TrackBar throws
        ' ArgumentOutOfRangeException for a value outside its range. An SDK volume above 255 would
        ' throw here.
        trk_speaker2.Minimum = 0
        trk_speaker2.Maximum = 255
        trk_speaker2.Value = speakerVolume

        '21/08/2015
        _sdkLib.setSpeakerVolume(speakerVolume)

        'Update the Mic device list
        '21/08/2015
        Dim micLevel As Integer = _sdkLib.getMicVolume()
        trk_microphone.Minimum = 0
        trk_microphone.Maximum = 255
        trk_microphone.Value = micLevel
    End Sub

    ''' <summary>
    ''' 设置AudioCodec
    ''' Set AudioCodec
    ''' </summary>
    Private Sub UpdateAudioCodecs()
        If Not _SIPInited Then
            Return
        End If

        ' Codecs are added in this fixed order whatever order the settings are in. With every
        ' setting off, only DTMF is offered.
        _sdkLib.clearAudioCodec()

        If My.Settings.audiocodec_pcmu Then
            _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_PCMU)
        End If
        If My.Settings.audiocodec_pcma Then
            _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_PCMA)
        End If
        If My.Settings.audiocodec_g729 Then
            _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_G729)
        End If
        If My.Settings.audiocodec_ilbc Then
            _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_ILBC)
        End If
        If My.Settings.audiocodec_gsm Then
            _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_GSM)
        End If
        If My.Settings.audiocodec_amr Then
            _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_AMR)
        End If
        If My.Settings.audiocodec_g722 Then
            _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_G722)
        End If
        If My.Settings.audiocodec_speex Then
            _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_SPEEX)
        End If

        If My.Settings.audiocodec_g7221 Then
            _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_G7221)
        End If
        If My.Settings.audiocodec_opus Then
            _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_OPUS)
        End If
        _sdkLib.addAudioCodec(AUDIOCODEC_TYPE.AUDIOCODEC_DTMF)  ' Add AVT to end of list
    End Sub
    ''' <summary>
    ''' Set VideoCodec
    ''' </summary>
    Private Sub UpdateVideoCodecs()
        If Not _SIPInited Then
            Return
        End If

        ' With every video setting off, the video codec list is left empty.
        _sdkLib.clearVideoCodec()

        If My.Settings.videocodec_h263 Then
            _sdkLib.addVideoCodec(VIDEOCODEC_TYPE.VIDEO_CODEC_H263)
        End If
        If My.Settings.videocodec_h2631998 Then
            _sdkLib.addVideoCodec(VIDEOCODEC_TYPE.VIDEO_CODEC_H263_1998)
        End If
        If My.Settings.videocodec_h264 Then
            _sdkLib.addVideoCodec(VIDEOCODEC_TYPE.VIDEO_CODEC_H264)
        End If
        If My.Settings.videocodec_vp8 Then
            _sdkLib.addVideoCodec(VIDEOCODEC_TYPE.VIDEO_CODEC_VP8)
        End If

    End Sub

    Public Function check_init_settings() As Boolean

        'checa se temos dados para iniciar um login por sip
        If My.Settings.sip_auth_name = "" Then
            Return False
        End If
        If My.Settings.sip_password = "" Then
            Return False
        End If
        ' When the setting is numeric, comparing with Nothing tests for zero, so port 0 counts as
        ' missing. sip_domain, display name and STUN values are not checked.
        If My.Settings.sip_port = Nothing Then
            Return False
        End If
        If My.Settings.sip_server = "" Then
            Return False
        End If
        If My.Settings.sip_username = "" Then
            Return False
        End If
        If My.Settings.sip_transport_type = "" Then
            Return False
        End If

        Return True

    End Function

    Public Sub call_settings()
        If Not _SIPInited Then
            Return
        End If

        If My.Settings.audio_aec = True Then
            _sdkLib.enableAEC(PortSIP.EC_MODES.EC_DEFAULT)
        Else
            _sdkLib.enableAEC(PortSIP.EC_MODES.EC_NONE)
        End If


        If My.Settings.audio_vad = True Then
            _sdkLib.enableVAD(True) 'Enable Voice Active Detect
        Else
            _sdkLib.enableVAD(False) 'Disable Voice Active Detect
        End If


        If My.Settings.audio_cgn = True Then
            _sdkLib.enableCNG(True) 'Enable Comfort Noise Generator	
        Else
            _sdkLib.enableCNG(False) 'Disable Comfort Noise Generator	
        End If

        If My.Settings.audio_agc = True Then
            _sdkLib.enableAGC(PortSIP.AGC_MODES.AGC_DEFAULT)
        Else
            _sdkLib.enableAGC(PortSIP.AGC_MODES.AGC_NONE)
        End If

        If My.Settings.audio_ans = True Then
            _sdkLib.enableANS(PortSIP.NS_MODES.NS_DEFAULT)
        Else
            _sdkLib.enableANS(PortSIP.NS_MODES.NS_NONE)
        End If
        ' Do-not-disturb is pushed from APP_DND each time this runs, so changes to APP_DND take
        ' effect only on the next call.
        _sdkLib.setDoNotDisturb(APP_DND)

    End Sub

    Public Sub unregister_sip()
        'Logined failure
        If Not _SIPInited Then
            Return
        End If

        Dim i As Integer
        Dim ret As Integer

        For i = LINE_BASE To MAX_LINES
            If (_CallSessions(i).getRecvCallState()) Then
                ' If the call is ringing, we should send to busy here.
                _sdkLib.rejectCall(_CallSessions(i).getSessionId(), 486)
            ElseIf _CallSessions(i).getSessionState() Then
                _sdkLib.hangUp(_CallSessions(i).getSessionId())
            End If

            _CallSessions(i).reset()
        Next

        If _SIPLogined Then
            ret = _sdkLib.unRegisterServer()
            _SIPLogined = False
        End If

        If _SIPInited Then
            ' UnInitialize SDK
            ret = _sdkLib.unInitialize()

            _sdkLib.releaseCallbackHandlers()

            _SIPInited = False
        End If

    End Sub

    Public Sub startup_softphone()
        'Check if register info correct
        ' Initialize the SDK and register a account

        Dim transportType As TRANSPORT_TYPE = TRANSPORT_TYPE.TRANSPORT_UDP
        Select Case My.Settings.sip_transport_type
            Case "UDP"
                transportType = TRANSPORT_TYPE.TRANSPORT_UDP
            Case "TLS"
                transportType = TRANSPORT_TYPE.TRANSPORT_TLS
            Case "TCP"
                transportType = TRANSPORT_TYPE.TRANSPORT_TCP
            Case "PERS"
                transportType = TRANSPORT_TYPE.TRANSPORT_PERS
            ' An empty or unknown transport setting falls back to UDP.
            Case Else
                transportType = TRANSPORT_TYPE.TRANSPORT_UDP
        End Select

        APP_ANSWER_VIDEO = My.Settings.auto_answer_video
        APP_VIDEO_CALL = My.Settings.enable_video_calls
        ' The video controls are toggled before the SDK is created, so the UI follows the setting
        ' even when initialization fails.
        If APP_VIDEO_CALL = False Then
            img_chamar_video.Visible = False
            img_chamar_video.Enabled = False
            img_video_form.Visible = False
            img_video_form.Enabled = False
            img_video_form2.Visible = False
            img_video_form2.Enabled = False
        Else
            img_chamar_video.Visible = True
            img_chamar_video.Enabled = True
            img_video_form.Visible = True
            img_video_form.Enabled = True
            img_video_form2.Visible = True
            img_video_form2.Enabled = True
        End If


        ' A new SDK object replaces any earlier one on each startup. The form is passed in so
        ' SIPCallbackEvents calls reach this class.
        _sdkLib = New PortSIP.PortSIPLib(0, 0, Me)

        ' First of all, you must call CreateCallbackHandlers to 
        ' inilialize all Callback Handlers, when you want to quit the program,
        ' you must call  ReleaseCallbackHandlers to release all Callback Handlers.

        _sdkLib.createCallbackHandlers()

        ' Initialize the PortSIP SDK, you must call this function before calling
        ' any other API.

        'Sets the path that the stack will use to write the SIP message log.
        Dim logPath As String = get_log_path()
        Dim ret As Integer = _sdkLib.initialize(transportType, PortSIP.PORTSIP_LOG_LEVEL.PORTSIP_LOG_NONE, logPath,
                                             MAX_LINES, APP_SIP_UA, 0, 0)
        ' On failure _SIPInited stays False, so every later helper guarded by it returns without
        ' touching the SDK.
        If ret <> 0 Then
            _sdkLib.releaseCallbackHandlers()
            MessageBox.Show("Erro de inicialização.", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else

            ' The flag must be set before loadDevices and the codec, SRTP and video helpers,
            ' because each of them returns early while it is False.
            _SIPInited = True 'sip initialised

            'create a new log entry
            add_sip_log("Inicializado.", 0)

            loadDevices()

            Dim license_enconded As String = "YOUR_ENCODED_LICENSE_KEY"
            ' The result of setLicenseKey is overwritten below without being checked.
            ret = _sdkLib.setLicenseKey(_a_decode(_b_decode(license_enconded), _a_k, _a_iK))


            ' Check required parameters !!
            'Check init settings
            ' When settings are incomplete, the settings dialog is shown modally and this call
            ' ends without setUser or registration.
            If check_init_settings() = False Then
                'get user info
                frm_basic_settings.ShowDialog()
            Else


                'get user info
                Dim sip_user_name As String = My.Settings.sip_username
                Dim sip_password As String = My.Settings.sip_password
                Dim sip_domain As String = My.Settings.sip_domain

                Dim sip_server As String = My.Settings.sip_server
                Dim sip_display_name As String = My.Settings.sip_display_name
                Dim sip_auth_name As String = My.Settings.sip_auth_name

                Dim sip_port As Integer = My.Settings.sip_port
                Dim stun_port As Integer = My.Settings.stun_port
                Dim stun_server As String = My.Settings.stun_server

                Dim outbound_server_port As Integer = 0
                Dim outboundServer As String = ""
                ' Random.Next(1000, 5000) excludes the upper bound, so this yields 5000 to 8999; a
                ' draw of 1234 gives 5234. A fresh value is drawn on every startup.
                Dim local_sip_port As Integer = New Random().Next(1000, 5000) + 4000
                getLocalIP()

                ret = _sdkLib.setUser(
             sip_user_name, ' username          
             sip_display_name, ' display name                                
             sip_auth_name, ' auth name                                      
             sip_password, ' password                                        
             "0.0.0.0", ' local ip address                                   
             local_sip_port, ' local SIP port                                
             sip_domain, ' user domain                                       
             sip_server, ' SIP server                                        
             sip_port, ' SIP server port                                     
             stun_server, ' stun server                                      
             stun_port, ' stun port                                          
             outboundServer, ' outbound server                 
             outbound_server_port
                    )


                ' The teardown order mirrors startup: unInitialize first, then release the
                ' callback handlers created before initialize.
                If ret <> 0 Then
                    _sdkLib.unInitialize()
                    _sdkLib.releaseCallbackHandlers()
                    _SIPInited = False

                    clean_sip_log()
                    MessageBox.Show("Erro ao configurar usuario.", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else

                    ' Adding MIME type to NOTIFY message
                    ret = _sdkLib.addSupportedMimeType("INFO", "text", "plain")
                    ret = _sdkLib.addSupportedMimeType("NOTIFY", "application", "media_control+xml")

                    add_sip_log("Succeeded set user information.", 0)

                    SetSRTPType()

                    ' Set Local Video SendWindow
                    ret = _sdkLib.setLocalVideoWindow(frm_video.localVideoPanel.Handle)
                    softphone_mute(False, False)

                    'Set the resolution of video.
                    ' Note: Currently, Only these resolution supports: CIF: 352X288, VGA: 640X480, QCIF:176X144,
                    '                                            QVGA: 320X240, SVGA: 800X600, XVGA: 1024X768,
                    '                                            720P: 1280X720.


                    SetVideoResolution()

                    'Set the video code rate
                    SetVideoQuality()

                    'Set Prefer audio codecs

                    UpdateAudioCodecs()

                    'Set Prefer Video Codecs

                    UpdateVideoCodecs()

                    'setting options
                    call_settings()

                    'Logined into server ?

                    If My.Settings.sip_register Then
                        ret = _sdkLib.registerServer(120, 0)

                        ' On registration failure the SDK is torn down here, but execution
                        ' continues to the log line and timer below.
                        If ret <> 0 Then
                            _SIPInited = False
                            _sdkLib.unInitialize()
                            _sdkLib.releaseCallbackHandlers()

                            clean_sip_log()
                            MessageBox.Show("Erro ao registrar ramal.", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                        add_sip_log("Registrando...", 0)
                    End If

                    tmr_session.Enabled = True
                End If
            End If

        End If

    End Sub

End Class
