' Start: the splash, a second copy, the e-mail setup, the update notice, basic and advanced settings, the reset, and
' the rules they rest on: check_init_settings, the e-mail check, the transport/SRTP/resolution choices, the codec
' list, a refused registration. PBX/SIPp on ports 15101-15199 (media 16101-16199), provisioning stand-in on 8101-8119.
Public Class StartTests
    Implements IDisposable

    Private pbx, pbx2, prov, first, second As Process

    Public Sub Dispose() Implements IDisposable.Dispose
        OnUi(Sub()
                 StopPhone()
                 For Each f In Application.OpenForms.Cast(Of Form).ToList()
                     f.Close()
                 Next
             End Sub)
        For Each p In {pbx, pbx2, prov, first, second}
            Kill(p)
        Next
    End Sub

    ' The program's version as it reads it (My.Application.Info), plus one for "a newer version".
    Private Function Ver(Optional plus As Integer = 0) As String
        Dim v = SOFTPHONE.My.MyProject.Application.Info.Version
        Return New Version(v.Major + plus, v.Minor, v.Build, v.Revision).ToString
    End Function

    Private Function AudioCodecs() As String
        Return String.Join(" ", CType(Sdk("_audio"), IEnumerable(Of SOFTPHONE.PortSIP.AUDIOCODEC_TYPE)).Select(Function(c) c.ToString.Replace("AUDIOCODEC_", "")))
    End Function

    ' About 2 s after it shows, the splash opens the e-mail setup when the settings are incomplete or the
    ' provisioning service refuses the account, else the softphone (no newer version here; see Update_notice_then_softphone for that).
    <Theory>
    <InlineData("", "senha1001", "frm_email_setting")>
    <InlineData("12$1001", "errada", "frm_email_setting")>
    <InlineData("12$1001", "senha1001", "frm_softphone")>
    Public Sub Start_goes_to_setup_or_softphone(user As String, password As String, expected As String)
        UseAccount(15121)
        S.sip_username = user : S.sip_password = password
        prov = StartProvisioning(8101, Ver())
        OnUi(Sub()
                 Dim load = SOFTPHONE.My.MyProject.Forms.frm_load_screen
                 load.Show()
                 WaitFor(Function() Not load.Visible, "a tela inicial sair", 10)
                 Assert.Equal(expected, String.Join(" ", Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.Name)))
             End Sub)
    End Sub

    ' A second copy on the same data shows the message and ends once it is dismissed; the first goes on.
    <Fact> Public Sub Second_copy_is_refused()
        S.Reset()
        Dim data As String = Nothing
        first = RunProgram(data)
        WaitFor(Function() IO.File.Exists(IO.Path.Combine(data, "SOFTPHONE", "instance.lock")), "a primeira cópia abrir")
        Thread.Sleep(1000)
        second = RunProgram(data)
        Assert.True(Xdo("search --sync --onlyvisible --name ^SOFTPHONE$ windowfocus --sync key Return"), "a mensagem")
        Assert.True(second.WaitForExit(10000), "a segunda cópia não terminou")
        Assert.False(first.HasExited)
    End Sub

    Private Sub TypeCode(f As SOFTPHONE.frm_email_setting, code As String)
        Dim boxes = {f.txt_codigo_1, f.txt_codigo_2, f.txt_codigo_3, f.txt_codigo_4, f.txt_codigo_5, f.txt_codigo_6}
        For Each b In boxes
            b.Text = ""
        Next
        For i = 0 To 5
            boxes(i).Text = code(i)
        Next
    End Sub

    ' Empty and invalid addresses refused, the code mailed by the service, a wrong code refused, the right
    ' one saves the account; Finalizar opens the softphone.
    <Fact> Public Sub Email_setup_saves_the_account()
        S.Reset()
        prov = StartProvisioning(8102, Ver())
        OnUi(Sub()
                 Dim f = SOFTPHONE.My.MyProject.Forms.frm_email_setting
                 f.Show()
                 ClickOn(f.cmd_email_ok)
                 Assert.Equal("Por favor informe seu email", f.lbl_email_validation.Text)
                 f.txt_email.Text = "ramal1001@exemplo"
                 ClickOn(f.cmd_email_ok)
                 Assert.Equal("O email informado não é válido", f.lbl_email_validation.Text)
                 Assert.Equal("", f.txt_email.Text)
                 f.txt_email.Text = "ramal1001@exemplo.com.br"
                 ClickOn(f.cmd_email_ok)
                 Assert.StartsWith("Enviamos um código de 6 caracteres", f.lbl_mensagem.Text)
                 ClickOn(f.cmd_msg_proximo)
                 TypeCode(f, "??????")
                 Assert.StartsWith("Código inválido", f.lbl_mensagem_final.Text)
                 Assert.False(f.cmd_finalizar.Enabled)
                 ClickOn(f.cmd_msg_final_voltar)
                 TypeCode(f, MailedCode("ramal1001@exemplo.com.br"))
                 Assert.StartsWith("Ramal 1001 configurado com sucesso", f.lbl_mensagem_final.Text)
                 S.Reload()
                 Assert.Equal({"12$1001", "12$1001", "senha1001", "127.0.0.1", "5060"}, {S.sip_username, S.sip_auth_name, S.sip_password, S.sip_server, CStr(S.sip_port)})
                 ClickOn(f.cmd_finalizar)
                 Assert.False(f.Visible)
                 Assert.True(Phone.Visible)
             End Sub)
    End Sub

    ' The address check of frm_email_setting: a refused one is cleared; an accepted one is sent to the service
    ' (here none listens on 8119).
    <Theory>
    <InlineData("ramal1001@exemplo.com.br", True)>
    <InlineData(" Joao_Silva.Souza@Empresa.com ", True)>
    <InlineData("joao@exemplo", False)>
    <InlineData("1001@minha-empresa.com.br", True)>
    <InlineData("jo|ao@exemplo.com", False)>
    <InlineData("joao.silva.souza@exemplo.com", False)>
    <InlineData("joao silva@exemplo.com", False)>
    <InlineData("joao@@exemplo.com", False)>
    Public Sub Email_check(email As String, valid As Boolean)
        S.Reset()
        S.sf_ws_url = "http://127.0.0.1:8119/"
        OnUi(Sub()
                 Dim f = SOFTPHONE.My.MyProject.Forms.frm_email_setting
                 f.Show()
                 f.txt_email.Text = email
                 ClickOn(f.cmd_email_ok)
                 Assert.Equal(If(valid, "", "O email informado não é válido"), f.lbl_email_validation.Text)
                 Assert.Equal(If(valid, email, ""), f.txt_email.Text)
                 If valid Then Assert.StartsWith("Não foi possível contatar", f.lbl_mensagem.Text)
             End Sub)
    End Sub

    ' With a newer version on the service the start shows the notice; going on opens the softphone.
    <Fact> Public Sub Update_notice_then_softphone()
        UseAccount(15122)
        S.sip_username = "12$1001" : S.sip_password = "senha1001"
        prov = StartProvisioning(8103, Ver(1))
        OnUi(Sub()
                 SOFTPHONE.My.MyProject.Forms.frm_load_screen.Show()
                 Dim f = SOFTPHONE.My.MyProject.Forms.frm_sf_update
                 WaitFor(Function() f.Visible, "o aviso de atualização", 10)
                 Assert.StartsWith("Nova versão disponível: " & Ver(1), f.lbl_versao.Text)
                 ClickOn(f.cmd_continuar)
                 Assert.False(f.Visible)
                 Assert.True(Phone.Visible)
             End Sub)
    End Sub

    ' Each empty field is highlighted and stops the save; the account and devices are saved, the phone leaves
    ' the PBX and starts again. The default server is withheld in this build (it decodes to ""), so the restart
    ' asks for the settings again instead of registering.
    <Fact> Public Sub Basic_settings_checked_and_saved()
        pbx = StartPbx(15123, 16123)
        OnUi(Sub()
                 Dim p = StartPhone(15123)
                 ClickOn(p.img_btn_config)
                 Dim f = SOFTPHONE.My.MyProject.Forms.frm_basic_settings
                 Assert.True(f.Visible)
                 Assert.Equal({"100", "", "1234"}, {f.txt_prefix.Text, f.txt_username.Text, f.txt_password.Text})
                 f.txt_prefix.Text = ""
                 For Each t In {f.txt_prefix, f.txt_username, f.txt_password}
                     If t IsNot f.txt_prefix Then t.Text = ""
                     ClickOn(f.cmd_ok)
                     Assert.Equal(System.Drawing.Color.Gainsboro, t.BackColor)
                     Assert.True(f.Visible)
                     t.Text = If(t Is f.txt_prefix, "12", If(t Is f.txt_username, "1001", "senha"))
                 Next
                 f.cbx_audio_mic.SelectedIndex = 2 : f.cbx_audio_speaker.SelectedIndex = 1
                 Dim askedAgain = False
                 WhileModal(Sub()
                                askedAgain = f.Modal
                                f.DialogResult = DialogResult.Cancel
                            End Sub)
                 ClickOn(f.cmd_ok)
                 Assert.True(askedAgain)
                 S.Reload()
                 Assert.Equal({"12$1001", "12$1001", "senha", "5060", "UDP", "2", "1"}, {S.sip_username, S.sip_auth_name, S.sip_password, CStr(S.sip_port), S.sip_transport_type, CStr(S.audio_device_mic), CStr(S.audio_device_speaker)})
                 WaitFor(Function() SippLog(pbx).Contains("Expires: 0"), "o ramal sair do PBX")
                 Assert.True(p.Visible)
             End Sub)
    End Sub

    ' "Avançado" opens the advanced settings with the saved values; Save keeps the new ones and registers
    ' on the new server port with the new account, transport and codecs.
    <Fact> Public Sub Advanced_settings_loaded_saved_and_registered()
        pbx = StartPbx(15124, 16124)
        pbx2 = StartPbx(15125, 16128)
        OnUi(Sub()
                 Dim p = StartPhone(15124)
                 S.transfer_code = "*2" : S.sip_srtp = "Force" : S.video_resolution = "QCIF"
                 ClickOn(p.img_btn_config)
                 ClickOn(SOFTPHONE.My.MyProject.Forms.frm_basic_settings.cmd_avancado)
                 Dim f = SOFTPHONE.My.MyProject.Forms.frm_settings
                 Assert.True(f.Visible)
                 Assert.Equal({"127.0.0.1", "15124", "100", "100", "1234", "UDP", "Force", "QCIF", "*2"},
                              {f.txt_sip_server.Text, f.txt_sip_port.Text, f.txt_sip_username.Text, f.txt_sip_authname.Text, f.txt_sip_password.Text,
                               f.cbx_transport_type.Text, f.cbx_srtp.Text, f.cbx_video_resolution.Text, f.txt_transfer_code.Text})
                 Assert.True(f.chk_audiocodec_pcmu.Checked AndAlso f.chk_audiocodec_g729.Checked)
                 f.txt_sip_port.Text = "15125" : f.txt_sip_username.Text = "101" : f.txt_sip_authname.Text = "101"
                 f.cbx_transport_type.Text = "TCP" : f.cbx_srtp.Text = "Prefer" : f.cbx_video_resolution.Text = "VGA"
                 f.chk_audiocodec_pcmu.Checked = False : f.chk_audiocodec_g729.Checked = False
                 f.txt_transfer_code.Text = "*7" : f.txt_stun_port.Text = ""
                 ClickOn(f.cmdSaveSettings)
                 WaitFor(Function() p.lbl_message.Text = "Ramal 101 registrado", "o registro no novo servidor")
                 Assert.Contains("sip:101@", SippLog(pbx2))
                 Assert.Contains("Expires: 0", SippLog(pbx))
                 S.Reload()
                 Assert.Equal({"15125", "101", "TCP", "Prefer", "VGA", "False", "*7", "0"}, {CStr(S.sip_port), S.sip_username, S.sip_transport_type, S.sip_srtp, S.video_resolution, CStr(S.audiocodec_pcmu), S.transfer_code, CStr(S.stun_port)})
                 Assert.Equal(CObj(SOFTPHONE.PortSIP.TRANSPORT_TYPE.TRANSPORT_TCP), Told("transport"))
                 Assert.Equal("PCMA ILBC GSM AMR G722 SPEEX G7221 OPUS DTMF", AudioCodecs())
             End Sub)
    End Sub

    ' Dialing #9#73887## and confirming resets every setting and ends the program (run as its own process);
    ' its saved settings are the reset values; the transfer code is kept.
    <Fact> Public Sub Reset_code_resets_settings_and_ends()
        UseAccount(15126)
        S.sip_username = "12$1001" : S.sip_password = "senha1001"
        S.sip_srtp = "Force" : S.audiocodec_pcmu = False : S.video_resolution = "VGA" : S.record_frame_rate = 20
        S.transfer_code = "*2"
        prov = StartProvisioning(8104, "1.0")
        Dim data As String = Nothing
        first = RunProgram(data)
        ' X sometimes drops a typed key (a shifted "#" then "9"): Escape clears the display for another try.
        Dim asked = False
        For i = 1 To 3
            If asked Then Exit For
            Assert.True(Xdo("search --sync --onlyvisible --name ""^Softphone ValsaNia$"" windowfocus --sync key Escape type --delay 100 #9#73887##") AndAlso Xdo("key Return"), "o softphone")
            asked = Xdo("search --sync --onlyvisible --name ^Confirmar$ mousemove --window %1 5 5 click 1", 5)
        Next
        Assert.True(first.WaitForExit(10000), "o programa não terminou")
        Dim config = IO.File.ReadAllText(IO.Directory.GetFiles(data, "user.config", IO.SearchOption.AllDirectories).Single())
        Dim saved = Function(name As String) Text.RegularExpressions.Regex.Match(config, "name=""" & name & """[^>]*>\s*<value>([^<]*)<").Groups(1).Value.Trim
        Assert.Equal({"", "", "", "5060", "none", "True", "", "5", "*2"},
                     {saved("sip_username"), saved("sip_password"), saved("sip_server"), saved("sip_port"), saved("sip_srtp"), saved("audiocodec_pcmu"), saved("video_resolution"), saved("record_frame_rate"), saved("transfer_code")})
    End Sub

    ' check_init_settings: each of the six SIP settings is needed (port 0 counts as missing); domain and STUN are not.
    <Theory>
    <InlineData("", True)>
    <InlineData("sip_auth_name", False)>
    <InlineData("sip_password", False)>
    <InlineData("sip_port", False)>
    <InlineData("sip_server", False)>
    <InlineData("sip_username", False)>
    <InlineData("sip_transport_type", False)>
    Public Sub Check_init_settings(missing As String, complete As Boolean)
        UseAccount(15127)
        If missing <> "" Then S(missing) = If(missing = "sip_port", CObj(0), "")
        OnUi(Sub() Assert.Equal(complete, Phone.check_init_settings()))
    End Sub

    ' The transport and SRTP settings as the start passes them to the SDK: an unknown transport is UDP, an unknown
    ' SRTP mode (the stored default "none" is lower case) is none.
    <Theory>
    <InlineData("UDP", "None", SOFTPHONE.PortSIP.TRANSPORT_TYPE.TRANSPORT_UDP, SOFTPHONE.PortSIP.SRTP_POLICY.SRTP_POLICY_NONE)>
    <InlineData("TLS", "Prefer", SOFTPHONE.PortSIP.TRANSPORT_TYPE.TRANSPORT_TLS, SOFTPHONE.PortSIP.SRTP_POLICY.SRTP_POLICY_PREFER)>
    <InlineData("TCP", "Force", SOFTPHONE.PortSIP.TRANSPORT_TYPE.TRANSPORT_TCP, SOFTPHONE.PortSIP.SRTP_POLICY.SRTP_POLICY_FORCE)>
    <InlineData("PERS", "none", SOFTPHONE.PortSIP.TRANSPORT_TYPE.TRANSPORT_PERS, SOFTPHONE.PortSIP.SRTP_POLICY.SRTP_POLICY_NONE)>
    <InlineData("SCTP", "Force", SOFTPHONE.PortSIP.TRANSPORT_TYPE.TRANSPORT_UDP, SOFTPHONE.PortSIP.SRTP_POLICY.SRTP_POLICY_FORCE)>
    Public Sub Transport_and_srtp(transport As String, srtp As String, tt As SOFTPHONE.PortSIP.TRANSPORT_TYPE, ts As SOFTPHONE.PortSIP.SRTP_POLICY)
        UseAccount(15128)
        S.sip_transport_type = transport : S.sip_srtp = srtp
        OnUi(Sub()
                 Phone.Show()
                 Assert.Equal({CObj(tt), ts}, {Told("transport"), Told("SRTP policy")})
             End Sub)
    End Sub

    ' The video resolution setting as SetVideoResolution passes it (at the start, then on each change): an empty or
    ' unknown one is VGA.
    <Fact> Public Sub Video_resolution()
        UseAccount(15129)
        S.video_resolution = "QVGA"
        OnUi(Sub()
                 Phone.Show()
                 Assert.Equal("VIDEO_QVGA", Told("video resolution").ToString)
                 For Each c In {"QCIF VIDEO_QCIF", "CIF VIDEO_CIF", "VGA VIDEO_VGA", "SVGA VIDEO_SVGA", "XVGA VIDEO_XVGA", "720P VIDEO_720P", " VIDEO_VGA", "4K VIDEO_VGA"}
                     S.video_resolution = c.Split(" "c)(0)
                     Phone.SetVideoResolution()
                     Assert.Equal(c.Split(" "c)(1), Told("video resolution").ToString)
                 Next
             End Sub)
    End Sub

    ' The codec list UpdateAudioCodecs builds (at the start, then when a call needs it): the chosen ones in a fixed
    ' order, DTMF always last.
    <Fact> Public Sub Audio_codec_list()
        UseAccount(15129)
        OnUi(Sub()
                 Phone.Show()
                 Assert.Equal("PCMU PCMA G729 ILBC GSM AMR G722 SPEEX G7221 OPUS DTMF", AudioCodecs())
                 S.audiocodec_pcmu = False : S.audiocodec_g722 = False : S.audiocodec_opus = False
                 CallPrivate(Phone, "UpdateAudioCodecs")
                 Assert.Equal("PCMA G729 ILBC GSM AMR SPEEX G7221 DTMF", AudioCodecs())
                 For Each c In {"pcma", "g729", "ilbc", "gsm", "amr", "speex", "g7221"}
                     S("audiocodec_" & c) = False
                 Next
                 CallPrivate(Phone, "UpdateAudioCodecs")
                 Assert.Equal("DTMF", AudioCodecs())
             End Sub)
    End Sub

    ' A registrar that checks the digest: the right password registers, a wrong one shows the error.
    <Theory>
    <InlineData("1234", "Ramal 100 registrado")>
    <InlineData("errada", "Erro de registro")>
    Public Sub Registration_checked_by_the_pbx(password As String, message As String)
        pbx = Sipp("reg_auth.xml", "-p 15130 -mp 16130")
        UseAccount(15130)
        S.sip_password = password
        OnUi(Sub()
                 Phone.Show()
                 WaitFor(Function() Phone.lbl_message.Text = message, message)
             End Sub)
    End Sub
End Class
