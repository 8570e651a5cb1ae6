Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property app_aways_on_top() As Boolean
            Get
                Return CType(Me("app_aways_on_top"),Boolean)
            End Get
            Set
                Me("app_aways_on_top") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property app_sf_size() As Integer
            Get
                Return CType(Me("app_sf_size"),Integer)
            End Get
            Set
                Me("app_sf_size") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property audio_aec() As Boolean
            Get
                Return CType(Me("audio_aec"),Boolean)
            End Get
            Set
                Me("audio_aec") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property audio_agc() As Boolean
            Get
                Return CType(Me("audio_agc"),Boolean)
            End Get
            Set
                Me("audio_agc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property audio_ans() As Boolean
            Get
                Return CType(Me("audio_ans"),Boolean)
            End Get
            Set
                Me("audio_ans") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property audio_cgn() As Boolean
            Get
                Return CType(Me("audio_cgn"),Boolean)
            End Get
            Set
                Me("audio_cgn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property audio_device_mic() As Integer
            Get
                Return CType(Me("audio_device_mic"),Integer)
            End Get
            Set
                Me("audio_device_mic") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property audio_device_ring() As Integer
            Get
                Return CType(Me("audio_device_ring"),Integer)
            End Get
            Set
                Me("audio_device_ring") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property audio_device_ring_volume() As Integer
            Get
                Return CType(Me("audio_device_ring_volume"),Integer)
            End Get
            Set
                Me("audio_device_ring_volume") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property audio_device_speaker() As Integer
            Get
                Return CType(Me("audio_device_speaker"),Integer)
            End Get
            Set
                Me("audio_device_speaker") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property audio_device_speaker_mic() As Integer
            Get
                Return CType(Me("audio_device_speaker_mic"),Integer)
            End Get
            Set
                Me("audio_device_speaker_mic") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property audio_device_speaker_speaker() As Integer
            Get
                Return CType(Me("audio_device_speaker_speaker"),Integer)
            End Get
            Set
                Me("audio_device_speaker_speaker") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property audio_vad() As Boolean
            Get
                Return CType(Me("audio_vad"),Boolean)
            End Get
            Set
                Me("audio_vad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property audiocodec_amr() As Boolean
            Get
                Return CType(Me("audiocodec_amr"),Boolean)
            End Get
            Set
                Me("audiocodec_amr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property audiocodec_g722() As Boolean
            Get
                Return CType(Me("audiocodec_g722"),Boolean)
            End Get
            Set
                Me("audiocodec_g722") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property audiocodec_g7221() As Boolean
            Get
                Return CType(Me("audiocodec_g7221"),Boolean)
            End Get
            Set
                Me("audiocodec_g7221") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property audiocodec_g729() As Boolean
            Get
                Return CType(Me("audiocodec_g729"),Boolean)
            End Get
            Set
                Me("audiocodec_g729") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property audiocodec_gsm() As Boolean
            Get
                Return CType(Me("audiocodec_gsm"),Boolean)
            End Get
            Set
                Me("audiocodec_gsm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property audiocodec_ilbc() As Boolean
            Get
                Return CType(Me("audiocodec_ilbc"),Boolean)
            End Get
            Set
                Me("audiocodec_ilbc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property audiocodec_opus() As Boolean
            Get
                Return CType(Me("audiocodec_opus"),Boolean)
            End Get
            Set
                Me("audiocodec_opus") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property audiocodec_pcma() As Boolean
            Get
                Return CType(Me("audiocodec_pcma"),Boolean)
            End Get
            Set
                Me("audiocodec_pcma") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property audiocodec_pcmu() As Boolean
            Get
                Return CType(Me("audiocodec_pcmu"),Boolean)
            End Get
            Set
                Me("audiocodec_pcmu") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property audiocodec_speex() As Boolean
            Get
                Return CType(Me("audiocodec_speex"),Boolean)
            End Get
            Set
                Me("audiocodec_speex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property auto_answer_video() As Boolean
            Get
                Return CType(Me("auto_answer_video"),Boolean)
            End Get
            Set
                Me("auto_answer_video") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property callbox_ws() As String
            Get
                Return CType(Me("callbox_ws"),String)
            End Get
            Set
                Me("callbox_ws") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property callbox_ws_key() As String
            Get
                Return CType(Me("callbox_ws_key"),String)
            End Get
            Set
                Me("callbox_ws_key") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cti_callbox() As Boolean
            Get
                Return CType(Me("cti_callbox"),Boolean)
            End Get
            Set
                Me("cti_callbox") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property disable_dsp() As Boolean
            Get
                Return CType(Me("disable_dsp"),Boolean)
            End Get
            Set
                Me("disable_dsp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property enable_video_calls() As Boolean
            Get
                Return CType(Me("enable_video_calls"),Boolean)
            End Get
            Set
                Me("enable_video_calls") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property geral_debug() As Boolean
            Get
                Return CType(Me("geral_debug"),Boolean)
            End Get
            Set
                Me("geral_debug") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ldap_agent_auto_login() As Boolean
            Get
                Return CType(Me("ldap_agent_auto_login"),Boolean)
            End Get
            Set
                Me("ldap_agent_auto_login") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ldap_agent_settings() As Boolean
            Get
                Return CType(Me("ldap_agent_settings"),Boolean)
            End Get
            Set
                Me("ldap_agent_settings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ldap_agent_settings_field() As String
            Get
                Return CType(Me("ldap_agent_settings_field"),String)
            End Get
            Set
                Me("ldap_agent_settings_field") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ldap_enable() As Boolean
            Get
                Return CType(Me("ldap_enable"),Boolean)
            End Get
            Set
                Me("ldap_enable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ldap_sip_settings() As Boolean
            Get
                Return CType(Me("ldap_sip_settings"),Boolean)
            End Get
            Set
                Me("ldap_sip_settings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ldap_sip_settings_field() As String
            Get
                Return CType(Me("ldap_sip_settings_field"),String)
            End Get
            Set
                Me("ldap_sip_settings_field") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property record_call() As Boolean
            Get
                Return CType(Me("record_call"),Boolean)
            End Get
            Set
                Me("record_call") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property record_call_path() As String
            Get
                Return CType(Me("record_call_path"),String)
            End Get
            Set
                Me("record_call_path") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property record_frame_rate() As Integer
            Get
                Return CType(Me("record_frame_rate"),Integer)
            End Get
            Set
                Me("record_frame_rate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property record_quality() As Integer
            Get
                Return CType(Me("record_quality"),Integer)
            End Get
            Set
                Me("record_quality") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property record_screen() As Boolean
            Get
                Return CType(Me("record_screen"),Boolean)
            End Get
            Set
                Me("record_screen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property record_screen_path() As String
            Get
                Return CType(Me("record_screen_path"),String)
            End Get
            Set
                Me("record_screen_path") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8095/")>  _
        Public Property sf_ws_url() As String
            Get
                Return CType(Me("sf_ws_url"),String)
            End Get
            Set
                Me("sf_ws_url") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property sip_auth_name() As String
            Get
                Return CType(Me("sip_auth_name"),String)
            End Get
            Set
                Me("sip_auth_name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property sip_display_name() As String
            Get
                Return CType(Me("sip_display_name"),String)
            End Get
            Set
                Me("sip_display_name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property sip_domain() As String
            Get
                Return CType(Me("sip_domain"),String)
            End Get
            Set
                Me("sip_domain") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property sip_password() As String
            Get
                Return CType(Me("sip_password"),String)
            End Get
            Set
                Me("sip_password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5060")>  _
        Public Property sip_port() As Integer
            Get
                Return CType(Me("sip_port"),Integer)
            End Get
            Set
                Me("sip_port") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property sip_register() As Boolean
            Get
                Return CType(Me("sip_register"),Boolean)
            End Get
            Set
                Me("sip_register") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property sip_server() As String
            Get
                Return CType(Me("sip_server"),String)
            End Get
            Set
                Me("sip_server") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("none")>  _
        Public Property sip_srtp() As String
            Get
                Return CType(Me("sip_srtp"),String)
            End Get
            Set
                Me("sip_srtp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UDP")>  _
        Public Property sip_transport_type() As String
            Get
                Return CType(Me("sip_transport_type"),String)
            End Get
            Set
                Me("sip_transport_type") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property sip_username() As String
            Get
                Return CType(Me("sip_username"),String)
            End Get
            Set
                Me("sip_username") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property stun_port() As Integer
            Get
                Return CType(Me("stun_port"),Integer)
            End Get
            Set
                Me("stun_port") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property stun_server() As String
            Get
                Return CType(Me("stun_server"),String)
            End Get
            Set
                Me("stun_server") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property transfer_code() As String
            Get
                Return CType(Me("transfer_code"),String)
            End Get
            Set
                Me("transfer_code") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property video_device_camera() As Integer
            Get
                Return CType(Me("video_device_camera"),Integer)
            End Get
            Set
                Me("video_device_camera") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("48")>  _
        Public Property video_record_bit_rate() As Integer
            Get
                Return CType(Me("video_record_bit_rate"),Integer)
            End Get
            Set
                Me("video_record_bit_rate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("FLV")>  _
        Public Property video_record_format() As String
            Get
                Return CType(Me("video_record_format"),String)
            End Get
            Set
                Me("video_record_format") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property video_record_size() As Integer
            Get
                Return CType(Me("video_record_size"),Integer)
            End Get
            Set
                Me("video_record_size") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property video_resolution() As String
            Get
                Return CType(Me("video_resolution"),String)
            End Get
            Set
                Me("video_resolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property videocodec_h263() As Boolean
            Get
                Return CType(Me("videocodec_h263"),Boolean)
            End Get
            Set
                Me("videocodec_h263") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property videocodec_h2631998() As Boolean
            Get
                Return CType(Me("videocodec_h2631998"),Boolean)
            End Get
            Set
                Me("videocodec_h2631998") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property videocodec_h264() As Boolean
            Get
                Return CType(Me("videocodec_h264"),Boolean)
            End Get
            Set
                Me("videocodec_h264") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property videocodec_vp8() As Boolean
            Get
                Return CType(Me("videocodec_vp8"),Boolean)
            End Get
            Set
                Me("videocodec_vp8") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.SOFTPHONE.My.MySettings
            Get
                Return Global.SOFTPHONE.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
