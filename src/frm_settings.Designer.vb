<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_settings
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_settings))
        Me.cbx_srtp = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chk_sip_register = New System.Windows.Forms.CheckBox()
        Me.cbx_transport_type = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_stun_port = New System.Windows.Forms.TextBox()
        Me.txt_stun_server = New System.Windows.Forms.TextBox()
        Me.txt_sip_port = New System.Windows.Forms.TextBox()
        Me.txt_sip_server = New System.Windows.Forms.TextBox()
        Me.txt_sip_domain = New System.Windows.Forms.TextBox()
        Me.txt_sip_password = New System.Windows.Forms.TextBox()
        Me.txt_sip_authname = New System.Windows.Forms.TextBox()
        Me.txt_sip_displayname = New System.Windows.Forms.TextBox()
        Me.txt_sip_username = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cbx_audio_ring = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chk_disable_dsp = New System.Windows.Forms.CheckBox()
        Me.chk_audio_ans = New System.Windows.Forms.CheckBox()
        Me.chk_audio_agc = New System.Windows.Forms.CheckBox()
        Me.chk_audio_gcn = New System.Windows.Forms.CheckBox()
        Me.chk_audio_vad = New System.Windows.Forms.CheckBox()
        Me.chk_audio_aec = New System.Windows.Forms.CheckBox()
        Me.chk_audiocodec_speex = New System.Windows.Forms.CheckBox()
        Me.chk_audiocodec_opus = New System.Windows.Forms.CheckBox()
        Me.chk_audiocodec_g7221 = New System.Windows.Forms.CheckBox()
        Me.chk_audiocodec_g722 = New System.Windows.Forms.CheckBox()
        Me.chk_audiocodec_amr = New System.Windows.Forms.CheckBox()
        Me.chk_audiocodec_gsm = New System.Windows.Forms.CheckBox()
        Me.chk_audiocodec_ilbc = New System.Windows.Forms.CheckBox()
        Me.chk_audiocodec_g729 = New System.Windows.Forms.CheckBox()
        Me.chk_audiocodec_pcma = New System.Windows.Forms.CheckBox()
        Me.chk_audiocodec_pcmu = New System.Windows.Forms.CheckBox()
        Me.blb_codecs = New System.Windows.Forms.Label()
        Me.cbx_audio_mic = New System.Windows.Forms.ComboBox()
        Me.cbx_audio_speaker = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl_speacker = New System.Windows.Forms.Label()
        Me.chk_auto_answer_video = New System.Windows.Forms.CheckBox()
        Me.chk_enable_video_calls = New System.Windows.Forms.CheckBox()
        Me.cbx_video_resolution = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chk_videocodec_vp8 = New System.Windows.Forms.CheckBox()
        Me.chk_videocodec_h264 = New System.Windows.Forms.CheckBox()
        Me.chk_videocodec_h2631998 = New System.Windows.Forms.CheckBox()
        Me.chk_videocodec_h263 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cbx_video_camera = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmd_open_folder_audio = New System.Windows.Forms.Button()
        Me.txt_record_call_path = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chk_record_call = New System.Windows.Forms.CheckBox()
        Me.cmd_clean_all = New System.Windows.Forms.Button()
        Me.lbl_frame_rate = New System.Windows.Forms.Label()
        Me.lbl_quality_valor = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.trk_record_frame_rate = New System.Windows.Forms.TrackBar()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.trk_record_video_quality = New System.Windows.Forms.TrackBar()
        Me.cmdSaveSettings = New System.Windows.Forms.Button()
        Me.cmdCancelSettings = New System.Windows.Forms.Button()
        Me.fdl_browser = New System.Windows.Forms.FolderBrowserDialog()
        Me.lbl_bit_rate = New System.Windows.Forms.Label()
        Me.trk_record_bit_rate = New System.Windows.Forms.TrackBar()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.trk_record_tamanho = New System.Windows.Forms.TrackBar()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lbl_video_size = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.img_sair = New System.Windows.Forms.PictureBox()
        Me.img_header = New System.Windows.Forms.PictureBox()
        Me.txt_transfer_code = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabPage2.SuspendLayout()
        CType(Me.trk_record_frame_rate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trk_record_video_quality, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trk_record_bit_rate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trk_record_tamanho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        CType(Me.img_sair, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_header, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbx_srtp
        '
        Me.cbx_srtp.FormattingEnabled = True
        Me.cbx_srtp.Location = New System.Drawing.Point(331, 17)
        Me.cbx_srtp.Name = "cbx_srtp"
        Me.cbx_srtp.Size = New System.Drawing.Size(149, 21)
        Me.cbx_srtp.TabIndex = 22
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(304, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Srtp"
        '
        'chk_sip_register
        '
        Me.chk_sip_register.AutoSize = True
        Me.chk_sip_register.Location = New System.Drawing.Point(86, 177)
        Me.chk_sip_register.Name = "chk_sip_register"
        Me.chk_sip_register.Size = New System.Drawing.Size(118, 17)
        Me.chk_sip_register.TabIndex = 20
        Me.chk_sip_register.Text = "Registrar conta SIP"
        Me.chk_sip_register.UseVisualStyleBackColor = True
        '
        'cbx_transport_type
        '
        Me.cbx_transport_type.FormattingEnabled = True
        Me.cbx_transport_type.Location = New System.Drawing.Point(331, 73)
        Me.cbx_transport_type.Name = "cbx_transport_type"
        Me.cbx_transport_type.Size = New System.Drawing.Size(149, 21)
        Me.cbx_transport_type.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(272, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Transporte"
        '
        'txt_stun_port
        '
        Me.txt_stun_port.Location = New System.Drawing.Point(331, 128)
        Me.txt_stun_port.Name = "txt_stun_port"
        Me.txt_stun_port.Size = New System.Drawing.Size(149, 20)
        Me.txt_stun_port.TabIndex = 17
        '
        'txt_stun_server
        '
        Me.txt_stun_server.Location = New System.Drawing.Point(331, 102)
        Me.txt_stun_server.Name = "txt_stun_server"
        Me.txt_stun_server.Size = New System.Drawing.Size(149, 20)
        Me.txt_stun_server.TabIndex = 16
        '
        'txt_sip_port
        '
        Me.txt_sip_port.Location = New System.Drawing.Point(331, 47)
        Me.txt_sip_port.Name = "txt_sip_port"
        Me.txt_sip_port.Size = New System.Drawing.Size(149, 20)
        Me.txt_sip_port.TabIndex = 15
        '
        'txt_sip_server
        '
        Me.txt_sip_server.Location = New System.Drawing.Point(86, 125)
        Me.txt_sip_server.Name = "txt_sip_server"
        Me.txt_sip_server.Size = New System.Drawing.Size(149, 20)
        Me.txt_sip_server.TabIndex = 14
        '
        'txt_sip_domain
        '
        Me.txt_sip_domain.Location = New System.Drawing.Point(86, 151)
        Me.txt_sip_domain.Name = "txt_sip_domain"
        Me.txt_sip_domain.Size = New System.Drawing.Size(149, 20)
        Me.txt_sip_domain.TabIndex = 13
        '
        'txt_sip_password
        '
        Me.txt_sip_password.Location = New System.Drawing.Point(86, 99)
        Me.txt_sip_password.Name = "txt_sip_password"
        Me.txt_sip_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_sip_password.Size = New System.Drawing.Size(149, 20)
        Me.txt_sip_password.TabIndex = 12
        '
        'txt_sip_authname
        '
        Me.txt_sip_authname.Location = New System.Drawing.Point(86, 73)
        Me.txt_sip_authname.Name = "txt_sip_authname"
        Me.txt_sip_authname.Size = New System.Drawing.Size(149, 20)
        Me.txt_sip_authname.TabIndex = 11
        '
        'txt_sip_displayname
        '
        Me.txt_sip_displayname.Location = New System.Drawing.Point(86, 47)
        Me.txt_sip_displayname.Name = "txt_sip_displayname"
        Me.txt_sip_displayname.Size = New System.Drawing.Size(149, 20)
        Me.txt_sip_displayname.TabIndex = 10
        '
        'txt_sip_username
        '
        Me.txt_sip_username.Location = New System.Drawing.Point(86, 18)
        Me.txt_sip_username.Name = "txt_sip_username"
        Me.txt_sip_username.Size = New System.Drawing.Size(149, 20)
        Me.txt_sip_username.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(273, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Porta Stun"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(278, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Porta SIP"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(51, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Login"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(46, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Senha"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(259, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Servidor Stun"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Servidor SIP"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(39, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Domínio"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(49, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nome"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ramal"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cbx_audio_ring)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.chk_disable_dsp)
        Me.TabPage2.Controls.Add(Me.chk_audio_ans)
        Me.TabPage2.Controls.Add(Me.chk_audio_agc)
        Me.TabPage2.Controls.Add(Me.chk_audio_gcn)
        Me.TabPage2.Controls.Add(Me.chk_audio_vad)
        Me.TabPage2.Controls.Add(Me.chk_audio_aec)
        Me.TabPage2.Controls.Add(Me.chk_audiocodec_speex)
        Me.TabPage2.Controls.Add(Me.chk_audiocodec_opus)
        Me.TabPage2.Controls.Add(Me.chk_audiocodec_g7221)
        Me.TabPage2.Controls.Add(Me.chk_audiocodec_g722)
        Me.TabPage2.Controls.Add(Me.chk_audiocodec_amr)
        Me.TabPage2.Controls.Add(Me.chk_audiocodec_gsm)
        Me.TabPage2.Controls.Add(Me.chk_audiocodec_ilbc)
        Me.TabPage2.Controls.Add(Me.chk_audiocodec_g729)
        Me.TabPage2.Controls.Add(Me.chk_audiocodec_pcma)
        Me.TabPage2.Controls.Add(Me.chk_audiocodec_pcmu)
        Me.TabPage2.Controls.Add(Me.blb_codecs)
        Me.TabPage2.Controls.Add(Me.cbx_audio_mic)
        Me.TabPage2.Controls.Add(Me.cbx_audio_speaker)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.lbl_speacker)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(501, 277)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Áudio"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cbx_audio_ring
        '
        Me.cbx_audio_ring.FormattingEnabled = True
        Me.cbx_audio_ring.Location = New System.Drawing.Point(91, 70)
        Me.cbx_audio_ring.Name = "cbx_audio_ring"
        Me.cbx_audio_ring.Size = New System.Drawing.Size(348, 21)
        Me.cbx_audio_ring.TabIndex = 26
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(38, 70)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 13)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "Toque"
        '
        'chk_disable_dsp
        '
        Me.chk_disable_dsp.AutoSize = True
        Me.chk_disable_dsp.Location = New System.Drawing.Point(92, 241)
        Me.chk_disable_dsp.Name = "chk_disable_dsp"
        Me.chk_disable_dsp.Size = New System.Drawing.Size(100, 17)
        Me.chk_disable_dsp.TabIndex = 24
        Me.chk_disable_dsp.Text = "Desabilitar DSP"
        Me.chk_disable_dsp.UseVisualStyleBackColor = True
        '
        'chk_audio_ans
        '
        Me.chk_audio_ans.AutoSize = True
        Me.chk_audio_ans.Location = New System.Drawing.Point(90, 208)
        Me.chk_audio_ans.Name = "chk_audio_ans"
        Me.chk_audio_ans.Size = New System.Drawing.Size(48, 17)
        Me.chk_audio_ans.TabIndex = 23
        Me.chk_audio_ans.Text = "ANS"
        Me.chk_audio_ans.UseVisualStyleBackColor = True
        '
        'chk_audio_agc
        '
        Me.chk_audio_agc.AutoSize = True
        Me.chk_audio_agc.Location = New System.Drawing.Point(353, 185)
        Me.chk_audio_agc.Name = "chk_audio_agc"
        Me.chk_audio_agc.Size = New System.Drawing.Size(48, 17)
        Me.chk_audio_agc.TabIndex = 22
        Me.chk_audio_agc.Text = "AGC"
        Me.chk_audio_agc.UseVisualStyleBackColor = True
        '
        'chk_audio_gcn
        '
        Me.chk_audio_gcn.AutoSize = True
        Me.chk_audio_gcn.Location = New System.Drawing.Point(267, 185)
        Me.chk_audio_gcn.Name = "chk_audio_gcn"
        Me.chk_audio_gcn.Size = New System.Drawing.Size(49, 17)
        Me.chk_audio_gcn.TabIndex = 21
        Me.chk_audio_gcn.Text = "CGN"
        Me.chk_audio_gcn.UseVisualStyleBackColor = True
        '
        'chk_audio_vad
        '
        Me.chk_audio_vad.AutoSize = True
        Me.chk_audio_vad.Location = New System.Drawing.Point(176, 185)
        Me.chk_audio_vad.Name = "chk_audio_vad"
        Me.chk_audio_vad.Size = New System.Drawing.Size(48, 17)
        Me.chk_audio_vad.TabIndex = 20
        Me.chk_audio_vad.Text = "VAD"
        Me.chk_audio_vad.UseVisualStyleBackColor = True
        '
        'chk_audio_aec
        '
        Me.chk_audio_aec.AutoSize = True
        Me.chk_audio_aec.Location = New System.Drawing.Point(90, 185)
        Me.chk_audio_aec.Name = "chk_audio_aec"
        Me.chk_audio_aec.Size = New System.Drawing.Size(47, 17)
        Me.chk_audio_aec.TabIndex = 19
        Me.chk_audio_aec.Text = "AEC"
        Me.chk_audio_aec.UseVisualStyleBackColor = True
        '
        'chk_audiocodec_speex
        '
        Me.chk_audiocodec_speex.AutoSize = True
        Me.chk_audiocodec_speex.Location = New System.Drawing.Point(353, 124)
        Me.chk_audiocodec_speex.Name = "chk_audiocodec_speex"
        Me.chk_audiocodec_speex.Size = New System.Drawing.Size(61, 17)
        Me.chk_audiocodec_speex.TabIndex = 17
        Me.chk_audiocodec_speex.Text = "SPEEX"
        Me.chk_audiocodec_speex.UseVisualStyleBackColor = True
        '
        'chk_audiocodec_opus
        '
        Me.chk_audiocodec_opus.AutoSize = True
        Me.chk_audiocodec_opus.Location = New System.Drawing.Point(353, 101)
        Me.chk_audiocodec_opus.Name = "chk_audiocodec_opus"
        Me.chk_audiocodec_opus.Size = New System.Drawing.Size(56, 17)
        Me.chk_audiocodec_opus.TabIndex = 16
        Me.chk_audiocodec_opus.Text = "OPUS"
        Me.chk_audiocodec_opus.UseVisualStyleBackColor = True
        '
        'chk_audiocodec_g7221
        '
        Me.chk_audiocodec_g7221.AutoSize = True
        Me.chk_audiocodec_g7221.Location = New System.Drawing.Point(176, 147)
        Me.chk_audiocodec_g7221.Name = "chk_audiocodec_g7221"
        Me.chk_audiocodec_g7221.Size = New System.Drawing.Size(64, 17)
        Me.chk_audiocodec_g7221.TabIndex = 14
        Me.chk_audiocodec_g7221.Text = "G.722.1"
        Me.chk_audiocodec_g7221.UseVisualStyleBackColor = True
        '
        'chk_audiocodec_g722
        '
        Me.chk_audiocodec_g722.AutoSize = True
        Me.chk_audiocodec_g722.Location = New System.Drawing.Point(90, 147)
        Me.chk_audiocodec_g722.Name = "chk_audiocodec_g722"
        Me.chk_audiocodec_g722.Size = New System.Drawing.Size(55, 17)
        Me.chk_audiocodec_g722.TabIndex = 13
        Me.chk_audiocodec_g722.Text = "G.722"
        Me.chk_audiocodec_g722.UseVisualStyleBackColor = True
        '
        'chk_audiocodec_amr
        '
        Me.chk_audiocodec_amr.AutoSize = True
        Me.chk_audiocodec_amr.Location = New System.Drawing.Point(267, 124)
        Me.chk_audiocodec_amr.Name = "chk_audiocodec_amr"
        Me.chk_audiocodec_amr.Size = New System.Drawing.Size(50, 17)
        Me.chk_audiocodec_amr.TabIndex = 12
        Me.chk_audiocodec_amr.Text = "AMR"
        Me.chk_audiocodec_amr.UseVisualStyleBackColor = True
        '
        'chk_audiocodec_gsm
        '
        Me.chk_audiocodec_gsm.AutoSize = True
        Me.chk_audiocodec_gsm.Location = New System.Drawing.Point(176, 124)
        Me.chk_audiocodec_gsm.Name = "chk_audiocodec_gsm"
        Me.chk_audiocodec_gsm.Size = New System.Drawing.Size(50, 17)
        Me.chk_audiocodec_gsm.TabIndex = 11
        Me.chk_audiocodec_gsm.Text = "GSM"
        Me.chk_audiocodec_gsm.UseVisualStyleBackColor = True
        '
        'chk_audiocodec_ilbc
        '
        Me.chk_audiocodec_ilbc.AutoSize = True
        Me.chk_audiocodec_ilbc.Location = New System.Drawing.Point(90, 124)
        Me.chk_audiocodec_ilbc.Name = "chk_audiocodec_ilbc"
        Me.chk_audiocodec_ilbc.Size = New System.Drawing.Size(49, 17)
        Me.chk_audiocodec_ilbc.TabIndex = 10
        Me.chk_audiocodec_ilbc.Text = "ILBC"
        Me.chk_audiocodec_ilbc.UseVisualStyleBackColor = True
        '
        'chk_audiocodec_g729
        '
        Me.chk_audiocodec_g729.AutoSize = True
        Me.chk_audiocodec_g729.Location = New System.Drawing.Point(267, 101)
        Me.chk_audiocodec_g729.Name = "chk_audiocodec_g729"
        Me.chk_audiocodec_g729.Size = New System.Drawing.Size(55, 17)
        Me.chk_audiocodec_g729.TabIndex = 9
        Me.chk_audiocodec_g729.Text = "G.729"
        Me.chk_audiocodec_g729.UseVisualStyleBackColor = True
        '
        'chk_audiocodec_pcma
        '
        Me.chk_audiocodec_pcma.AutoSize = True
        Me.chk_audiocodec_pcma.Location = New System.Drawing.Point(176, 101)
        Me.chk_audiocodec_pcma.Name = "chk_audiocodec_pcma"
        Me.chk_audiocodec_pcma.Size = New System.Drawing.Size(56, 17)
        Me.chk_audiocodec_pcma.TabIndex = 8
        Me.chk_audiocodec_pcma.Text = "PCMA"
        Me.chk_audiocodec_pcma.UseVisualStyleBackColor = True
        '
        'chk_audiocodec_pcmu
        '
        Me.chk_audiocodec_pcmu.AutoSize = True
        Me.chk_audiocodec_pcmu.Location = New System.Drawing.Point(90, 101)
        Me.chk_audiocodec_pcmu.Name = "chk_audiocodec_pcmu"
        Me.chk_audiocodec_pcmu.Size = New System.Drawing.Size(57, 17)
        Me.chk_audiocodec_pcmu.TabIndex = 7
        Me.chk_audiocodec_pcmu.Text = "PCMU"
        Me.chk_audiocodec_pcmu.UseVisualStyleBackColor = True
        '
        'blb_codecs
        '
        Me.blb_codecs.AutoSize = True
        Me.blb_codecs.Location = New System.Drawing.Point(33, 102)
        Me.blb_codecs.Name = "blb_codecs"
        Me.blb_codecs.Size = New System.Drawing.Size(43, 13)
        Me.blb_codecs.TabIndex = 6
        Me.blb_codecs.Text = "Codecs"
        '
        'cbx_audio_mic
        '
        Me.cbx_audio_mic.FormattingEnabled = True
        Me.cbx_audio_mic.Location = New System.Drawing.Point(90, 43)
        Me.cbx_audio_mic.Name = "cbx_audio_mic"
        Me.cbx_audio_mic.Size = New System.Drawing.Size(348, 21)
        Me.cbx_audio_mic.TabIndex = 3
        '
        'cbx_audio_speaker
        '
        Me.cbx_audio_speaker.FormattingEnabled = True
        Me.cbx_audio_speaker.Location = New System.Drawing.Point(90, 15)
        Me.cbx_audio_speaker.Name = "cbx_audio_speaker"
        Me.cbx_audio_speaker.Size = New System.Drawing.Size(348, 21)
        Me.cbx_audio_speaker.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(22, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Microfone"
        '
        'lbl_speacker
        '
        Me.lbl_speacker.AutoSize = True
        Me.lbl_speacker.Location = New System.Drawing.Point(45, 18)
        Me.lbl_speacker.Name = "lbl_speacker"
        Me.lbl_speacker.Size = New System.Drawing.Size(31, 13)
        Me.lbl_speacker.TabIndex = 0
        Me.lbl_speacker.Text = "Fone"
        '
        'chk_auto_answer_video
        '
        Me.chk_auto_answer_video.AutoSize = True
        Me.chk_auto_answer_video.Location = New System.Drawing.Point(872, 309)
        Me.chk_auto_answer_video.Name = "chk_auto_answer_video"
        Me.chk_auto_answer_video.Size = New System.Drawing.Size(141, 17)
        Me.chk_auto_answer_video.TabIndex = 36
        Me.chk_auto_answer_video.Text = "Enviar video ao atendier"
        Me.chk_auto_answer_video.UseVisualStyleBackColor = True
        '
        'chk_enable_video_calls
        '
        Me.chk_enable_video_calls.AutoSize = True
        Me.chk_enable_video_calls.Location = New System.Drawing.Point(872, 286)
        Me.chk_enable_video_calls.Name = "chk_enable_video_calls"
        Me.chk_enable_video_calls.Size = New System.Drawing.Size(156, 17)
        Me.chk_enable_video_calls.TabIndex = 35
        Me.chk_enable_video_calls.Text = "Permitir chamadas de video"
        Me.chk_enable_video_calls.UseVisualStyleBackColor = True
        '
        'cbx_video_resolution
        '
        Me.cbx_video_resolution.FormattingEnabled = True
        Me.cbx_video_resolution.Location = New System.Drawing.Point(872, 333)
        Me.cbx_video_resolution.Name = "cbx_video_resolution"
        Me.cbx_video_resolution.Size = New System.Drawing.Size(141, 21)
        Me.cbx_video_resolution.TabIndex = 34
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(796, 341)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Resolução"
        '
        'chk_videocodec_vp8
        '
        Me.chk_videocodec_vp8.AutoSize = True
        Me.chk_videocodec_vp8.Location = New System.Drawing.Point(1101, 392)
        Me.chk_videocodec_vp8.Name = "chk_videocodec_vp8"
        Me.chk_videocodec_vp8.Size = New System.Drawing.Size(46, 17)
        Me.chk_videocodec_vp8.TabIndex = 32
        Me.chk_videocodec_vp8.Text = "VP8"
        Me.chk_videocodec_vp8.UseVisualStyleBackColor = True
        '
        'chk_videocodec_h264
        '
        Me.chk_videocodec_h264.AutoSize = True
        Me.chk_videocodec_h264.Location = New System.Drawing.Point(1031, 392)
        Me.chk_videocodec_h264.Name = "chk_videocodec_h264"
        Me.chk_videocodec_h264.Size = New System.Drawing.Size(52, 17)
        Me.chk_videocodec_h264.TabIndex = 31
        Me.chk_videocodec_h264.Text = "H264"
        Me.chk_videocodec_h264.UseVisualStyleBackColor = True
        '
        'chk_videocodec_h2631998
        '
        Me.chk_videocodec_h2631998.AutoSize = True
        Me.chk_videocodec_h2631998.Location = New System.Drawing.Point(935, 392)
        Me.chk_videocodec_h2631998.Name = "chk_videocodec_h2631998"
        Me.chk_videocodec_h2631998.Size = New System.Drawing.Size(79, 17)
        Me.chk_videocodec_h2631998.TabIndex = 30
        Me.chk_videocodec_h2631998.Text = "H263-1998"
        Me.chk_videocodec_h2631998.UseVisualStyleBackColor = True
        '
        'chk_videocodec_h263
        '
        Me.chk_videocodec_h263.AutoSize = True
        Me.chk_videocodec_h263.Location = New System.Drawing.Point(872, 392)
        Me.chk_videocodec_h263.Name = "chk_videocodec_h263"
        Me.chk_videocodec_h263.Size = New System.Drawing.Size(52, 17)
        Me.chk_videocodec_h263.TabIndex = 29
        Me.chk_videocodec_h263.Text = "H263"
        Me.chk_videocodec_h263.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(810, 392)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Codecs"
        '
        'cbx_video_camera
        '
        Me.cbx_video_camera.FormattingEnabled = True
        Me.cbx_video_camera.Location = New System.Drawing.Point(872, 362)
        Me.cbx_video_camera.Name = "cbx_video_camera"
        Me.cbx_video_camera.Size = New System.Drawing.Size(348, 21)
        Me.cbx_video_camera.TabIndex = 27
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(810, 365)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Camera"
        '
        'cmd_open_folder_audio
        '
        Me.cmd_open_folder_audio.Location = New System.Drawing.Point(1201, 228)
        Me.cmd_open_folder_audio.Name = "cmd_open_folder_audio"
        Me.cmd_open_folder_audio.Size = New System.Drawing.Size(29, 21)
        Me.cmd_open_folder_audio.TabIndex = 7
        Me.cmd_open_folder_audio.Text = "..."
        Me.cmd_open_folder_audio.UseVisualStyleBackColor = True
        '
        'txt_record_call_path
        '
        Me.txt_record_call_path.Location = New System.Drawing.Point(902, 229)
        Me.txt_record_call_path.Name = "txt_record_call_path"
        Me.txt_record_call_path.Size = New System.Drawing.Size(293, 20)
        Me.txt_record_call_path.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(785, 232)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(111, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Gravar chamadas em:"
        '
        'chk_record_call
        '
        Me.chk_record_call.AutoSize = True
        Me.chk_record_call.Location = New System.Drawing.Point(902, 206)
        Me.chk_record_call.Name = "chk_record_call"
        Me.chk_record_call.Size = New System.Drawing.Size(111, 17)
        Me.chk_record_call.TabIndex = 3
        Me.chk_record_call.Text = "Gravar Chamadas"
        Me.chk_record_call.UseVisualStyleBackColor = True
        '
        'cmd_clean_all
        '
        Me.cmd_clean_all.Location = New System.Drawing.Point(635, 278)
        Me.cmd_clean_all.Name = "cmd_clean_all"
        Me.cmd_clean_all.Size = New System.Drawing.Size(146, 21)
        Me.cmd_clean_all.TabIndex = 3
        Me.cmd_clean_all.Text = "Limpar Configuraçoes"
        Me.cmd_clean_all.UseVisualStyleBackColor = True
        '
        'lbl_frame_rate
        '
        Me.lbl_frame_rate.AutoSize = True
        Me.lbl_frame_rate.Location = New System.Drawing.Point(871, 80)
        Me.lbl_frame_rate.Name = "lbl_frame_rate"
        Me.lbl_frame_rate.Size = New System.Drawing.Size(19, 13)
        Me.lbl_frame_rate.TabIndex = 13
        Me.lbl_frame_rate.Text = "10"
        '
        'lbl_quality_valor
        '
        Me.lbl_quality_valor.AutoSize = True
        Me.lbl_quality_valor.Location = New System.Drawing.Point(871, 108)
        Me.lbl_quality_valor.Name = "lbl_quality_valor"
        Me.lbl_quality_valor.Size = New System.Drawing.Size(19, 13)
        Me.lbl_quality_valor.TabIndex = 12
        Me.lbl_quality_valor.Text = "10"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(647, 74)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 13)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "Frame Rate"
        '
        'trk_record_frame_rate
        '
        Me.trk_record_frame_rate.AutoSize = False
        Me.trk_record_frame_rate.BackColor = System.Drawing.Color.White
        Me.trk_record_frame_rate.Location = New System.Drawing.Point(715, 74)
        Me.trk_record_frame_rate.Maximum = 24
        Me.trk_record_frame_rate.Minimum = 5
        Me.trk_record_frame_rate.Name = "trk_record_frame_rate"
        Me.trk_record_frame_rate.Size = New System.Drawing.Size(157, 25)
        Me.trk_record_frame_rate.TabIndex = 10
        Me.trk_record_frame_rate.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trk_record_frame_rate.Value = 5
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(652, 102)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Qualidade"
        '
        'trk_record_video_quality
        '
        Me.trk_record_video_quality.AutoSize = False
        Me.trk_record_video_quality.BackColor = System.Drawing.Color.White
        Me.trk_record_video_quality.Location = New System.Drawing.Point(715, 102)
        Me.trk_record_video_quality.Maximum = 100
        Me.trk_record_video_quality.Minimum = 1
        Me.trk_record_video_quality.Name = "trk_record_video_quality"
        Me.trk_record_video_quality.Size = New System.Drawing.Size(157, 25)
        Me.trk_record_video_quality.TabIndex = 8
        Me.trk_record_video_quality.TickFrequency = 5
        Me.trk_record_video_quality.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trk_record_video_quality.Value = 1
        '
        'cmdSaveSettings
        '
        Me.cmdSaveSettings.FlatAppearance.BorderSize = 0
        Me.cmdSaveSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSaveSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.cmdSaveSettings.Location = New System.Drawing.Point(456, 368)
        Me.cmdSaveSettings.Name = "cmdSaveSettings"
        Me.cmdSaveSettings.Size = New System.Drawing.Size(57, 21)
        Me.cmdSaveSettings.TabIndex = 1
        Me.cmdSaveSettings.Text = "OK"
        Me.cmdSaveSettings.UseVisualStyleBackColor = True
        '
        'cmdCancelSettings
        '
        Me.cmdCancelSettings.FlatAppearance.BorderSize = 0
        Me.cmdCancelSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.cmdCancelSettings.Location = New System.Drawing.Point(393, 369)
        Me.cmdCancelSettings.Name = "cmdCancelSettings"
        Me.cmdCancelSettings.Size = New System.Drawing.Size(57, 21)
        Me.cmdCancelSettings.TabIndex = 2
        Me.cmdCancelSettings.Text = "Cancelar"
        Me.cmdCancelSettings.UseVisualStyleBackColor = True
        '
        'lbl_bit_rate
        '
        Me.lbl_bit_rate.AutoSize = True
        Me.lbl_bit_rate.Location = New System.Drawing.Point(871, 53)
        Me.lbl_bit_rate.Name = "lbl_bit_rate"
        Me.lbl_bit_rate.Size = New System.Drawing.Size(19, 13)
        Me.lbl_bit_rate.TabIndex = 15
        Me.lbl_bit_rate.Text = "10"
        '
        'trk_record_bit_rate
        '
        Me.trk_record_bit_rate.AutoSize = False
        Me.trk_record_bit_rate.BackColor = System.Drawing.Color.White
        Me.trk_record_bit_rate.Location = New System.Drawing.Point(715, 47)
        Me.trk_record_bit_rate.Maximum = 48
        Me.trk_record_bit_rate.Minimum = 24
        Me.trk_record_bit_rate.Name = "trk_record_bit_rate"
        Me.trk_record_bit_rate.Size = New System.Drawing.Size(157, 25)
        Me.trk_record_bit_rate.SmallChange = 4
        Me.trk_record_bit_rate.TabIndex = 13
        Me.trk_record_bit_rate.TickFrequency = 5
        Me.trk_record_bit_rate.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trk_record_bit_rate.Value = 48
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(664, 53)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 13)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "Bit Rate"
        '
        'trk_record_tamanho
        '
        Me.trk_record_tamanho.AutoSize = False
        Me.trk_record_tamanho.BackColor = System.Drawing.Color.White
        Me.trk_record_tamanho.Location = New System.Drawing.Point(715, 22)
        Me.trk_record_tamanho.Maximum = 100
        Me.trk_record_tamanho.Minimum = 30
        Me.trk_record_tamanho.Name = "trk_record_tamanho"
        Me.trk_record_tamanho.Size = New System.Drawing.Size(157, 25)
        Me.trk_record_tamanho.SmallChange = 10
        Me.trk_record_tamanho.TabIndex = 16
        Me.trk_record_tamanho.TickFrequency = 5
        Me.trk_record_tamanho.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trk_record_tamanho.Value = 30
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(664, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(52, 13)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "Tamanho"
        '
        'lbl_video_size
        '
        Me.lbl_video_size.AutoSize = True
        Me.lbl_video_size.Location = New System.Drawing.Point(871, 28)
        Me.lbl_video_size.Name = "lbl_video_size"
        Me.lbl_video_size.Size = New System.Drawing.Size(19, 13)
        Me.lbl_video_size.TabIndex = 18
        Me.lbl_video_size.Text = "10"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cbx_srtp)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.chk_sip_register)
        Me.TabPage1.Controls.Add(Me.cbx_transport_type)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txt_stun_port)
        Me.TabPage1.Controls.Add(Me.txt_stun_server)
        Me.TabPage1.Controls.Add(Me.txt_sip_port)
        Me.TabPage1.Controls.Add(Me.txt_sip_server)
        Me.TabPage1.Controls.Add(Me.txt_sip_domain)
        Me.TabPage1.Controls.Add(Me.txt_sip_password)
        Me.TabPage1.Controls.Add(Me.txt_sip_authname)
        Me.TabPage1.Controls.Add(Me.txt_sip_displayname)
        Me.TabPage1.Controls.Add(Me.txt_sip_username)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(501, 277)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "SIP"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 59)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(509, 303)
        Me.TabControl1.TabIndex = 0
        '
        'img_sair
        '
        Me.img_sair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_sair.Image = CType(resources.GetObject("img_sair.Image"), System.Drawing.Image)
        Me.img_sair.Location = New System.Drawing.Point(485, 12)
        Me.img_sair.Name = "img_sair"
        Me.img_sair.Size = New System.Drawing.Size(12, 11)
        Me.img_sair.TabIndex = 81
        Me.img_sair.TabStop = False
        '
        'img_header
        '
        Me.img_header.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.img_header.Image = CType(resources.GetObject("img_header.Image"), System.Drawing.Image)
        Me.img_header.Location = New System.Drawing.Point(0, 0)
        Me.img_header.Margin = New System.Windows.Forms.Padding(0)
        Me.img_header.Name = "img_header"
        Me.img_header.Size = New System.Drawing.Size(547, 40)
        Me.img_header.TabIndex = 80
        Me.img_header.TabStop = False
        '
        'txt_transfer_code
        '
        Me.txt_transfer_code.Location = New System.Drawing.Point(1031, 68)
        Me.txt_transfer_code.Name = "txt_transfer_code"
        Me.txt_transfer_code.Size = New System.Drawing.Size(149, 20)
        Me.txt_transfer_code.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(955, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Transferencia"
        '
        'frm_settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(525, 406)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txt_transfer_code)
        Me.Controls.Add(Me.img_sair)
        Me.Controls.Add(Me.img_header)
        Me.Controls.Add(Me.cmd_open_folder_audio)
        Me.Controls.Add(Me.chk_auto_answer_video)
        Me.Controls.Add(Me.txt_record_call_path)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cmd_clean_all)
        Me.Controls.Add(Me.chk_record_call)
        Me.Controls.Add(Me.chk_enable_video_calls)
        Me.Controls.Add(Me.cbx_video_resolution)
        Me.Controls.Add(Me.lbl_video_size)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.trk_record_tamanho)
        Me.Controls.Add(Me.chk_videocodec_vp8)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.chk_videocodec_h264)
        Me.Controls.Add(Me.cmdCancelSettings)
        Me.Controls.Add(Me.chk_videocodec_h2631998)
        Me.Controls.Add(Me.lbl_bit_rate)
        Me.Controls.Add(Me.chk_videocodec_h263)
        Me.Controls.Add(Me.cmdSaveSettings)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lbl_quality_valor)
        Me.Controls.Add(Me.cbx_video_camera)
        Me.Controls.Add(Me.trk_record_bit_rate)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.trk_record_video_quality)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lbl_frame_rate)
        Me.Controls.Add(Me.trk_record_frame_rate)
        Me.Controls.Add(Me.Label21)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_settings"
        Me.Text = "Configurações"
        Me.TopMost = True
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.trk_record_frame_rate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trk_record_video_quality, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trk_record_bit_rate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trk_record_tamanho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.img_sair, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_header, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_stun_port As System.Windows.Forms.TextBox
    Friend WithEvents txt_stun_server As System.Windows.Forms.TextBox
    Friend WithEvents txt_sip_port As System.Windows.Forms.TextBox
    Friend WithEvents txt_sip_server As System.Windows.Forms.TextBox
    Friend WithEvents txt_sip_domain As System.Windows.Forms.TextBox
    Friend WithEvents txt_sip_password As System.Windows.Forms.TextBox
    Friend WithEvents txt_sip_authname As System.Windows.Forms.TextBox
    Friend WithEvents txt_sip_displayname As System.Windows.Forms.TextBox
    Friend WithEvents txt_sip_username As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdSaveSettings As System.Windows.Forms.Button
    Friend WithEvents cmdCancelSettings As System.Windows.Forms.Button
    Friend WithEvents cbx_transport_type As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbx_audio_mic As System.Windows.Forms.ComboBox
    Friend WithEvents cbx_audio_speaker As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl_speacker As System.Windows.Forms.Label
    Friend WithEvents chk_audiocodec_speex As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audiocodec_opus As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audiocodec_g7221 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audiocodec_g722 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audiocodec_amr As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audiocodec_gsm As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audiocodec_ilbc As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audiocodec_g729 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audiocodec_pcma As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audiocodec_pcmu As System.Windows.Forms.CheckBox
    Friend WithEvents blb_codecs As System.Windows.Forms.Label
    Friend WithEvents chk_sip_register As System.Windows.Forms.CheckBox
    Friend WithEvents cbx_srtp As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chk_enable_video_calls As System.Windows.Forms.CheckBox
    Friend WithEvents cbx_video_resolution As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chk_videocodec_vp8 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_videocodec_h264 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_videocodec_h2631998 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_videocodec_h263 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cbx_video_camera As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chk_audio_ans As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audio_agc As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audio_gcn As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audio_vad As System.Windows.Forms.CheckBox
    Friend WithEvents chk_audio_aec As System.Windows.Forms.CheckBox
    Friend WithEvents chk_disable_dsp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_auto_answer_video As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_open_folder_audio As System.Windows.Forms.Button
    Friend WithEvents txt_record_call_path As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chk_record_call As System.Windows.Forms.CheckBox
    Friend WithEvents fdl_browser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmd_clean_all As System.Windows.Forms.Button
    Friend WithEvents lbl_frame_rate As System.Windows.Forms.Label
    Friend WithEvents lbl_quality_valor As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents trk_record_frame_rate As System.Windows.Forms.TrackBar
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents trk_record_video_quality As System.Windows.Forms.TrackBar
    Friend WithEvents lbl_video_size As System.Windows.Forms.Label
    Friend WithEvents trk_record_tamanho As System.Windows.Forms.TrackBar
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lbl_bit_rate As System.Windows.Forms.Label
    Friend WithEvents trk_record_bit_rate As System.Windows.Forms.TrackBar
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents img_sair As System.Windows.Forms.PictureBox
    Friend WithEvents img_header As System.Windows.Forms.PictureBox
    Friend WithEvents txt_transfer_code As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbx_audio_ring As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
