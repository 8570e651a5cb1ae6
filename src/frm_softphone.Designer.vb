Partial Class frm_softphone
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle117 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle118 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_softphone))
        Me.pnl_keyboard = New System.Windows.Forms.Panel()
        Me.btn_key_sharp = New System.Windows.Forms.Button()
        Me.btn_key_0 = New System.Windows.Forms.Button()
        Me.btn_key_ast = New System.Windows.Forms.Button()
        Me.btn_key_9 = New System.Windows.Forms.Button()
        Me.btn_key_8 = New System.Windows.Forms.Button()
        Me.btn_key_7 = New System.Windows.Forms.Button()
        Me.btn_key_6 = New System.Windows.Forms.Button()
        Me.btn_key_5 = New System.Windows.Forms.Button()
        Me.btn_key_4 = New System.Windows.Forms.Button()
        Me.btn_key_3 = New System.Windows.Forms.Button()
        Me.btn_key_2 = New System.Windows.Forms.Button()
        Me.btn_key_1 = New System.Windows.Forms.Button()
        Me.lbl_calltime = New System.Windows.Forms.Label()
        Me.lbl_codec = New System.Windows.Forms.Label()
        Me.lbl_display = New System.Windows.Forms.Label()
        Me.lbl_message = New System.Windows.Forms.Label()
        Me.lbl_dnd = New System.Windows.Forms.Label()
        Me.lbl_aa = New System.Windows.Forms.Label()
        Me.cmd_transfer = New System.Windows.Forms.Button()
        Me.ComboBoxLines = New System.Windows.Forms.ComboBox()
        Me.tmr_session = New System.Windows.Forms.Timer(Me.components)
        Me.dgv_call_sessions = New System.Windows.Forms.DataGridView()
        Me.Linha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.callerId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.callerIdName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.callDST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.callStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.callWay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vCodec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ACodec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sessionId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HoldState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.State = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recvState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OSId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.isRefer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dmID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.oDmId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbx_uid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbx_ura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.session_state = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.conference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.img_minimizar = New System.Windows.Forms.PictureBox()
        Me.img_config = New System.Windows.Forms.PictureBox()
        Me.tmr_play_ring = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn_line_2 = New System.Windows.Forms.Button()
        Me.btn_line_6 = New System.Windows.Forms.Button()
        Me.btn_line_5 = New System.Windows.Forms.Button()
        Me.btn_line_4 = New System.Windows.Forms.Button()
        Me.btn_line_3 = New System.Windows.Forms.Button()
        Me.btn_line_1 = New System.Windows.Forms.Button()
        Me.txt_keep_focus = New System.Windows.Forms.TextBox()
        Me.img_aways_on_top = New System.Windows.Forms.PictureBox()
        Me.tray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.img_sair = New System.Windows.Forms.PictureBox()
        Me.main_pannel = New System.Windows.Forms.Panel()
        Me.pnl_volume = New System.Windows.Forms.Panel()
        Me.img_mic_status = New System.Windows.Forms.PictureBox()
        Me.img_audio_mode = New System.Windows.Forms.PictureBox()
        Me.trk_speaker2 = New System.Windows.Forms.TrackBar()
        Me.pnl_call_history = New System.Windows.Forms.Panel()
        Me.Call_history20 = New SOFTPHONE.call_history()
        Me.Call_history19 = New SOFTPHONE.call_history()
        Me.Call_history18 = New SOFTPHONE.call_history()
        Me.Call_history17 = New SOFTPHONE.call_history()
        Me.Call_history16 = New SOFTPHONE.call_history()
        Me.Call_history15 = New SOFTPHONE.call_history()
        Me.Call_history14 = New SOFTPHONE.call_history()
        Me.Call_history13 = New SOFTPHONE.call_history()
        Me.Call_history12 = New SOFTPHONE.call_history()
        Me.Call_history11 = New SOFTPHONE.call_history()
        Me.Call_history10 = New SOFTPHONE.call_history()
        Me.Call_history9 = New SOFTPHONE.call_history()
        Me.Call_history8 = New SOFTPHONE.call_history()
        Me.Call_history7 = New SOFTPHONE.call_history()
        Me.Call_history6 = New SOFTPHONE.call_history()
        Me.Call_history5 = New SOFTPHONE.call_history()
        Me.Call_history4 = New SOFTPHONE.call_history()
        Me.Call_history3 = New SOFTPHONE.call_history()
        Me.Call_history2 = New SOFTPHONE.call_history()
        Me.Call_history1 = New SOFTPHONE.call_history()
        Me.trk_speaker = New MetroFramework.Controls.MetroTrackBar()
        Me.trk_microphone = New MetroFramework.Controls.MetroTrackBar()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.img_botton_display = New System.Windows.Forms.PictureBox()
        Me.tmr_form_resize = New System.Windows.Forms.Timer(Me.components)
        Me.txt_log = New System.Windows.Forms.TextBox()
        Me.img_main_pannel = New System.Windows.Forms.Panel()
        Me.img_call_conference = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.img_panel_mode = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.img_linha_6 = New System.Windows.Forms.PictureBox()
        Me.img_linha_1 = New System.Windows.Forms.PictureBox()
        Me.img_linha_5 = New System.Windows.Forms.PictureBox()
        Me.img_linha_2 = New System.Windows.Forms.PictureBox()
        Me.img_linha_4 = New System.Windows.Forms.PictureBox()
        Me.img_linha_3 = New System.Windows.Forms.PictureBox()
        Me.img_btn_config = New System.Windows.Forms.PictureBox()
        Me.lbl_cfw = New System.Windows.Forms.Label()
        Me.img_menu = New System.Windows.Forms.PictureBox()
        Me.lbl_name = New System.Windows.Forms.Label()
        Me.img_key_pad = New System.Windows.Forms.PictureBox()
        Me.pnl_rodape = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.pnl_despausar = New System.Windows.Forms.Panel()
        Me.img_play = New System.Windows.Forms.PictureBox()
        Me.img_video_form2 = New System.Windows.Forms.PictureBox()
        Me.img_transfer2 = New System.Windows.Forms.PictureBox()
        Me.img_desligar2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.pnl_chamar = New System.Windows.Forms.Panel()
        Me.img_chamar = New System.Windows.Forms.PictureBox()
        Me.img_chamar_video = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.pnl_desligar = New System.Windows.Forms.Panel()
        Me.img_video_form = New System.Windows.Forms.PictureBox()
        Me.img_transfer = New System.Windows.Forms.PictureBox()
        Me.img_desligar = New System.Windows.Forms.PictureBox()
        Me.img_pausa = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pnl_atender = New System.Windows.Forms.Panel()
        Me.img_atender = New System.Windows.Forms.PictureBox()
        Me.img_rejeitar = New System.Windows.Forms.PictureBox()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.img_conferencia_2 = New System.Windows.Forms.PictureBox()
        Me.img_conferencia = New System.Windows.Forms.PictureBox()
        Me.img_header = New System.Windows.Forms.PictureBox()
        Me.lbl_form_size = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.img_lib_keypad = New System.Windows.Forms.PictureBox()
        Me.img_lib_atender = New System.Windows.Forms.PictureBox()
        Me.img_lib_camera = New System.Windows.Forms.PictureBox()
        Me.img_lib_desligar = New System.Windows.Forms.PictureBox()
        Me.img_lib_transfer = New System.Windows.Forms.PictureBox()
        Me.img_lib_pause = New System.Windows.Forms.PictureBox()
        Me.img_lib_play = New System.Windows.Forms.PictureBox()
        Me.img_lib_keypad_over = New System.Windows.Forms.PictureBox()
        Me.img_lib_atender_over = New System.Windows.Forms.PictureBox()
        Me.img_lib_camera_over = New System.Windows.Forms.PictureBox()
        Me.img_lib_desligar_over = New System.Windows.Forms.PictureBox()
        Me.img_lib_transfer_over = New System.Windows.Forms.PictureBox()
        Me.img_lib_pause_over = New System.Windows.Forms.PictureBox()
        Me.img_lib_play_over = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.img_lib_pause_on = New System.Windows.Forms.PictureBox()
        Me.img_atender_2 = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.img_lib_linha_6_busy = New System.Windows.Forms.PictureBox()
        Me.img_lib_linha_1_busy = New System.Windows.Forms.PictureBox()
        Me.img_lib_linha_5_busy = New System.Windows.Forms.PictureBox()
        Me.img_lib_linha_2_busy = New System.Windows.Forms.PictureBox()
        Me.img_lib_linha_4_busy = New System.Windows.Forms.PictureBox()
        Me.img_lib_linha_3_busy = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.img_lib_linha_6_idle = New System.Windows.Forms.PictureBox()
        Me.img_lib_linha_1_idle = New System.Windows.Forms.PictureBox()
        Me.img_lib_linha_5_idle = New System.Windows.Forms.PictureBox()
        Me.img_lib_linha_2_idle = New System.Windows.Forms.PictureBox()
        Me.img_lib_linha_4_idle = New System.Windows.Forms.PictureBox()
        Me.img_lib_linha_3_idle = New System.Windows.Forms.PictureBox()
        Me.img_lib_btn_config_over = New System.Windows.Forms.PictureBox()
        Me.img_lib_btn_config = New System.Windows.Forms.PictureBox()
        Me.img_lib_keypad_over2 = New System.Windows.Forms.PictureBox()
        Me.img_lib_mic = New System.Windows.Forms.PictureBox()
        Me.img_lib_mic_mute = New System.Windows.Forms.PictureBox()
        Me.img_lib_chamada_recebida = New System.Windows.Forms.PictureBox()
        Me.img_lib_chamada_efetuada = New System.Windows.Forms.PictureBox()
        Me.img_lib_chamada_perdida = New System.Windows.Forms.PictureBox()
        Me.img_lib_panel_mode_clock = New System.Windows.Forms.PictureBox()
        Me.img_lib_panel_mode_keypad = New System.Windows.Forms.PictureBox()
        Me.img_lib_conference = New System.Windows.Forms.PictureBox()
        Me.img_lib_conference_over = New System.Windows.Forms.PictureBox()
        Me.img_lib_callconference_off = New System.Windows.Forms.PictureBox()
        Me.img_lib_callconference_on = New System.Windows.Forms.PictureBox()
        Me.img_lib_menu_item_on = New System.Windows.Forms.PictureBox()
        Me.img_lib_menu_item_off = New System.Windows.Forms.PictureBox()
        Me.img_lib_phone = New System.Windows.Forms.PictureBox()
        Me.img_lib_config = New System.Windows.Forms.PictureBox()
        Me.img_lib_headset = New System.Windows.Forms.PictureBox()
        Me.img_lib_speaker = New System.Windows.Forms.PictureBox()
        Me.img_lib_config_preto = New System.Windows.Forms.PictureBox()
        Me.img_lib_close = New System.Windows.Forms.PictureBox()
        Me.tmr_hardware_monitor = New System.Windows.Forms.Timer(Me.components)
        Me.img_lib_menu_update = New System.Windows.Forms.PictureBox()
        Me.img_backspace = New System.Windows.Forms.PictureBox()
        Me.MainMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_config = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_dnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_aa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucwf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_aways_on_top = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_update = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_sair = New System.Windows.Forms.ToolStripMenuItem()
        Me.audioModeMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_headset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_viva_voz = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_audio_config = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSoftphone = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_abrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_tray_sair = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl_keyboard.SuspendLayout()
        CType(Me.dgv_call_sessions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_minimizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_config, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.img_aways_on_top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_sair, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.main_pannel.SuspendLayout()
        Me.pnl_volume.SuspendLayout()
        CType(Me.img_mic_status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_audio_mode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trk_speaker2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_call_history.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_botton_display, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.img_main_pannel.SuspendLayout()
        CType(Me.img_call_conference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_panel_mode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.img_linha_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_linha_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_linha_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_linha_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_linha_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_linha_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_btn_config, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_menu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_key_pad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_rodape.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_despausar.SuspendLayout()
        CType(Me.img_play, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_video_form2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_transfer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_desligar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_chamar.SuspendLayout()
        CType(Me.img_chamar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_chamar_video, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_desligar.SuspendLayout()
        CType(Me.img_video_form, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_transfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_desligar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_pausa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_atender.SuspendLayout()
        CType(Me.img_atender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_rejeitar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_conferencia_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_conferencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_header, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_keypad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_atender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_camera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_desligar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_transfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_pause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_play, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_keypad_over, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_atender_over, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_camera_over, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_desligar_over, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_transfer_over, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_pause_over, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_play_over, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_pause_on, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_atender_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.img_lib_linha_6_busy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_linha_1_busy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_linha_5_busy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_linha_2_busy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_linha_4_busy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_linha_3_busy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.img_lib_linha_6_idle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_linha_1_idle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_linha_5_idle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_linha_2_idle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_linha_4_idle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_linha_3_idle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_btn_config_over, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_btn_config, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_keypad_over2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_mic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_mic_mute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_chamada_recebida, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_chamada_efetuada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_chamada_perdida, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_panel_mode_clock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_panel_mode_keypad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_conference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_conference_over, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_callconference_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_callconference_on, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_menu_item_on, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_menu_item_off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_config, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_headset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_speaker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_config_preto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_close, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_lib_menu_update, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_backspace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_keyboard
        '
        Me.pnl_keyboard.Controls.Add(Me.btn_key_sharp)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_0)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_ast)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_9)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_8)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_7)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_6)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_5)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_4)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_3)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_2)
        Me.pnl_keyboard.Controls.Add(Me.btn_key_1)
        Me.pnl_keyboard.Location = New System.Drawing.Point(0, -1)
        Me.pnl_keyboard.Name = "pnl_keyboard"
        Me.pnl_keyboard.Size = New System.Drawing.Size(310, 248)
        Me.pnl_keyboard.TabIndex = 64
        '
        'btn_key_sharp
        '
        Me.btn_key_sharp.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_sharp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_sharp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_sharp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_sharp.Location = New System.Drawing.Point(198, 178)
        Me.btn_key_sharp.Name = "btn_key_sharp"
        Me.btn_key_sharp.Size = New System.Drawing.Size(102, 60)
        Me.btn_key_sharp.TabIndex = 23
        Me.btn_key_sharp.TabStop = False
        Me.btn_key_sharp.Text = "#"
        Me.btn_key_sharp.UseVisualStyleBackColor = True
        '
        'btn_key_0
        '
        Me.btn_key_0.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_0.Location = New System.Drawing.Point(99, 178)
        Me.btn_key_0.Name = "btn_key_0"
        Me.btn_key_0.Size = New System.Drawing.Size(100, 60)
        Me.btn_key_0.TabIndex = 22
        Me.btn_key_0.TabStop = False
        Me.btn_key_0.Text = "0"
        Me.btn_key_0.UseVisualStyleBackColor = True
        '
        'btn_key_ast
        '
        Me.btn_key_ast.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_ast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_ast.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_ast.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_ast.Location = New System.Drawing.Point(-1, 178)
        Me.btn_key_ast.Name = "btn_key_ast"
        Me.btn_key_ast.Size = New System.Drawing.Size(101, 60)
        Me.btn_key_ast.TabIndex = 21
        Me.btn_key_ast.TabStop = False
        Me.btn_key_ast.Text = "*"
        Me.btn_key_ast.UseVisualStyleBackColor = True
        '
        'btn_key_9
        '
        Me.btn_key_9.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_9.Location = New System.Drawing.Point(198, 119)
        Me.btn_key_9.Name = "btn_key_9"
        Me.btn_key_9.Size = New System.Drawing.Size(102, 60)
        Me.btn_key_9.TabIndex = 20
        Me.btn_key_9.TabStop = False
        Me.btn_key_9.Text = "9"
        Me.btn_key_9.UseVisualStyleBackColor = True
        '
        'btn_key_8
        '
        Me.btn_key_8.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_8.Location = New System.Drawing.Point(99, 119)
        Me.btn_key_8.Name = "btn_key_8"
        Me.btn_key_8.Size = New System.Drawing.Size(100, 60)
        Me.btn_key_8.TabIndex = 19
        Me.btn_key_8.TabStop = False
        Me.btn_key_8.Text = "8"
        Me.btn_key_8.UseVisualStyleBackColor = True
        '
        'btn_key_7
        '
        Me.btn_key_7.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_7.Location = New System.Drawing.Point(-1, 119)
        Me.btn_key_7.Name = "btn_key_7"
        Me.btn_key_7.Size = New System.Drawing.Size(101, 60)
        Me.btn_key_7.TabIndex = 18
        Me.btn_key_7.TabStop = False
        Me.btn_key_7.Text = "7"
        Me.btn_key_7.UseVisualStyleBackColor = True
        '
        'btn_key_6
        '
        Me.btn_key_6.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_6.Location = New System.Drawing.Point(198, 60)
        Me.btn_key_6.Name = "btn_key_6"
        Me.btn_key_6.Size = New System.Drawing.Size(102, 60)
        Me.btn_key_6.TabIndex = 17
        Me.btn_key_6.TabStop = False
        Me.btn_key_6.Text = "6"
        Me.btn_key_6.UseVisualStyleBackColor = True
        '
        'btn_key_5
        '
        Me.btn_key_5.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_5.Location = New System.Drawing.Point(99, 60)
        Me.btn_key_5.Name = "btn_key_5"
        Me.btn_key_5.Size = New System.Drawing.Size(100, 60)
        Me.btn_key_5.TabIndex = 16
        Me.btn_key_5.TabStop = False
        Me.btn_key_5.Text = "5"
        Me.btn_key_5.UseVisualStyleBackColor = True
        '
        'btn_key_4
        '
        Me.btn_key_4.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_4.Location = New System.Drawing.Point(-1, 60)
        Me.btn_key_4.Name = "btn_key_4"
        Me.btn_key_4.Size = New System.Drawing.Size(101, 60)
        Me.btn_key_4.TabIndex = 15
        Me.btn_key_4.TabStop = False
        Me.btn_key_4.Text = "4"
        Me.btn_key_4.UseVisualStyleBackColor = True
        '
        'btn_key_3
        '
        Me.btn_key_3.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_3.Location = New System.Drawing.Point(198, 1)
        Me.btn_key_3.Name = "btn_key_3"
        Me.btn_key_3.Size = New System.Drawing.Size(102, 60)
        Me.btn_key_3.TabIndex = 14
        Me.btn_key_3.TabStop = False
        Me.btn_key_3.Text = "3"
        Me.btn_key_3.UseVisualStyleBackColor = True
        '
        'btn_key_2
        '
        Me.btn_key_2.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_2.Location = New System.Drawing.Point(99, 1)
        Me.btn_key_2.Name = "btn_key_2"
        Me.btn_key_2.Size = New System.Drawing.Size(100, 60)
        Me.btn_key_2.TabIndex = 13
        Me.btn_key_2.TabStop = False
        Me.btn_key_2.Text = "2"
        Me.btn_key_2.UseVisualStyleBackColor = True
        '
        'btn_key_1
        '
        Me.btn_key_1.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_key_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_key_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_key_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btn_key_1.Location = New System.Drawing.Point(-1, 1)
        Me.btn_key_1.Name = "btn_key_1"
        Me.btn_key_1.Size = New System.Drawing.Size(101, 60)
        Me.btn_key_1.TabIndex = 12
        Me.btn_key_1.TabStop = False
        Me.btn_key_1.Text = "1"
        Me.btn_key_1.UseVisualStyleBackColor = True
        '
        'lbl_calltime
        '
        Me.lbl_calltime.AutoSize = True
        Me.lbl_calltime.ForeColor = System.Drawing.Color.Gray
        Me.lbl_calltime.Location = New System.Drawing.Point(323, 75)
        Me.lbl_calltime.Name = "lbl_calltime"
        Me.lbl_calltime.Size = New System.Drawing.Size(49, 13)
        Me.lbl_calltime.TabIndex = 6
        Me.lbl_calltime.Text = "00:00:21"
        '
        'lbl_codec
        '
        Me.lbl_codec.AutoSize = True
        Me.lbl_codec.ForeColor = System.Drawing.Color.Gray
        Me.lbl_codec.Location = New System.Drawing.Point(648, 13)
        Me.lbl_codec.Name = "lbl_codec"
        Me.lbl_codec.Size = New System.Drawing.Size(31, 13)
        Me.lbl_codec.TabIndex = 5
        Me.lbl_codec.Text = "g729"
        '
        'lbl_display
        '
        Me.lbl_display.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_display.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_display.Location = New System.Drawing.Point(77, 33)
        Me.lbl_display.Name = "lbl_display"
        Me.lbl_display.Size = New System.Drawing.Size(291, 40)
        Me.lbl_display.TabIndex = 1
        Me.lbl_display.Text = "lbl_display"
        Me.lbl_display.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_message
        '
        Me.lbl_message.ForeColor = System.Drawing.Color.Gray
        Me.lbl_message.Location = New System.Drawing.Point(82, 75)
        Me.lbl_message.Name = "lbl_message"
        Me.lbl_message.Size = New System.Drawing.Size(235, 13)
        Me.lbl_message.TabIndex = 0
        Me.lbl_message.Text = "lbl_message"
        '
        'lbl_dnd
        '
        Me.lbl_dnd.AutoSize = True
        Me.lbl_dnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_dnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_dnd.ForeColor = System.Drawing.Color.Gray
        Me.lbl_dnd.Location = New System.Drawing.Point(81, 18)
        Me.lbl_dnd.Name = "lbl_dnd"
        Me.lbl_dnd.Size = New System.Drawing.Size(19, 13)
        Me.lbl_dnd.TabIndex = 7
        Me.lbl_dnd.Text = "np"
        Me.lbl_dnd.Visible = False
        '
        'lbl_aa
        '
        Me.lbl_aa.AutoSize = True
        Me.lbl_aa.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_aa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_aa.ForeColor = System.Drawing.Color.Gray
        Me.lbl_aa.Location = New System.Drawing.Point(99, 18)
        Me.lbl_aa.Name = "lbl_aa"
        Me.lbl_aa.Size = New System.Drawing.Size(19, 13)
        Me.lbl_aa.TabIndex = 8
        Me.lbl_aa.Text = "aa"
        Me.lbl_aa.Visible = False
        '
        'cmd_transfer
        '
        Me.cmd_transfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_transfer.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd_transfer.Location = New System.Drawing.Point(957, 57)
        Me.cmd_transfer.Name = "cmd_transfer"
        Me.cmd_transfer.Size = New System.Drawing.Size(76, 24)
        Me.cmd_transfer.TabIndex = 1
        Me.cmd_transfer.TabStop = False
        Me.cmd_transfer.Text = "Transferir"
        Me.cmd_transfer.UseVisualStyleBackColor = True
        '
        'ComboBoxLines
        '
        Me.ComboBoxLines.FormattingEnabled = True
        Me.ComboBoxLines.Location = New System.Drawing.Point(436, 60)
        Me.ComboBoxLines.Name = "ComboBoxLines"
        Me.ComboBoxLines.Size = New System.Drawing.Size(229, 21)
        Me.ComboBoxLines.TabIndex = 11
        '
        'tmr_session
        '
        Me.tmr_session.Interval = 125
        '
        'dgv_call_sessions
        '
        DataGridViewCellStyle117.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle117.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle117.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle117.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle117.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle117.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_call_sessions.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle117
        Me.dgv_call_sessions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_call_sessions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Linha, Me.callerId, Me.callerIdName, Me.callDST, Me.callStart, Me.callWay, Me.Count, Me.vCodec, Me.ACodec, Me.sessionId, Me.HoldState, Me.State, Me.recvState, Me.OSId, Me.isRefer, Me.dmID, Me.oDmId, Me.cbx_uid, Me.cbx_ura, Me.session_state, Me.conference})
        DataGridViewCellStyle118.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle118.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle118.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle118.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle118.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle118.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_call_sessions.DefaultCellStyle = DataGridViewCellStyle118
        Me.dgv_call_sessions.Location = New System.Drawing.Point(505, 177)
        Me.dgv_call_sessions.Name = "dgv_call_sessions"
        Me.dgv_call_sessions.Size = New System.Drawing.Size(959, 268)
        Me.dgv_call_sessions.TabIndex = 54
        '
        'Linha
        '
        Me.Linha.HeaderText = "Linha"
        Me.Linha.Name = "Linha"
        Me.Linha.Width = 5
        '
        'callerId
        '
        Me.callerId.HeaderText = "callerId"
        Me.callerId.Name = "callerId"
        Me.callerId.Width = 90
        '
        'callerIdName
        '
        Me.callerIdName.HeaderText = "callerIdName"
        Me.callerIdName.Name = "callerIdName"
        Me.callerIdName.Width = 90
        '
        'callDST
        '
        Me.callDST.HeaderText = "dst"
        Me.callDST.Name = "callDST"
        Me.callDST.Width = 90
        '
        'callStart
        '
        Me.callStart.HeaderText = "callStart"
        Me.callStart.Name = "callStart"
        Me.callStart.Width = 60
        '
        'callWay
        '
        Me.callWay.HeaderText = "callWay"
        Me.callWay.Name = "callWay"
        Me.callWay.Width = 60
        '
        'Count
        '
        Me.Count.HeaderText = "Count"
        Me.Count.Name = "Count"
        Me.Count.Width = 5
        '
        'vCodec
        '
        Me.vCodec.HeaderText = "vCodec"
        Me.vCodec.Name = "vCodec"
        Me.vCodec.Width = 50
        '
        'ACodec
        '
        Me.ACodec.HeaderText = "Acodec"
        Me.ACodec.Name = "ACodec"
        Me.ACodec.Width = 50
        '
        'sessionId
        '
        Me.sessionId.HeaderText = "sessionId"
        Me.sessionId.Name = "sessionId"
        Me.sessionId.Width = 50
        '
        'HoldState
        '
        Me.HoldState.HeaderText = "HoldState"
        Me.HoldState.Name = "HoldState"
        Me.HoldState.Width = 60
        '
        'State
        '
        Me.State.HeaderText = "State"
        Me.State.Name = "State"
        Me.State.Width = 60
        '
        'recvState
        '
        Me.recvState.HeaderText = "recvState"
        Me.recvState.Name = "recvState"
        Me.recvState.Width = 60
        '
        'OSId
        '
        Me.OSId.HeaderText = "OSId"
        Me.OSId.Name = "OSId"
        Me.OSId.Width = 5
        '
        'isRefer
        '
        Me.isRefer.HeaderText = "isRefer"
        Me.isRefer.Name = "isRefer"
        Me.isRefer.Width = 5
        '
        'dmID
        '
        Me.dmID.HeaderText = "dmID"
        Me.dmID.Name = "dmID"
        Me.dmID.Width = 5
        '
        'oDmId
        '
        Me.oDmId.HeaderText = "oDmId"
        Me.oDmId.Name = "oDmId"
        Me.oDmId.Width = 5
        '
        'cbx_uid
        '
        Me.cbx_uid.HeaderText = "udi"
        Me.cbx_uid.Name = "cbx_uid"
        Me.cbx_uid.Width = 5
        '
        'cbx_ura
        '
        Me.cbx_ura.HeaderText = "ura"
        Me.cbx_ura.Name = "cbx_ura"
        Me.cbx_ura.Width = 5
        '
        'session_state
        '
        Me.session_state.HeaderText = "session_state"
        Me.session_state.Name = "session_state"
        Me.session_state.Width = 80
        '
        'conference
        '
        Me.conference.HeaderText = "conference"
        Me.conference.Name = "conference"
        Me.conference.Width = 70
        '
        'img_minimizar
        '
        Me.img_minimizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_minimizar.Image = CType(resources.GetObject("img_minimizar.Image"), System.Drawing.Image)
        Me.img_minimizar.Location = New System.Drawing.Point(282, 8)
        Me.img_minimizar.Name = "img_minimizar"
        Me.img_minimizar.Size = New System.Drawing.Size(12, 12)
        Me.img_minimizar.TabIndex = 57
        Me.img_minimizar.TabStop = False
        '
        'img_config
        '
        Me.img_config.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_config.Image = CType(resources.GetObject("img_config.Image"), System.Drawing.Image)
        Me.img_config.Location = New System.Drawing.Point(523, 23)
        Me.img_config.Name = "img_config"
        Me.img_config.Size = New System.Drawing.Size(12, 12)
        Me.img_config.TabIndex = 58
        Me.img_config.TabStop = False
        '
        'tmr_play_ring
        '
        Me.tmr_play_ring.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.btn_line_2)
        Me.Panel2.Controls.Add(Me.btn_line_6)
        Me.Panel2.Controls.Add(Me.btn_line_5)
        Me.Panel2.Controls.Add(Me.btn_line_4)
        Me.Panel2.Controls.Add(Me.btn_line_3)
        Me.Panel2.Controls.Add(Me.btn_line_1)
        Me.Panel2.ForeColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Location = New System.Drawing.Point(504, 146)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(328, 25)
        Me.Panel2.TabIndex = 62
        '
        'btn_line_2
        '
        Me.btn_line_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_line_2.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_line_2.FlatAppearance.BorderSize = 0
        Me.btn_line_2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.btn_line_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_line_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_line_2.ForeColor = System.Drawing.Color.White
        Me.btn_line_2.Location = New System.Drawing.Point(50, 0)
        Me.btn_line_2.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_line_2.Name = "btn_line_2"
        Me.btn_line_2.Size = New System.Drawing.Size(50, 25)
        Me.btn_line_2.TabIndex = 55
        Me.btn_line_2.Text = "2"
        Me.btn_line_2.UseVisualStyleBackColor = False
        '
        'btn_line_6
        '
        Me.btn_line_6.AllowDrop = True
        Me.btn_line_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.btn_line_6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.btn_line_6.FlatAppearance.BorderSize = 0
        Me.btn_line_6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.btn_line_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_line_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_line_6.ForeColor = System.Drawing.Color.DarkGray
        Me.btn_line_6.Location = New System.Drawing.Point(250, 0)
        Me.btn_line_6.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_line_6.Name = "btn_line_6"
        Me.btn_line_6.Size = New System.Drawing.Size(50, 25)
        Me.btn_line_6.TabIndex = 59
        Me.btn_line_6.Text = "6"
        Me.btn_line_6.UseVisualStyleBackColor = False
        '
        'btn_line_5
        '
        Me.btn_line_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.btn_line_5.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_line_5.FlatAppearance.BorderSize = 0
        Me.btn_line_5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.btn_line_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_line_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_line_5.ForeColor = System.Drawing.Color.DarkGray
        Me.btn_line_5.Location = New System.Drawing.Point(200, 0)
        Me.btn_line_5.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_line_5.Name = "btn_line_5"
        Me.btn_line_5.Size = New System.Drawing.Size(50, 25)
        Me.btn_line_5.TabIndex = 58
        Me.btn_line_5.Text = "5"
        Me.btn_line_5.UseVisualStyleBackColor = False
        '
        'btn_line_4
        '
        Me.btn_line_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.btn_line_4.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_line_4.FlatAppearance.BorderSize = 0
        Me.btn_line_4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.btn_line_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_line_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_line_4.ForeColor = System.Drawing.Color.LightGray
        Me.btn_line_4.Location = New System.Drawing.Point(150, 0)
        Me.btn_line_4.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_line_4.Name = "btn_line_4"
        Me.btn_line_4.Size = New System.Drawing.Size(50, 25)
        Me.btn_line_4.TabIndex = 57
        Me.btn_line_4.Text = "4"
        Me.btn_line_4.UseVisualStyleBackColor = False
        '
        'btn_line_3
        '
        Me.btn_line_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.btn_line_3.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_line_3.FlatAppearance.BorderSize = 0
        Me.btn_line_3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.btn_line_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_line_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_line_3.ForeColor = System.Drawing.Color.DarkGray
        Me.btn_line_3.Location = New System.Drawing.Point(100, 0)
        Me.btn_line_3.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_line_3.Name = "btn_line_3"
        Me.btn_line_3.Size = New System.Drawing.Size(50, 25)
        Me.btn_line_3.TabIndex = 56
        Me.btn_line_3.Text = "3"
        Me.btn_line_3.UseVisualStyleBackColor = False
        '
        'btn_line_1
        '
        Me.btn_line_1.BackColor = System.Drawing.Color.Gold
        Me.btn_line_1.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_line_1.FlatAppearance.BorderSize = 0
        Me.btn_line_1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.btn_line_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_line_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_line_1.ForeColor = System.Drawing.Color.White
        Me.btn_line_1.Location = New System.Drawing.Point(0, 0)
        Me.btn_line_1.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_line_1.Name = "btn_line_1"
        Me.btn_line_1.Size = New System.Drawing.Size(50, 25)
        Me.btn_line_1.TabIndex = 54
        Me.btn_line_1.Text = "1"
        Me.btn_line_1.UseVisualStyleBackColor = False
        '
        'txt_keep_focus
        '
        Me.txt_keep_focus.Location = New System.Drawing.Point(436, 35)
        Me.txt_keep_focus.Name = "txt_keep_focus"
        Me.txt_keep_focus.Size = New System.Drawing.Size(229, 20)
        Me.txt_keep_focus.TabIndex = 63
        '
        'img_aways_on_top
        '
        Me.img_aways_on_top.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_aways_on_top.Image = CType(resources.GetObject("img_aways_on_top.Image"), System.Drawing.Image)
        Me.img_aways_on_top.Location = New System.Drawing.Point(506, 23)
        Me.img_aways_on_top.Name = "img_aways_on_top"
        Me.img_aways_on_top.Size = New System.Drawing.Size(12, 12)
        Me.img_aways_on_top.TabIndex = 70
        Me.img_aways_on_top.TabStop = False
        '
        'tray
        '
        Me.tray.Text = "Mivetro Softphone"
        Me.tray.Visible = True
        '
        'img_sair
        '
        Me.img_sair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_sair.Image = CType(resources.GetObject("img_sair.Image"), System.Drawing.Image)
        Me.img_sair.Location = New System.Drawing.Point(403, 13)
        Me.img_sair.Name = "img_sair"
        Me.img_sair.Size = New System.Drawing.Size(12, 12)
        Me.img_sair.TabIndex = 76
        Me.img_sair.TabStop = False
        '
        'main_pannel
        '
        Me.main_pannel.Controls.Add(Me.pnl_volume)
        Me.main_pannel.Controls.Add(Me.pnl_keyboard)
        Me.main_pannel.Controls.Add(Me.pnl_call_history)
        Me.main_pannel.Location = New System.Drawing.Point(0, 193)
        Me.main_pannel.Name = "main_pannel"
        Me.main_pannel.Size = New System.Drawing.Size(377, 289)
        Me.main_pannel.TabIndex = 77
        '
        'pnl_volume
        '
        Me.pnl_volume.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.pnl_volume.Controls.Add(Me.img_mic_status)
        Me.pnl_volume.Controls.Add(Me.img_audio_mode)
        Me.pnl_volume.Controls.Add(Me.trk_speaker2)
        Me.pnl_volume.Location = New System.Drawing.Point(0, 237)
        Me.pnl_volume.Name = "pnl_volume"
        Me.pnl_volume.Size = New System.Drawing.Size(328, 40)
        Me.pnl_volume.TabIndex = 92
        '
        'img_mic_status
        '
        Me.img_mic_status.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_mic_status.Image = CType(resources.GetObject("img_mic_status.Image"), System.Drawing.Image)
        Me.img_mic_status.Location = New System.Drawing.Point(8, 11)
        Me.img_mic_status.Name = "img_mic_status"
        Me.img_mic_status.Size = New System.Drawing.Size(16, 16)
        Me.img_mic_status.TabIndex = 109
        Me.img_mic_status.TabStop = False
        '
        'img_audio_mode
        '
        Me.img_audio_mode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_audio_mode.Image = CType(resources.GetObject("img_audio_mode.Image"), System.Drawing.Image)
        Me.img_audio_mode.Location = New System.Drawing.Point(32, 11)
        Me.img_audio_mode.Name = "img_audio_mode"
        Me.img_audio_mode.Size = New System.Drawing.Size(16, 16)
        Me.img_audio_mode.TabIndex = 63
        Me.img_audio_mode.TabStop = False
        '
        'trk_speaker2
        '
        Me.trk_speaker2.AutoSize = False
        Me.trk_speaker2.Location = New System.Drawing.Point(46, 9)
        Me.trk_speaker2.Margin = New System.Windows.Forms.Padding(0)
        Me.trk_speaker2.Maximum = 100
        Me.trk_speaker2.Name = "trk_speaker2"
        Me.trk_speaker2.Size = New System.Drawing.Size(254, 22)
        Me.trk_speaker2.TabIndex = 108
        Me.trk_speaker2.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'pnl_call_history
        '
        Me.pnl_call_history.AutoScroll = True
        Me.pnl_call_history.Controls.Add(Me.Call_history20)
        Me.pnl_call_history.Controls.Add(Me.Call_history19)
        Me.pnl_call_history.Controls.Add(Me.Call_history18)
        Me.pnl_call_history.Controls.Add(Me.Call_history17)
        Me.pnl_call_history.Controls.Add(Me.Call_history16)
        Me.pnl_call_history.Controls.Add(Me.Call_history15)
        Me.pnl_call_history.Controls.Add(Me.Call_history14)
        Me.pnl_call_history.Controls.Add(Me.Call_history13)
        Me.pnl_call_history.Controls.Add(Me.Call_history12)
        Me.pnl_call_history.Controls.Add(Me.Call_history11)
        Me.pnl_call_history.Controls.Add(Me.Call_history10)
        Me.pnl_call_history.Controls.Add(Me.Call_history9)
        Me.pnl_call_history.Controls.Add(Me.Call_history8)
        Me.pnl_call_history.Controls.Add(Me.Call_history7)
        Me.pnl_call_history.Controls.Add(Me.Call_history6)
        Me.pnl_call_history.Controls.Add(Me.Call_history5)
        Me.pnl_call_history.Controls.Add(Me.Call_history4)
        Me.pnl_call_history.Controls.Add(Me.Call_history3)
        Me.pnl_call_history.Controls.Add(Me.Call_history2)
        Me.pnl_call_history.Controls.Add(Me.Call_history1)
        Me.pnl_call_history.Location = New System.Drawing.Point(328, 8)
        Me.pnl_call_history.Name = "pnl_call_history"
        Me.pnl_call_history.Size = New System.Drawing.Size(300, 233)
        Me.pnl_call_history.TabIndex = 121
        '
        'Call_history20
        '
        Me.Call_history20.BackColor = System.Drawing.Color.White
        Me.Call_history20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history20.color_idle = System.Drawing.Color.White
        Me.Call_history20.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history20.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history20.Location = New System.Drawing.Point(0, 722)
        Me.Call_history20.Name = "Call_history20"
        Me.Call_history20.Size = New System.Drawing.Size(283, 38)
        Me.Call_history20.TabIndex = 19
        '
        'Call_history19
        '
        Me.Call_history19.BackColor = System.Drawing.Color.White
        Me.Call_history19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history19.color_idle = System.Drawing.Color.White
        Me.Call_history19.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history19.Location = New System.Drawing.Point(0, 684)
        Me.Call_history19.Name = "Call_history19"
        Me.Call_history19.Size = New System.Drawing.Size(283, 38)
        Me.Call_history19.TabIndex = 18
        '
        'Call_history18
        '
        Me.Call_history18.BackColor = System.Drawing.Color.White
        Me.Call_history18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history18.color_idle = System.Drawing.Color.White
        Me.Call_history18.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history18.Location = New System.Drawing.Point(0, 646)
        Me.Call_history18.Name = "Call_history18"
        Me.Call_history18.Size = New System.Drawing.Size(283, 38)
        Me.Call_history18.TabIndex = 17
        '
        'Call_history17
        '
        Me.Call_history17.BackColor = System.Drawing.Color.White
        Me.Call_history17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history17.color_idle = System.Drawing.Color.White
        Me.Call_history17.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history17.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history17.Location = New System.Drawing.Point(0, 608)
        Me.Call_history17.Name = "Call_history17"
        Me.Call_history17.Size = New System.Drawing.Size(283, 38)
        Me.Call_history17.TabIndex = 16
        '
        'Call_history16
        '
        Me.Call_history16.BackColor = System.Drawing.Color.White
        Me.Call_history16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history16.color_idle = System.Drawing.Color.White
        Me.Call_history16.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history16.Location = New System.Drawing.Point(0, 570)
        Me.Call_history16.Name = "Call_history16"
        Me.Call_history16.Size = New System.Drawing.Size(283, 38)
        Me.Call_history16.TabIndex = 15
        '
        'Call_history15
        '
        Me.Call_history15.BackColor = System.Drawing.Color.White
        Me.Call_history15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history15.color_idle = System.Drawing.Color.White
        Me.Call_history15.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history15.Location = New System.Drawing.Point(0, 532)
        Me.Call_history15.Name = "Call_history15"
        Me.Call_history15.Size = New System.Drawing.Size(283, 38)
        Me.Call_history15.TabIndex = 14
        '
        'Call_history14
        '
        Me.Call_history14.BackColor = System.Drawing.Color.White
        Me.Call_history14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history14.color_idle = System.Drawing.Color.White
        Me.Call_history14.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history14.Location = New System.Drawing.Point(0, 494)
        Me.Call_history14.Name = "Call_history14"
        Me.Call_history14.Size = New System.Drawing.Size(283, 38)
        Me.Call_history14.TabIndex = 13
        '
        'Call_history13
        '
        Me.Call_history13.BackColor = System.Drawing.Color.White
        Me.Call_history13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history13.color_idle = System.Drawing.Color.White
        Me.Call_history13.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history13.Location = New System.Drawing.Point(0, 456)
        Me.Call_history13.Name = "Call_history13"
        Me.Call_history13.Size = New System.Drawing.Size(283, 38)
        Me.Call_history13.TabIndex = 12
        '
        'Call_history12
        '
        Me.Call_history12.BackColor = System.Drawing.Color.White
        Me.Call_history12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history12.color_idle = System.Drawing.Color.White
        Me.Call_history12.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history12.Location = New System.Drawing.Point(0, 418)
        Me.Call_history12.Name = "Call_history12"
        Me.Call_history12.Size = New System.Drawing.Size(283, 38)
        Me.Call_history12.TabIndex = 11
        '
        'Call_history11
        '
        Me.Call_history11.BackColor = System.Drawing.Color.White
        Me.Call_history11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history11.color_idle = System.Drawing.Color.White
        Me.Call_history11.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history11.Location = New System.Drawing.Point(0, 380)
        Me.Call_history11.Name = "Call_history11"
        Me.Call_history11.Size = New System.Drawing.Size(283, 38)
        Me.Call_history11.TabIndex = 10
        '
        'Call_history10
        '
        Me.Call_history10.BackColor = System.Drawing.Color.White
        Me.Call_history10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history10.color_idle = System.Drawing.Color.White
        Me.Call_history10.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history10.Location = New System.Drawing.Point(0, 342)
        Me.Call_history10.Name = "Call_history10"
        Me.Call_history10.Size = New System.Drawing.Size(283, 38)
        Me.Call_history10.TabIndex = 9
        '
        'Call_history9
        '
        Me.Call_history9.BackColor = System.Drawing.Color.White
        Me.Call_history9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history9.color_idle = System.Drawing.Color.White
        Me.Call_history9.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history9.Location = New System.Drawing.Point(0, 304)
        Me.Call_history9.Name = "Call_history9"
        Me.Call_history9.Size = New System.Drawing.Size(283, 38)
        Me.Call_history9.TabIndex = 8
        '
        'Call_history8
        '
        Me.Call_history8.BackColor = System.Drawing.Color.White
        Me.Call_history8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history8.color_idle = System.Drawing.Color.White
        Me.Call_history8.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history8.Location = New System.Drawing.Point(0, 266)
        Me.Call_history8.Name = "Call_history8"
        Me.Call_history8.Size = New System.Drawing.Size(283, 38)
        Me.Call_history8.TabIndex = 7
        '
        'Call_history7
        '
        Me.Call_history7.BackColor = System.Drawing.Color.White
        Me.Call_history7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history7.color_idle = System.Drawing.Color.White
        Me.Call_history7.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history7.Location = New System.Drawing.Point(0, 228)
        Me.Call_history7.Name = "Call_history7"
        Me.Call_history7.Size = New System.Drawing.Size(283, 38)
        Me.Call_history7.TabIndex = 6
        '
        'Call_history6
        '
        Me.Call_history6.BackColor = System.Drawing.Color.White
        Me.Call_history6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history6.color_idle = System.Drawing.Color.White
        Me.Call_history6.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history6.Location = New System.Drawing.Point(0, 190)
        Me.Call_history6.Name = "Call_history6"
        Me.Call_history6.Size = New System.Drawing.Size(283, 38)
        Me.Call_history6.TabIndex = 5
        '
        'Call_history5
        '
        Me.Call_history5.BackColor = System.Drawing.Color.White
        Me.Call_history5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history5.color_idle = System.Drawing.Color.White
        Me.Call_history5.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history5.Location = New System.Drawing.Point(0, 152)
        Me.Call_history5.Name = "Call_history5"
        Me.Call_history5.Size = New System.Drawing.Size(283, 38)
        Me.Call_history5.TabIndex = 4
        '
        'Call_history4
        '
        Me.Call_history4.BackColor = System.Drawing.Color.White
        Me.Call_history4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history4.color_idle = System.Drawing.Color.White
        Me.Call_history4.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history4.Location = New System.Drawing.Point(0, 114)
        Me.Call_history4.Name = "Call_history4"
        Me.Call_history4.Size = New System.Drawing.Size(283, 38)
        Me.Call_history4.TabIndex = 3
        '
        'Call_history3
        '
        Me.Call_history3.BackColor = System.Drawing.Color.White
        Me.Call_history3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history3.color_idle = System.Drawing.Color.White
        Me.Call_history3.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history3.Location = New System.Drawing.Point(0, 76)
        Me.Call_history3.Name = "Call_history3"
        Me.Call_history3.Size = New System.Drawing.Size(283, 38)
        Me.Call_history3.TabIndex = 2
        '
        'Call_history2
        '
        Me.Call_history2.BackColor = System.Drawing.Color.White
        Me.Call_history2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history2.color_idle = System.Drawing.Color.White
        Me.Call_history2.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history2.Location = New System.Drawing.Point(0, 38)
        Me.Call_history2.Name = "Call_history2"
        Me.Call_history2.Size = New System.Drawing.Size(283, 38)
        Me.Call_history2.TabIndex = 1
        '
        'Call_history1
        '
        Me.Call_history1.BackColor = System.Drawing.Color.White
        Me.Call_history1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Call_history1.color_idle = System.Drawing.Color.White
        Me.Call_history1.color_over = System.Drawing.Color.WhiteSmoke
        Me.Call_history1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Call_history1.Location = New System.Drawing.Point(0, 0)
        Me.Call_history1.Name = "Call_history1"
        Me.Call_history1.Size = New System.Drawing.Size(283, 38)
        Me.Call_history1.TabIndex = 0
        '
        'trk_speaker
        '
        Me.trk_speaker.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.trk_speaker.BackgroundImage = CType(resources.GetObject("trk_speaker.BackgroundImage"), System.Drawing.Image)
        Me.trk_speaker.ForeColor = System.Drawing.Color.SteelBlue
        Me.trk_speaker.Location = New System.Drawing.Point(724, 53)
        Me.trk_speaker.Name = "trk_speaker"
        Me.trk_speaker.Size = New System.Drawing.Size(136, 23)
        Me.trk_speaker.TabIndex = 65
        Me.trk_speaker.Text = "MetroTrackBar1"
        '
        'trk_microphone
        '
        Me.trk_microphone.BackColor = System.Drawing.Color.Transparent
        Me.trk_microphone.Location = New System.Drawing.Point(724, 23)
        Me.trk_microphone.Name = "trk_microphone"
        Me.trk_microphone.Size = New System.Drawing.Size(136, 23)
        Me.trk_microphone.TabIndex = 66
        Me.trk_microphone.Text = "MetroTrackBar2"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(706, 26)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(20, 16)
        Me.PictureBox8.TabIndex = 62
        Me.PictureBox8.TabStop = False
        '
        'img_botton_display
        '
        Me.img_botton_display.Image = CType(resources.GetObject("img_botton_display.Image"), System.Drawing.Image)
        Me.img_botton_display.Location = New System.Drawing.Point(-23, 196)
        Me.img_botton_display.Margin = New System.Windows.Forms.Padding(0)
        Me.img_botton_display.Name = "img_botton_display"
        Me.img_botton_display.Size = New System.Drawing.Size(506, 1)
        Me.img_botton_display.TabIndex = 91
        Me.img_botton_display.TabStop = False
        Me.img_botton_display.Visible = False
        '
        'tmr_form_resize
        '
        Me.tmr_form_resize.Interval = 1
        '
        'txt_log
        '
        Me.txt_log.Location = New System.Drawing.Point(436, 87)
        Me.txt_log.Multiline = True
        Me.txt_log.Name = "txt_log"
        Me.txt_log.Size = New System.Drawing.Size(231, 39)
        Me.txt_log.TabIndex = 46
        '
        'img_main_pannel
        '
        Me.img_main_pannel.BackColor = System.Drawing.Color.Transparent
        Me.img_main_pannel.BackgroundImage = CType(resources.GetObject("img_main_pannel.BackgroundImage"), System.Drawing.Image)
        Me.img_main_pannel.Controls.Add(Me.img_backspace)
        Me.img_main_pannel.Controls.Add(Me.img_call_conference)
        Me.img_main_pannel.Controls.Add(Me.PictureBox11)
        Me.img_main_pannel.Controls.Add(Me.img_panel_mode)
        Me.img_main_pannel.Controls.Add(Me.Panel4)
        Me.img_main_pannel.Controls.Add(Me.img_btn_config)
        Me.img_main_pannel.Controls.Add(Me.lbl_cfw)
        Me.img_main_pannel.Controls.Add(Me.img_menu)
        Me.img_main_pannel.Controls.Add(Me.lbl_calltime)
        Me.img_main_pannel.Controls.Add(Me.lbl_dnd)
        Me.img_main_pannel.Controls.Add(Me.lbl_message)
        Me.img_main_pannel.Controls.Add(Me.lbl_display)
        Me.img_main_pannel.Controls.Add(Me.lbl_aa)
        Me.img_main_pannel.Location = New System.Drawing.Point(-75, 59)
        Me.img_main_pannel.Margin = New System.Windows.Forms.Padding(0)
        Me.img_main_pannel.Name = "img_main_pannel"
        Me.img_main_pannel.Size = New System.Drawing.Size(498, 138)
        Me.img_main_pannel.TabIndex = 81
        '
        'img_call_conference
        '
        Me.img_call_conference.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_call_conference.Image = CType(resources.GetObject("img_call_conference.Image"), System.Drawing.Image)
        Me.img_call_conference.Location = New System.Drawing.Point(286, 18)
        Me.img_call_conference.Name = "img_call_conference"
        Me.img_call_conference.Size = New System.Drawing.Size(40, 12)
        Me.img_call_conference.TabIndex = 118
        Me.img_call_conference.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(402, 18)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(12, 24)
        Me.PictureBox11.TabIndex = 117
        Me.PictureBox11.TabStop = False
        '
        'img_panel_mode
        '
        Me.img_panel_mode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_panel_mode.Image = CType(resources.GetObject("img_panel_mode.Image"), System.Drawing.Image)
        Me.img_panel_mode.Location = New System.Drawing.Point(331, 18)
        Me.img_panel_mode.Name = "img_panel_mode"
        Me.img_panel_mode.Size = New System.Drawing.Size(16, 16)
        Me.img_panel_mode.TabIndex = 116
        Me.img_panel_mode.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.img_linha_6)
        Me.Panel4.Controls.Add(Me.img_linha_1)
        Me.Panel4.Controls.Add(Me.img_linha_5)
        Me.Panel4.Controls.Add(Me.img_linha_2)
        Me.Panel4.Controls.Add(Me.img_linha_4)
        Me.Panel4.Controls.Add(Me.img_linha_3)
        Me.Panel4.Location = New System.Drawing.Point(75, 107)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(300, 20)
        Me.Panel4.TabIndex = 115
        '
        'img_linha_6
        '
        Me.img_linha_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_linha_6.Image = CType(resources.GetObject("img_linha_6.Image"), System.Drawing.Image)
        Me.img_linha_6.Location = New System.Drawing.Point(252, 0)
        Me.img_linha_6.Name = "img_linha_6"
        Me.img_linha_6.Size = New System.Drawing.Size(20, 20)
        Me.img_linha_6.TabIndex = 114
        Me.img_linha_6.TabStop = False
        '
        'img_linha_1
        '
        Me.img_linha_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_linha_1.Image = CType(resources.GetObject("img_linha_1.Image"), System.Drawing.Image)
        Me.img_linha_1.Location = New System.Drawing.Point(27, 0)
        Me.img_linha_1.Name = "img_linha_1"
        Me.img_linha_1.Size = New System.Drawing.Size(20, 20)
        Me.img_linha_1.TabIndex = 109
        Me.img_linha_1.TabStop = False
        '
        'img_linha_5
        '
        Me.img_linha_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_linha_5.Image = CType(resources.GetObject("img_linha_5.Image"), System.Drawing.Image)
        Me.img_linha_5.Location = New System.Drawing.Point(207, 0)
        Me.img_linha_5.Name = "img_linha_5"
        Me.img_linha_5.Size = New System.Drawing.Size(20, 20)
        Me.img_linha_5.TabIndex = 113
        Me.img_linha_5.TabStop = False
        '
        'img_linha_2
        '
        Me.img_linha_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_linha_2.Image = CType(resources.GetObject("img_linha_2.Image"), System.Drawing.Image)
        Me.img_linha_2.Location = New System.Drawing.Point(72, 0)
        Me.img_linha_2.Name = "img_linha_2"
        Me.img_linha_2.Size = New System.Drawing.Size(20, 20)
        Me.img_linha_2.TabIndex = 110
        Me.img_linha_2.TabStop = False
        '
        'img_linha_4
        '
        Me.img_linha_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_linha_4.Image = CType(resources.GetObject("img_linha_4.Image"), System.Drawing.Image)
        Me.img_linha_4.Location = New System.Drawing.Point(162, 0)
        Me.img_linha_4.Name = "img_linha_4"
        Me.img_linha_4.Size = New System.Drawing.Size(20, 20)
        Me.img_linha_4.TabIndex = 112
        Me.img_linha_4.TabStop = False
        '
        'img_linha_3
        '
        Me.img_linha_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_linha_3.Image = CType(resources.GetObject("img_linha_3.Image"), System.Drawing.Image)
        Me.img_linha_3.Location = New System.Drawing.Point(117, 0)
        Me.img_linha_3.Name = "img_linha_3"
        Me.img_linha_3.Size = New System.Drawing.Size(20, 20)
        Me.img_linha_3.TabIndex = 111
        Me.img_linha_3.TabStop = False
        '
        'img_btn_config
        '
        Me.img_btn_config.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_btn_config.Image = CType(resources.GetObject("img_btn_config.Image"), System.Drawing.Image)
        Me.img_btn_config.Location = New System.Drawing.Point(466, 72)
        Me.img_btn_config.Name = "img_btn_config"
        Me.img_btn_config.Size = New System.Drawing.Size(16, 16)
        Me.img_btn_config.TabIndex = 109
        Me.img_btn_config.TabStop = False
        '
        'lbl_cfw
        '
        Me.lbl_cfw.AutoSize = True
        Me.lbl_cfw.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cfw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cfw.ForeColor = System.Drawing.Color.Gray
        Me.lbl_cfw.Location = New System.Drawing.Point(118, 18)
        Me.lbl_cfw.Name = "lbl_cfw"
        Me.lbl_cfw.Size = New System.Drawing.Size(76, 13)
        Me.lbl_cfw.TabIndex = 94
        Me.lbl_cfw.Text = ">> 555010000"
        Me.lbl_cfw.Visible = False
        '
        'img_menu
        '
        Me.img_menu.BackColor = System.Drawing.Color.Transparent
        Me.img_menu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_menu.Image = CType(resources.GetObject("img_menu.Image"), System.Drawing.Image)
        Me.img_menu.Location = New System.Drawing.Point(356, 18)
        Me.img_menu.Name = "img_menu"
        Me.img_menu.Size = New System.Drawing.Size(8, 16)
        Me.img_menu.TabIndex = 89
        Me.img_menu.TabStop = False
        '
        'lbl_name
        '
        Me.lbl_name.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_name.Location = New System.Drawing.Point(1044, 53)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(54, 25)
        Me.lbl_name.TabIndex = 10
        Me.lbl_name.Text = "WN"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'img_key_pad
        '
        Me.img_key_pad.BackColor = System.Drawing.Color.Transparent
        Me.img_key_pad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_key_pad.Image = CType(resources.GetObject("img_key_pad.Image"), System.Drawing.Image)
        Me.img_key_pad.Location = New System.Drawing.Point(132, 0)
        Me.img_key_pad.Name = "img_key_pad"
        Me.img_key_pad.Size = New System.Drawing.Size(40, 40)
        Me.img_key_pad.TabIndex = 83
        Me.img_key_pad.TabStop = False
        '
        'pnl_rodape
        '
        Me.pnl_rodape.Controls.Add(Me.Label1)
        Me.pnl_rodape.Controls.Add(Me.img_key_pad)
        Me.pnl_rodape.Controls.Add(Me.PictureBox6)
        Me.pnl_rodape.Controls.Add(Me.pnl_despausar)
        Me.pnl_rodape.Controls.Add(Me.pnl_chamar)
        Me.pnl_rodape.Controls.Add(Me.pnl_desligar)
        Me.pnl_rodape.Controls.Add(Me.PictureBox2)
        Me.pnl_rodape.Controls.Add(Me.pnl_atender)
        Me.pnl_rodape.Controls.Add(Me.PictureBox7)
        Me.pnl_rodape.Location = New System.Drawing.Point(-3, 470)
        Me.pnl_rodape.Name = "pnl_rodape"
        Me.pnl_rodape.Size = New System.Drawing.Size(1538, 58)
        Me.pnl_rodape.TabIndex = 88
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(122, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 12)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "LansaLio"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(-3, 41)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(345, 20)
        Me.PictureBox6.TabIndex = 120
        Me.PictureBox6.TabStop = False
        '
        'pnl_despausar
        '
        Me.pnl_despausar.BackColor = System.Drawing.Color.Transparent
        Me.pnl_despausar.Controls.Add(Me.img_play)
        Me.pnl_despausar.Controls.Add(Me.img_video_form2)
        Me.pnl_despausar.Controls.Add(Me.img_transfer2)
        Me.pnl_despausar.Controls.Add(Me.img_desligar2)
        Me.pnl_despausar.Controls.Add(Me.PictureBox17)
        Me.pnl_despausar.Controls.Add(Me.PictureBox18)
        Me.pnl_despausar.ForeColor = System.Drawing.Color.Transparent
        Me.pnl_despausar.Location = New System.Drawing.Point(1137, 0)
        Me.pnl_despausar.Margin = New System.Windows.Forms.Padding(0)
        Me.pnl_despausar.Name = "pnl_despausar"
        Me.pnl_despausar.Size = New System.Drawing.Size(351, 40)
        Me.pnl_despausar.TabIndex = 93
        '
        'img_play
        '
        Me.img_play.BackColor = System.Drawing.Color.Transparent
        Me.img_play.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_play.ErrorImage = CType(resources.GetObject("img_play.ErrorImage"), System.Drawing.Image)
        Me.img_play.Image = CType(resources.GetObject("img_play.Image"), System.Drawing.Image)
        Me.img_play.Location = New System.Drawing.Point(263, 0)
        Me.img_play.Name = "img_play"
        Me.img_play.Size = New System.Drawing.Size(40, 40)
        Me.img_play.TabIndex = 88
        Me.img_play.TabStop = False
        '
        'img_video_form2
        '
        Me.img_video_form2.BackColor = System.Drawing.Color.Transparent
        Me.img_video_form2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_video_form2.Image = CType(resources.GetObject("img_video_form2.Image"), System.Drawing.Image)
        Me.img_video_form2.Location = New System.Drawing.Point(179, 0)
        Me.img_video_form2.Name = "img_video_form2"
        Me.img_video_form2.Size = New System.Drawing.Size(40, 40)
        Me.img_video_form2.TabIndex = 92
        Me.img_video_form2.TabStop = False
        '
        'img_transfer2
        '
        Me.img_transfer2.BackColor = System.Drawing.Color.Transparent
        Me.img_transfer2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_transfer2.Image = CType(resources.GetObject("img_transfer2.Image"), System.Drawing.Image)
        Me.img_transfer2.Location = New System.Drawing.Point(221, 0)
        Me.img_transfer2.Name = "img_transfer2"
        Me.img_transfer2.Size = New System.Drawing.Size(40, 40)
        Me.img_transfer2.TabIndex = 91
        Me.img_transfer2.TabStop = False
        '
        'img_desligar2
        '
        Me.img_desligar2.BackColor = System.Drawing.Color.Transparent
        Me.img_desligar2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_desligar2.Image = CType(resources.GetObject("img_desligar2.Image"), System.Drawing.Image)
        Me.img_desligar2.InitialImage = CType(resources.GetObject("img_desligar2.InitialImage"), System.Drawing.Image)
        Me.img_desligar2.Location = New System.Drawing.Point(2, 0)
        Me.img_desligar2.Name = "img_desligar2"
        Me.img_desligar2.Size = New System.Drawing.Size(40, 40)
        Me.img_desligar2.TabIndex = 87
        Me.img_desligar2.TabStop = False
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(-15, -27)
        Me.PictureBox17.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(345, 90)
        Me.PictureBox17.TabIndex = 89
        Me.PictureBox17.TabStop = False
        '
        'PictureBox18
        '
        Me.PictureBox18.Image = CType(resources.GetObject("PictureBox18.Image"), System.Drawing.Image)
        Me.PictureBox18.Location = New System.Drawing.Point(-15, -2)
        Me.PictureBox18.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(345, 35)
        Me.PictureBox18.TabIndex = 90
        Me.PictureBox18.TabStop = False
        '
        'pnl_chamar
        '
        Me.pnl_chamar.BackColor = System.Drawing.Color.Transparent
        Me.pnl_chamar.Controls.Add(Me.img_chamar)
        Me.pnl_chamar.Controls.Add(Me.img_chamar_video)
        Me.pnl_chamar.Controls.Add(Me.PictureBox15)
        Me.pnl_chamar.Controls.Add(Me.PictureBox16)
        Me.pnl_chamar.ForeColor = System.Drawing.Color.Transparent
        Me.pnl_chamar.Location = New System.Drawing.Point(1, 0)
        Me.pnl_chamar.Margin = New System.Windows.Forms.Padding(0)
        Me.pnl_chamar.Name = "pnl_chamar"
        Me.pnl_chamar.Size = New System.Drawing.Size(351, 40)
        Me.pnl_chamar.TabIndex = 90
        '
        'img_chamar
        '
        Me.img_chamar.BackColor = System.Drawing.Color.Transparent
        Me.img_chamar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_chamar.Image = CType(resources.GetObject("img_chamar.Image"), System.Drawing.Image)
        Me.img_chamar.Location = New System.Drawing.Point(263, 0)
        Me.img_chamar.Name = "img_chamar"
        Me.img_chamar.Size = New System.Drawing.Size(40, 40)
        Me.img_chamar.TabIndex = 87
        Me.img_chamar.TabStop = False
        '
        'img_chamar_video
        '
        Me.img_chamar_video.BackColor = System.Drawing.Color.Transparent
        Me.img_chamar_video.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_chamar_video.Image = CType(resources.GetObject("img_chamar_video.Image"), System.Drawing.Image)
        Me.img_chamar_video.Location = New System.Drawing.Point(221, 0)
        Me.img_chamar_video.Name = "img_chamar_video"
        Me.img_chamar_video.Size = New System.Drawing.Size(40, 40)
        Me.img_chamar_video.TabIndex = 88
        Me.img_chamar_video.TabStop = False
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(-15, -1)
        Me.PictureBox15.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(345, 41)
        Me.PictureBox15.TabIndex = 89
        Me.PictureBox15.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(-15, -2)
        Me.PictureBox16.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(345, 35)
        Me.PictureBox16.TabIndex = 90
        Me.PictureBox16.TabStop = False
        '
        'pnl_desligar
        '
        Me.pnl_desligar.BackColor = System.Drawing.Color.Transparent
        Me.pnl_desligar.Controls.Add(Me.img_video_form)
        Me.pnl_desligar.Controls.Add(Me.img_transfer)
        Me.pnl_desligar.Controls.Add(Me.img_desligar)
        Me.pnl_desligar.Controls.Add(Me.img_pausa)
        Me.pnl_desligar.Controls.Add(Me.PictureBox10)
        Me.pnl_desligar.Controls.Add(Me.PictureBox14)
        Me.pnl_desligar.ForeColor = System.Drawing.Color.Transparent
        Me.pnl_desligar.Location = New System.Drawing.Point(771, 0)
        Me.pnl_desligar.Margin = New System.Windows.Forms.Padding(0)
        Me.pnl_desligar.Name = "pnl_desligar"
        Me.pnl_desligar.Size = New System.Drawing.Size(351, 40)
        Me.pnl_desligar.TabIndex = 91
        '
        'img_video_form
        '
        Me.img_video_form.BackColor = System.Drawing.Color.Transparent
        Me.img_video_form.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_video_form.Image = CType(resources.GetObject("img_video_form.Image"), System.Drawing.Image)
        Me.img_video_form.Location = New System.Drawing.Point(179, 0)
        Me.img_video_form.Name = "img_video_form"
        Me.img_video_form.Size = New System.Drawing.Size(40, 40)
        Me.img_video_form.TabIndex = 92
        Me.img_video_form.TabStop = False
        '
        'img_transfer
        '
        Me.img_transfer.BackColor = System.Drawing.Color.Transparent
        Me.img_transfer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_transfer.Image = CType(resources.GetObject("img_transfer.Image"), System.Drawing.Image)
        Me.img_transfer.Location = New System.Drawing.Point(221, 0)
        Me.img_transfer.Name = "img_transfer"
        Me.img_transfer.Size = New System.Drawing.Size(40, 40)
        Me.img_transfer.TabIndex = 91
        Me.img_transfer.TabStop = False
        '
        'img_desligar
        '
        Me.img_desligar.BackColor = System.Drawing.Color.Transparent
        Me.img_desligar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_desligar.Image = CType(resources.GetObject("img_desligar.Image"), System.Drawing.Image)
        Me.img_desligar.InitialImage = CType(resources.GetObject("img_desligar.InitialImage"), System.Drawing.Image)
        Me.img_desligar.Location = New System.Drawing.Point(2, 0)
        Me.img_desligar.Name = "img_desligar"
        Me.img_desligar.Size = New System.Drawing.Size(40, 40)
        Me.img_desligar.TabIndex = 87
        Me.img_desligar.TabStop = False
        '
        'img_pausa
        '
        Me.img_pausa.BackColor = System.Drawing.Color.Transparent
        Me.img_pausa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_pausa.ErrorImage = CType(resources.GetObject("img_pausa.ErrorImage"), System.Drawing.Image)
        Me.img_pausa.Image = CType(resources.GetObject("img_pausa.Image"), System.Drawing.Image)
        Me.img_pausa.Location = New System.Drawing.Point(263, 0)
        Me.img_pausa.Name = "img_pausa"
        Me.img_pausa.Size = New System.Drawing.Size(40, 40)
        Me.img_pausa.TabIndex = 88
        Me.img_pausa.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(-15, -27)
        Me.PictureBox10.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(345, 90)
        Me.PictureBox10.TabIndex = 89
        Me.PictureBox10.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(-15, -2)
        Me.PictureBox14.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(345, 35)
        Me.PictureBox14.TabIndex = 90
        Me.PictureBox14.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(-12, 0)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(405, 35)
        Me.PictureBox2.TabIndex = 86
        Me.PictureBox2.TabStop = False
        '
        'pnl_atender
        '
        Me.pnl_atender.BackColor = System.Drawing.Color.Transparent
        Me.pnl_atender.Controls.Add(Me.img_atender)
        Me.pnl_atender.Controls.Add(Me.img_rejeitar)
        Me.pnl_atender.Controls.Add(Me.PictureBox19)
        Me.pnl_atender.Controls.Add(Me.PictureBox20)
        Me.pnl_atender.Controls.Add(Me.PictureBox5)
        Me.pnl_atender.ForeColor = System.Drawing.Color.Transparent
        Me.pnl_atender.Location = New System.Drawing.Point(409, 0)
        Me.pnl_atender.Margin = New System.Windows.Forms.Padding(0)
        Me.pnl_atender.Name = "pnl_atender"
        Me.pnl_atender.Size = New System.Drawing.Size(351, 40)
        Me.pnl_atender.TabIndex = 92
        '
        'img_atender
        '
        Me.img_atender.BackColor = System.Drawing.Color.Transparent
        Me.img_atender.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_atender.Image = CType(resources.GetObject("img_atender.Image"), System.Drawing.Image)
        Me.img_atender.Location = New System.Drawing.Point(263, 0)
        Me.img_atender.Name = "img_atender"
        Me.img_atender.Size = New System.Drawing.Size(40, 40)
        Me.img_atender.TabIndex = 88
        Me.img_atender.TabStop = False
        '
        'img_rejeitar
        '
        Me.img_rejeitar.BackColor = System.Drawing.Color.Transparent
        Me.img_rejeitar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_rejeitar.Image = CType(resources.GetObject("img_rejeitar.Image"), System.Drawing.Image)
        Me.img_rejeitar.InitialImage = CType(resources.GetObject("img_rejeitar.InitialImage"), System.Drawing.Image)
        Me.img_rejeitar.Location = New System.Drawing.Point(2, 0)
        Me.img_rejeitar.Name = "img_rejeitar"
        Me.img_rejeitar.Size = New System.Drawing.Size(40, 40)
        Me.img_rejeitar.TabIndex = 87
        Me.img_rejeitar.TabStop = False
        '
        'PictureBox19
        '
        Me.PictureBox19.Image = CType(resources.GetObject("PictureBox19.Image"), System.Drawing.Image)
        Me.PictureBox19.Location = New System.Drawing.Point(-15, -27)
        Me.PictureBox19.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(345, 100)
        Me.PictureBox19.TabIndex = 89
        Me.PictureBox19.TabStop = False
        '
        'PictureBox20
        '
        Me.PictureBox20.Image = CType(resources.GetObject("PictureBox20.Image"), System.Drawing.Image)
        Me.PictureBox20.Location = New System.Drawing.Point(-15, -2)
        Me.PictureBox20.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(346, 35)
        Me.PictureBox20.TabIndex = 90
        Me.PictureBox20.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(263, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox5.TabIndex = 91
        Me.PictureBox5.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.PictureBox7.Location = New System.Drawing.Point(3, 33)
        Me.PictureBox7.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(389, 20)
        Me.PictureBox7.TabIndex = 121
        Me.PictureBox7.TabStop = False
        '
        'img_conferencia_2
        '
        Me.img_conferencia_2.BackColor = System.Drawing.Color.Transparent
        Me.img_conferencia_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_conferencia_2.ErrorImage = CType(resources.GetObject("img_conferencia_2.ErrorImage"), System.Drawing.Image)
        Me.img_conferencia_2.Image = CType(resources.GetObject("img_conferencia_2.Image"), System.Drawing.Image)
        Me.img_conferencia_2.Location = New System.Drawing.Point(820, 539)
        Me.img_conferencia_2.Name = "img_conferencia_2"
        Me.img_conferencia_2.Size = New System.Drawing.Size(40, 40)
        Me.img_conferencia_2.TabIndex = 129
        Me.img_conferencia_2.TabStop = False
        '
        'img_conferencia
        '
        Me.img_conferencia.BackColor = System.Drawing.Color.Transparent
        Me.img_conferencia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_conferencia.ErrorImage = CType(resources.GetObject("img_conferencia.ErrorImage"), System.Drawing.Image)
        Me.img_conferencia.Image = CType(resources.GetObject("img_conferencia.Image"), System.Drawing.Image)
        Me.img_conferencia.Location = New System.Drawing.Point(1188, 539)
        Me.img_conferencia.Name = "img_conferencia"
        Me.img_conferencia.Size = New System.Drawing.Size(40, 40)
        Me.img_conferencia.TabIndex = 129
        Me.img_conferencia.TabStop = False
        '
        'img_header
        '
        Me.img_header.Image = CType(resources.GetObject("img_header.Image"), System.Drawing.Image)
        Me.img_header.Location = New System.Drawing.Point(0, 0)
        Me.img_header.Margin = New System.Windows.Forms.Padding(0)
        Me.img_header.Name = "img_header"
        Me.img_header.Size = New System.Drawing.Size(353, 60)
        Me.img_header.TabIndex = 60
        Me.img_header.TabStop = False
        '
        'lbl_form_size
        '
        Me.lbl_form_size.AutoSize = True
        Me.lbl_form_size.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_form_size.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_form_size.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_form_size.Location = New System.Drawing.Point(1104, 53)
        Me.lbl_form_size.Name = "lbl_form_size"
        Me.lbl_form_size.Size = New System.Drawing.Size(76, 13)
        Me.lbl_form_size.TabIndex = 95
        Me.lbl_form_size.Text = ">> 555010000"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(957, 46)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(397, 1)
        Me.PictureBox3.TabIndex = 96
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(403, 439)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(451, 22)
        Me.PictureBox1.TabIndex = 91
        Me.PictureBox1.TabStop = False
        '
        'img_lib_keypad
        '
        Me.img_lib_keypad.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_keypad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_keypad.Image = CType(resources.GetObject("img_lib_keypad.Image"), System.Drawing.Image)
        Me.img_lib_keypad.Location = New System.Drawing.Point(58, 543)
        Me.img_lib_keypad.Name = "img_lib_keypad"
        Me.img_lib_keypad.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_keypad.TabIndex = 94
        Me.img_lib_keypad.TabStop = False
        '
        'img_lib_atender
        '
        Me.img_lib_atender.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_atender.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_atender.Image = CType(resources.GetObject("img_lib_atender.Image"), System.Drawing.Image)
        Me.img_lib_atender.Location = New System.Drawing.Point(301, 543)
        Me.img_lib_atender.Name = "img_lib_atender"
        Me.img_lib_atender.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_atender.TabIndex = 95
        Me.img_lib_atender.TabStop = False
        '
        'img_lib_camera
        '
        Me.img_lib_camera.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_camera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_camera.Image = CType(resources.GetObject("img_lib_camera.Image"), System.Drawing.Image)
        Me.img_lib_camera.Location = New System.Drawing.Point(110, 543)
        Me.img_lib_camera.Name = "img_lib_camera"
        Me.img_lib_camera.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_camera.TabIndex = 97
        Me.img_lib_camera.TabStop = False
        '
        'img_lib_desligar
        '
        Me.img_lib_desligar.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_desligar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_desligar.Image = CType(resources.GetObject("img_lib_desligar.Image"), System.Drawing.Image)
        Me.img_lib_desligar.InitialImage = CType(resources.GetObject("img_lib_desligar.InitialImage"), System.Drawing.Image)
        Me.img_lib_desligar.Location = New System.Drawing.Point(13, 543)
        Me.img_lib_desligar.Name = "img_lib_desligar"
        Me.img_lib_desligar.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_desligar.TabIndex = 96
        Me.img_lib_desligar.TabStop = False
        '
        'img_lib_transfer
        '
        Me.img_lib_transfer.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_transfer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_transfer.Image = CType(resources.GetObject("img_lib_transfer.Image"), System.Drawing.Image)
        Me.img_lib_transfer.Location = New System.Drawing.Point(209, 543)
        Me.img_lib_transfer.Name = "img_lib_transfer"
        Me.img_lib_transfer.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_transfer.TabIndex = 100
        Me.img_lib_transfer.TabStop = False
        '
        'img_lib_pause
        '
        Me.img_lib_pause.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_pause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_pause.ErrorImage = CType(resources.GetObject("img_lib_pause.ErrorImage"), System.Drawing.Image)
        Me.img_lib_pause.Image = CType(resources.GetObject("img_lib_pause.Image"), System.Drawing.Image)
        Me.img_lib_pause.Location = New System.Drawing.Point(255, 543)
        Me.img_lib_pause.Name = "img_lib_pause"
        Me.img_lib_pause.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_pause.TabIndex = 98
        Me.img_lib_pause.TabStop = False
        '
        'img_lib_play
        '
        Me.img_lib_play.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_play.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_play.ErrorImage = CType(resources.GetObject("img_lib_play.ErrorImage"), System.Drawing.Image)
        Me.img_lib_play.Image = CType(resources.GetObject("img_lib_play.Image"), System.Drawing.Image)
        Me.img_lib_play.Location = New System.Drawing.Point(156, 543)
        Me.img_lib_play.Name = "img_lib_play"
        Me.img_lib_play.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_play.TabIndex = 99
        Me.img_lib_play.TabStop = False
        '
        'img_lib_keypad_over
        '
        Me.img_lib_keypad_over.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_keypad_over.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_keypad_over.Image = CType(resources.GetObject("img_lib_keypad_over.Image"), System.Drawing.Image)
        Me.img_lib_keypad_over.Location = New System.Drawing.Point(58, 597)
        Me.img_lib_keypad_over.Name = "img_lib_keypad_over"
        Me.img_lib_keypad_over.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_keypad_over.TabIndex = 101
        Me.img_lib_keypad_over.TabStop = False
        '
        'img_lib_atender_over
        '
        Me.img_lib_atender_over.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_atender_over.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_atender_over.Image = CType(resources.GetObject("img_lib_atender_over.Image"), System.Drawing.Image)
        Me.img_lib_atender_over.Location = New System.Drawing.Point(301, 597)
        Me.img_lib_atender_over.Name = "img_lib_atender_over"
        Me.img_lib_atender_over.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_atender_over.TabIndex = 102
        Me.img_lib_atender_over.TabStop = False
        '
        'img_lib_camera_over
        '
        Me.img_lib_camera_over.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_camera_over.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_camera_over.Image = CType(resources.GetObject("img_lib_camera_over.Image"), System.Drawing.Image)
        Me.img_lib_camera_over.Location = New System.Drawing.Point(110, 597)
        Me.img_lib_camera_over.Name = "img_lib_camera_over"
        Me.img_lib_camera_over.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_camera_over.TabIndex = 104
        Me.img_lib_camera_over.TabStop = False
        '
        'img_lib_desligar_over
        '
        Me.img_lib_desligar_over.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_desligar_over.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_desligar_over.Image = CType(resources.GetObject("img_lib_desligar_over.Image"), System.Drawing.Image)
        Me.img_lib_desligar_over.InitialImage = CType(resources.GetObject("img_lib_desligar_over.InitialImage"), System.Drawing.Image)
        Me.img_lib_desligar_over.Location = New System.Drawing.Point(13, 597)
        Me.img_lib_desligar_over.Name = "img_lib_desligar_over"
        Me.img_lib_desligar_over.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_desligar_over.TabIndex = 103
        Me.img_lib_desligar_over.TabStop = False
        '
        'img_lib_transfer_over
        '
        Me.img_lib_transfer_over.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_transfer_over.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_transfer_over.Image = CType(resources.GetObject("img_lib_transfer_over.Image"), System.Drawing.Image)
        Me.img_lib_transfer_over.Location = New System.Drawing.Point(209, 597)
        Me.img_lib_transfer_over.Name = "img_lib_transfer_over"
        Me.img_lib_transfer_over.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_transfer_over.TabIndex = 107
        Me.img_lib_transfer_over.TabStop = False
        '
        'img_lib_pause_over
        '
        Me.img_lib_pause_over.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_pause_over.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_pause_over.ErrorImage = CType(resources.GetObject("img_lib_pause_over.ErrorImage"), System.Drawing.Image)
        Me.img_lib_pause_over.Image = CType(resources.GetObject("img_lib_pause_over.Image"), System.Drawing.Image)
        Me.img_lib_pause_over.Location = New System.Drawing.Point(255, 597)
        Me.img_lib_pause_over.Name = "img_lib_pause_over"
        Me.img_lib_pause_over.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_pause_over.TabIndex = 105
        Me.img_lib_pause_over.TabStop = False
        '
        'img_lib_play_over
        '
        Me.img_lib_play_over.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_play_over.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_play_over.ErrorImage = CType(resources.GetObject("img_lib_play_over.ErrorImage"), System.Drawing.Image)
        Me.img_lib_play_over.Image = CType(resources.GetObject("img_lib_play_over.Image"), System.Drawing.Image)
        Me.img_lib_play_over.Location = New System.Drawing.Point(156, 597)
        Me.img_lib_play_over.Name = "img_lib_play_over"
        Me.img_lib_play_over.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_play_over.TabIndex = 106
        Me.img_lib_play_over.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(-16, 433)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(450, 1)
        Me.PictureBox4.TabIndex = 108
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'img_lib_pause_on
        '
        Me.img_lib_pause_on.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_pause_on.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_pause_on.ErrorImage = CType(resources.GetObject("img_lib_pause_on.ErrorImage"), System.Drawing.Image)
        Me.img_lib_pause_on.Image = CType(resources.GetObject("img_lib_pause_on.Image"), System.Drawing.Image)
        Me.img_lib_pause_on.Location = New System.Drawing.Point(353, 543)
        Me.img_lib_pause_on.Name = "img_lib_pause_on"
        Me.img_lib_pause_on.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_pause_on.TabIndex = 93
        Me.img_lib_pause_on.TabStop = False
        '
        'img_atender_2
        '
        Me.img_atender_2.BackColor = System.Drawing.Color.Transparent
        Me.img_atender_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_atender_2.Image = CType(resources.GetObject("img_atender_2.Image"), System.Drawing.Image)
        Me.img_atender_2.Location = New System.Drawing.Point(669, 545)
        Me.img_atender_2.Name = "img_atender_2"
        Me.img_atender_2.Size = New System.Drawing.Size(40, 40)
        Me.img_atender_2.TabIndex = 92
        Me.img_atender_2.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.img_lib_linha_6_busy)
        Me.Panel5.Controls.Add(Me.img_lib_linha_1_busy)
        Me.Panel5.Controls.Add(Me.img_lib_linha_5_busy)
        Me.Panel5.Controls.Add(Me.img_lib_linha_2_busy)
        Me.Panel5.Controls.Add(Me.img_lib_linha_4_busy)
        Me.Panel5.Controls.Add(Me.img_lib_linha_3_busy)
        Me.Panel5.Location = New System.Drawing.Point(236, 671)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(300, 20)
        Me.Panel5.TabIndex = 116
        '
        'img_lib_linha_6_busy
        '
        Me.img_lib_linha_6_busy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_6_busy.Image = CType(resources.GetObject("img_lib_linha_6_busy.Image"), System.Drawing.Image)
        Me.img_lib_linha_6_busy.Location = New System.Drawing.Point(252, 0)
        Me.img_lib_linha_6_busy.Name = "img_lib_linha_6_busy"
        Me.img_lib_linha_6_busy.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_6_busy.TabIndex = 114
        Me.img_lib_linha_6_busy.TabStop = False
        '
        'img_lib_linha_1_busy
        '
        Me.img_lib_linha_1_busy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_1_busy.Image = CType(resources.GetObject("img_lib_linha_1_busy.Image"), System.Drawing.Image)
        Me.img_lib_linha_1_busy.Location = New System.Drawing.Point(27, 0)
        Me.img_lib_linha_1_busy.Name = "img_lib_linha_1_busy"
        Me.img_lib_linha_1_busy.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_1_busy.TabIndex = 109
        Me.img_lib_linha_1_busy.TabStop = False
        '
        'img_lib_linha_5_busy
        '
        Me.img_lib_linha_5_busy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_5_busy.Image = CType(resources.GetObject("img_lib_linha_5_busy.Image"), System.Drawing.Image)
        Me.img_lib_linha_5_busy.Location = New System.Drawing.Point(207, 0)
        Me.img_lib_linha_5_busy.Name = "img_lib_linha_5_busy"
        Me.img_lib_linha_5_busy.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_5_busy.TabIndex = 113
        Me.img_lib_linha_5_busy.TabStop = False
        '
        'img_lib_linha_2_busy
        '
        Me.img_lib_linha_2_busy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_2_busy.Image = CType(resources.GetObject("img_lib_linha_2_busy.Image"), System.Drawing.Image)
        Me.img_lib_linha_2_busy.Location = New System.Drawing.Point(72, 0)
        Me.img_lib_linha_2_busy.Name = "img_lib_linha_2_busy"
        Me.img_lib_linha_2_busy.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_2_busy.TabIndex = 110
        Me.img_lib_linha_2_busy.TabStop = False
        '
        'img_lib_linha_4_busy
        '
        Me.img_lib_linha_4_busy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_4_busy.Image = CType(resources.GetObject("img_lib_linha_4_busy.Image"), System.Drawing.Image)
        Me.img_lib_linha_4_busy.Location = New System.Drawing.Point(162, 0)
        Me.img_lib_linha_4_busy.Name = "img_lib_linha_4_busy"
        Me.img_lib_linha_4_busy.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_4_busy.TabIndex = 112
        Me.img_lib_linha_4_busy.TabStop = False
        '
        'img_lib_linha_3_busy
        '
        Me.img_lib_linha_3_busy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_3_busy.Image = CType(resources.GetObject("img_lib_linha_3_busy.Image"), System.Drawing.Image)
        Me.img_lib_linha_3_busy.Location = New System.Drawing.Point(117, 0)
        Me.img_lib_linha_3_busy.Name = "img_lib_linha_3_busy"
        Me.img_lib_linha_3_busy.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_3_busy.TabIndex = 111
        Me.img_lib_linha_3_busy.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.img_lib_linha_6_idle)
        Me.Panel6.Controls.Add(Me.img_lib_linha_1_idle)
        Me.Panel6.Controls.Add(Me.img_lib_linha_5_idle)
        Me.Panel6.Controls.Add(Me.img_lib_linha_2_idle)
        Me.Panel6.Controls.Add(Me.img_lib_linha_4_idle)
        Me.Panel6.Controls.Add(Me.img_lib_linha_3_idle)
        Me.Panel6.Location = New System.Drawing.Point(236, 645)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(300, 20)
        Me.Panel6.TabIndex = 117
        '
        'img_lib_linha_6_idle
        '
        Me.img_lib_linha_6_idle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_6_idle.Image = CType(resources.GetObject("img_lib_linha_6_idle.Image"), System.Drawing.Image)
        Me.img_lib_linha_6_idle.Location = New System.Drawing.Point(252, 0)
        Me.img_lib_linha_6_idle.Name = "img_lib_linha_6_idle"
        Me.img_lib_linha_6_idle.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_6_idle.TabIndex = 114
        Me.img_lib_linha_6_idle.TabStop = False
        '
        'img_lib_linha_1_idle
        '
        Me.img_lib_linha_1_idle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_1_idle.Image = CType(resources.GetObject("img_lib_linha_1_idle.Image"), System.Drawing.Image)
        Me.img_lib_linha_1_idle.Location = New System.Drawing.Point(27, 0)
        Me.img_lib_linha_1_idle.Name = "img_lib_linha_1_idle"
        Me.img_lib_linha_1_idle.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_1_idle.TabIndex = 109
        Me.img_lib_linha_1_idle.TabStop = False
        '
        'img_lib_linha_5_idle
        '
        Me.img_lib_linha_5_idle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_5_idle.Image = CType(resources.GetObject("img_lib_linha_5_idle.Image"), System.Drawing.Image)
        Me.img_lib_linha_5_idle.Location = New System.Drawing.Point(207, 0)
        Me.img_lib_linha_5_idle.Name = "img_lib_linha_5_idle"
        Me.img_lib_linha_5_idle.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_5_idle.TabIndex = 113
        Me.img_lib_linha_5_idle.TabStop = False
        '
        'img_lib_linha_2_idle
        '
        Me.img_lib_linha_2_idle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_2_idle.Image = CType(resources.GetObject("img_lib_linha_2_idle.Image"), System.Drawing.Image)
        Me.img_lib_linha_2_idle.Location = New System.Drawing.Point(72, 0)
        Me.img_lib_linha_2_idle.Name = "img_lib_linha_2_idle"
        Me.img_lib_linha_2_idle.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_2_idle.TabIndex = 110
        Me.img_lib_linha_2_idle.TabStop = False
        '
        'img_lib_linha_4_idle
        '
        Me.img_lib_linha_4_idle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_4_idle.Image = CType(resources.GetObject("img_lib_linha_4_idle.Image"), System.Drawing.Image)
        Me.img_lib_linha_4_idle.Location = New System.Drawing.Point(162, 0)
        Me.img_lib_linha_4_idle.Name = "img_lib_linha_4_idle"
        Me.img_lib_linha_4_idle.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_4_idle.TabIndex = 112
        Me.img_lib_linha_4_idle.TabStop = False
        '
        'img_lib_linha_3_idle
        '
        Me.img_lib_linha_3_idle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_linha_3_idle.Image = CType(resources.GetObject("img_lib_linha_3_idle.Image"), System.Drawing.Image)
        Me.img_lib_linha_3_idle.Location = New System.Drawing.Point(117, 0)
        Me.img_lib_linha_3_idle.Name = "img_lib_linha_3_idle"
        Me.img_lib_linha_3_idle.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_linha_3_idle.TabIndex = 111
        Me.img_lib_linha_3_idle.TabStop = False
        '
        'img_lib_btn_config_over
        '
        Me.img_lib_btn_config_over.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_btn_config_over.Image = CType(resources.GetObject("img_lib_btn_config_over.Image"), System.Drawing.Image)
        Me.img_lib_btn_config_over.Location = New System.Drawing.Point(110, 649)
        Me.img_lib_btn_config_over.Name = "img_lib_btn_config_over"
        Me.img_lib_btn_config_over.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_btn_config_over.TabIndex = 116
        Me.img_lib_btn_config_over.TabStop = False
        '
        'img_lib_btn_config
        '
        Me.img_lib_btn_config.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_btn_config.Image = CType(resources.GetObject("img_lib_btn_config.Image"), System.Drawing.Image)
        Me.img_lib_btn_config.Location = New System.Drawing.Point(129, 649)
        Me.img_lib_btn_config.Name = "img_lib_btn_config"
        Me.img_lib_btn_config.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_btn_config.TabIndex = 118
        Me.img_lib_btn_config.TabStop = False
        '
        'img_lib_keypad_over2
        '
        Me.img_lib_keypad_over2.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_keypad_over2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_keypad_over2.Image = CType(resources.GetObject("img_lib_keypad_over2.Image"), System.Drawing.Image)
        Me.img_lib_keypad_over2.Location = New System.Drawing.Point(58, 643)
        Me.img_lib_keypad_over2.Name = "img_lib_keypad_over2"
        Me.img_lib_keypad_over2.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_keypad_over2.TabIndex = 119
        Me.img_lib_keypad_over2.TabStop = False
        '
        'img_lib_mic
        '
        Me.img_lib_mic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_mic.Image = CType(resources.GetObject("img_lib_mic.Image"), System.Drawing.Image)
        Me.img_lib_mic.Location = New System.Drawing.Point(189, 649)
        Me.img_lib_mic.Name = "img_lib_mic"
        Me.img_lib_mic.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_mic.TabIndex = 110
        Me.img_lib_mic.TabStop = False
        '
        'img_lib_mic_mute
        '
        Me.img_lib_mic_mute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_mic_mute.Image = CType(resources.GetObject("img_lib_mic_mute.Image"), System.Drawing.Image)
        Me.img_lib_mic_mute.Location = New System.Drawing.Point(211, 649)
        Me.img_lib_mic_mute.Name = "img_lib_mic_mute"
        Me.img_lib_mic_mute.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_mic_mute.TabIndex = 120
        Me.img_lib_mic_mute.TabStop = False
        '
        'img_lib_chamada_recebida
        '
        Me.img_lib_chamada_recebida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_chamada_recebida.Image = CType(resources.GetObject("img_lib_chamada_recebida.Image"), System.Drawing.Image)
        Me.img_lib_chamada_recebida.Location = New System.Drawing.Point(480, 595)
        Me.img_lib_chamada_recebida.Name = "img_lib_chamada_recebida"
        Me.img_lib_chamada_recebida.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_chamada_recebida.TabIndex = 122
        Me.img_lib_chamada_recebida.TabStop = False
        '
        'img_lib_chamada_efetuada
        '
        Me.img_lib_chamada_efetuada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_chamada_efetuada.Image = CType(resources.GetObject("img_lib_chamada_efetuada.Image"), System.Drawing.Image)
        Me.img_lib_chamada_efetuada.Location = New System.Drawing.Point(506, 595)
        Me.img_lib_chamada_efetuada.Name = "img_lib_chamada_efetuada"
        Me.img_lib_chamada_efetuada.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_chamada_efetuada.TabIndex = 123
        Me.img_lib_chamada_efetuada.TabStop = False
        '
        'img_lib_chamada_perdida
        '
        Me.img_lib_chamada_perdida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_chamada_perdida.Image = CType(resources.GetObject("img_lib_chamada_perdida.Image"), System.Drawing.Image)
        Me.img_lib_chamada_perdida.Location = New System.Drawing.Point(532, 595)
        Me.img_lib_chamada_perdida.Name = "img_lib_chamada_perdida"
        Me.img_lib_chamada_perdida.Size = New System.Drawing.Size(20, 20)
        Me.img_lib_chamada_perdida.TabIndex = 124
        Me.img_lib_chamada_perdida.TabStop = False
        '
        'img_lib_panel_mode_clock
        '
        Me.img_lib_panel_mode_clock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_panel_mode_clock.Image = CType(resources.GetObject("img_lib_panel_mode_clock.Image"), System.Drawing.Image)
        Me.img_lib_panel_mode_clock.Location = New System.Drawing.Point(147, 649)
        Me.img_lib_panel_mode_clock.Name = "img_lib_panel_mode_clock"
        Me.img_lib_panel_mode_clock.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_panel_mode_clock.TabIndex = 125
        Me.img_lib_panel_mode_clock.TabStop = False
        '
        'img_lib_panel_mode_keypad
        '
        Me.img_lib_panel_mode_keypad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_panel_mode_keypad.Image = CType(resources.GetObject("img_lib_panel_mode_keypad.Image"), System.Drawing.Image)
        Me.img_lib_panel_mode_keypad.Location = New System.Drawing.Point(169, 649)
        Me.img_lib_panel_mode_keypad.Name = "img_lib_panel_mode_keypad"
        Me.img_lib_panel_mode_keypad.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_panel_mode_keypad.TabIndex = 126
        Me.img_lib_panel_mode_keypad.TabStop = False
        '
        'img_lib_conference
        '
        Me.img_lib_conference.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_conference.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_conference.ErrorImage = CType(resources.GetObject("img_lib_conference.ErrorImage"), System.Drawing.Image)
        Me.img_lib_conference.Image = CType(resources.GetObject("img_lib_conference.Image"), System.Drawing.Image)
        Me.img_lib_conference.Location = New System.Drawing.Point(408, 543)
        Me.img_lib_conference.Name = "img_lib_conference"
        Me.img_lib_conference.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_conference.TabIndex = 127
        Me.img_lib_conference.TabStop = False
        '
        'img_lib_conference_over
        '
        Me.img_lib_conference_over.BackColor = System.Drawing.Color.Transparent
        Me.img_lib_conference_over.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_conference_over.ErrorImage = CType(resources.GetObject("img_lib_conference_over.ErrorImage"), System.Drawing.Image)
        Me.img_lib_conference_over.Image = CType(resources.GetObject("img_lib_conference_over.Image"), System.Drawing.Image)
        Me.img_lib_conference_over.Location = New System.Drawing.Point(408, 589)
        Me.img_lib_conference_over.Name = "img_lib_conference_over"
        Me.img_lib_conference_over.Size = New System.Drawing.Size(40, 40)
        Me.img_lib_conference_over.TabIndex = 128
        Me.img_lib_conference_over.TabStop = False
        '
        'img_lib_callconference_off
        '
        Me.img_lib_callconference_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_callconference_off.Image = CType(resources.GetObject("img_lib_callconference_off.Image"), System.Drawing.Image)
        Me.img_lib_callconference_off.Location = New System.Drawing.Point(586, 649)
        Me.img_lib_callconference_off.Name = "img_lib_callconference_off"
        Me.img_lib_callconference_off.Size = New System.Drawing.Size(40, 12)
        Me.img_lib_callconference_off.TabIndex = 129
        Me.img_lib_callconference_off.TabStop = False
        '
        'img_lib_callconference_on
        '
        Me.img_lib_callconference_on.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_callconference_on.Image = CType(resources.GetObject("img_lib_callconference_on.Image"), System.Drawing.Image)
        Me.img_lib_callconference_on.Location = New System.Drawing.Point(586, 667)
        Me.img_lib_callconference_on.Name = "img_lib_callconference_on"
        Me.img_lib_callconference_on.Size = New System.Drawing.Size(40, 12)
        Me.img_lib_callconference_on.TabIndex = 130
        Me.img_lib_callconference_on.TabStop = False
        '
        'img_lib_menu_item_on
        '
        Me.img_lib_menu_item_on.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_menu_item_on.Image = CType(resources.GetObject("img_lib_menu_item_on.Image"), System.Drawing.Image)
        Me.img_lib_menu_item_on.Location = New System.Drawing.Point(110, 667)
        Me.img_lib_menu_item_on.Name = "img_lib_menu_item_on"
        Me.img_lib_menu_item_on.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_menu_item_on.TabIndex = 131
        Me.img_lib_menu_item_on.TabStop = False
        '
        'img_lib_menu_item_off
        '
        Me.img_lib_menu_item_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_menu_item_off.Image = CType(resources.GetObject("img_lib_menu_item_off.Image"), System.Drawing.Image)
        Me.img_lib_menu_item_off.Location = New System.Drawing.Point(127, 667)
        Me.img_lib_menu_item_off.Name = "img_lib_menu_item_off"
        Me.img_lib_menu_item_off.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_menu_item_off.TabIndex = 132
        Me.img_lib_menu_item_off.TabStop = False
        '
        'img_lib_phone
        '
        Me.img_lib_phone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_phone.Image = CType(resources.GetObject("img_lib_phone.Image"), System.Drawing.Image)
        Me.img_lib_phone.Location = New System.Drawing.Point(147, 667)
        Me.img_lib_phone.Name = "img_lib_phone"
        Me.img_lib_phone.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_phone.TabIndex = 133
        Me.img_lib_phone.TabStop = False
        '
        'img_lib_config
        '
        Me.img_lib_config.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_config.Image = CType(resources.GetObject("img_lib_config.Image"), System.Drawing.Image)
        Me.img_lib_config.Location = New System.Drawing.Point(169, 667)
        Me.img_lib_config.Name = "img_lib_config"
        Me.img_lib_config.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_config.TabIndex = 134
        Me.img_lib_config.TabStop = False
        '
        'img_lib_headset
        '
        Me.img_lib_headset.Image = CType(resources.GetObject("img_lib_headset.Image"), System.Drawing.Image)
        Me.img_lib_headset.Location = New System.Drawing.Point(190, 668)
        Me.img_lib_headset.Name = "img_lib_headset"
        Me.img_lib_headset.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_headset.TabIndex = 110
        Me.img_lib_headset.TabStop = False
        '
        'img_lib_speaker
        '
        Me.img_lib_speaker.Image = CType(resources.GetObject("img_lib_speaker.Image"), System.Drawing.Image)
        Me.img_lib_speaker.Location = New System.Drawing.Point(211, 667)
        Me.img_lib_speaker.Name = "img_lib_speaker"
        Me.img_lib_speaker.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_speaker.TabIndex = 110
        Me.img_lib_speaker.TabStop = False
        '
        'img_lib_config_preto
        '
        Me.img_lib_config_preto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_config_preto.Image = CType(resources.GetObject("img_lib_config_preto.Image"), System.Drawing.Image)
        Me.img_lib_config_preto.Location = New System.Drawing.Point(555, 649)
        Me.img_lib_config_preto.Name = "img_lib_config_preto"
        Me.img_lib_config_preto.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_config_preto.TabIndex = 135
        Me.img_lib_config_preto.TabStop = False
        '
        'img_lib_close
        '
        Me.img_lib_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_close.Image = CType(resources.GetObject("img_lib_close.Image"), System.Drawing.Image)
        Me.img_lib_close.Location = New System.Drawing.Point(555, 671)
        Me.img_lib_close.Name = "img_lib_close"
        Me.img_lib_close.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_close.TabIndex = 136
        Me.img_lib_close.TabStop = False
        '
        'tmr_hardware_monitor
        '
        Me.tmr_hardware_monitor.Interval = 1000
        '
        'img_lib_menu_update
        '
        Me.img_lib_menu_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_lib_menu_update.Image = CType(resources.GetObject("img_lib_menu_update.Image"), System.Drawing.Image)
        Me.img_lib_menu_update.Location = New System.Drawing.Point(654, 667)
        Me.img_lib_menu_update.Name = "img_lib_menu_update"
        Me.img_lib_menu_update.Size = New System.Drawing.Size(16, 16)
        Me.img_lib_menu_update.TabIndex = 137
        Me.img_lib_menu_update.TabStop = False
        '
        'img_backspace
        '
        Me.img_backspace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_backspace.Image = CType(resources.GetObject("img_backspace.Image"), System.Drawing.Image)
        Me.img_backspace.Location = New System.Drawing.Point(348, 45)
        Me.img_backspace.Name = "img_backspace"
        Me.img_backspace.Size = New System.Drawing.Size(16, 16)
        Me.img_backspace.TabIndex = 138
        Me.img_backspace.TabStop = False
        Me.img_backspace.Visible = False
        ' The menus come after the img_lib_* pictures, whose images they take.
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_config, Me.mnu_dnd, Me.mnu_aa, Me.mnucwf, Me.mnu_aways_on_top, Me.mnu_update, Me.mnu_sair})
        Me.MainMenu.Name = "MainMenu"
        '
        'mnu_config
        '
        Me.mnu_config.Image = Me.img_lib_config.Image
        Me.mnu_config.Name = "mnu_config"
        Me.mnu_config.Text = "Configurações"
        '
        'mnu_dnd
        '
        Me.mnu_dnd.Image = Me.img_lib_menu_item_off.Image
        Me.mnu_dnd.Name = "mnu_dnd"
        Me.mnu_dnd.Text = "Não perturbe"
        '
        'mnu_aa
        '
        Me.mnu_aa.Image = Me.img_lib_menu_item_off.Image
        Me.mnu_aa.Name = "mnu_aa"
        Me.mnu_aa.Text = "Atendimento automático"
        '
        'mnucwf
        '
        Me.mnucwf.Image = Me.img_lib_menu_item_off.Image
        Me.mnucwf.Name = "mnucwf"
        Me.mnucwf.Text = "Desvio de chamadas"
        '
        'mnu_aways_on_top
        '
        Me.mnu_aways_on_top.Name = "mnu_aways_on_top"
        Me.mnu_aways_on_top.Text = "Sempre visível"
        '
        'mnu_update
        '
        Me.mnu_update.Image = Me.img_lib_menu_update.Image
        Me.mnu_update.Name = "mnu_update"
        Me.mnu_update.Text = "Verificar atualização"
        '
        'mnu_sair
        '
        Me.mnu_sair.Image = Me.img_lib_close.Image
        Me.mnu_sair.Name = "mnu_sair"
        Me.mnu_sair.Text = "Sair"
        '
        'audioModeMenu
        '
        Me.audioModeMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_headset, Me.mnu_viva_voz, Me.mnu_audio_config})
        Me.audioModeMenu.Name = "audioModeMenu"
        '
        'mnu_headset
        '
        Me.mnu_headset.Image = Me.img_lib_headset.Image
        Me.mnu_headset.Name = "mnu_headset"
        Me.mnu_headset.Text = "Headset"
        '
        'mnu_viva_voz
        '
        Me.mnu_viva_voz.Image = Me.img_lib_speaker.Image
        Me.mnu_viva_voz.Name = "mnu_viva_voz"
        Me.mnu_viva_voz.Text = "Viva-voz"
        '
        'mnu_audio_config
        '
        Me.mnu_audio_config.Image = Me.img_lib_config_preto.Image
        Me.mnu_audio_config.Name = "mnu_audio_config"
        Me.mnu_audio_config.Text = "Configurar viva-voz"
        '
        'mnuSoftphone
        '
        Me.mnuSoftphone.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_abrir, Me.mnu_tray_sair})
        Me.mnuSoftphone.Name = "mnuSoftphone"
        '
        'mnu_abrir
        '
        Me.mnu_abrir.Image = Me.img_lib_phone.Image
        Me.mnu_abrir.Name = "mnu_abrir"
        Me.mnu_abrir.Text = "Abrir softphone"
        '
        'mnu_tray_sair
        '
        Me.mnu_tray_sair.Image = Me.img_lib_close.Image
        Me.mnu_tray_sair.Name = "mnu_tray_sair"
        Me.mnu_tray_sair.Text = "Sair"
        '
        'frm_softphone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1489, 533)
        Me.ControlBox = False
        Me.Controls.Add(Me.img_lib_menu_update)
        Me.Controls.Add(Me.pnl_rodape)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.img_botton_display)
        Me.Controls.Add(Me.img_lib_close)
        Me.Controls.Add(Me.img_lib_config_preto)
        Me.Controls.Add(Me.img_lib_speaker)
        Me.Controls.Add(Me.img_lib_headset)
        Me.Controls.Add(Me.img_lib_config)
        Me.Controls.Add(Me.img_lib_phone)
        Me.Controls.Add(Me.img_lib_menu_item_off)
        Me.Controls.Add(Me.img_lib_menu_item_on)
        Me.Controls.Add(Me.img_conferencia_2)
        Me.Controls.Add(Me.img_conferencia)
        Me.Controls.Add(Me.img_lib_callconference_on)
        Me.Controls.Add(Me.img_lib_callconference_off)
        Me.Controls.Add(Me.img_lib_conference_over)
        Me.Controls.Add(Me.img_lib_conference)
        Me.Controls.Add(Me.img_lib_panel_mode_keypad)
        Me.Controls.Add(Me.img_lib_panel_mode_clock)
        Me.Controls.Add(Me.main_pannel)
        Me.Controls.Add(Me.img_lib_chamada_perdida)
        Me.Controls.Add(Me.img_lib_chamada_efetuada)
        Me.Controls.Add(Me.img_lib_chamada_recebida)
        Me.Controls.Add(Me.img_lib_mic_mute)
        Me.Controls.Add(Me.img_lib_mic)
        Me.Controls.Add(Me.img_lib_keypad_over2)
        Me.Controls.Add(Me.img_lib_btn_config)
        Me.Controls.Add(Me.img_lib_btn_config_over)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.dgv_call_sessions)
        Me.Controls.Add(Me.lbl_codec)
        Me.Controls.Add(Me.img_lib_pause_on)
        Me.Controls.Add(Me.img_atender_2)
        Me.Controls.Add(Me.trk_speaker)
        Me.Controls.Add(Me.img_main_pannel)
        Me.Controls.Add(Me.img_lib_keypad_over)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.img_lib_atender_over)
        Me.Controls.Add(Me.img_lib_camera_over)
        Me.Controls.Add(Me.img_lib_desligar_over)
        Me.Controls.Add(Me.img_lib_transfer_over)
        Me.Controls.Add(Me.img_lib_pause_over)
        Me.Controls.Add(Me.img_lib_play_over)
        Me.Controls.Add(Me.img_lib_keypad)
        Me.Controls.Add(Me.img_lib_atender)
        Me.Controls.Add(Me.trk_microphone)
        Me.Controls.Add(Me.img_lib_camera)
        Me.Controls.Add(Me.img_lib_desligar)
        Me.Controls.Add(Me.img_lib_transfer)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.img_lib_pause)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.img_lib_play)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.lbl_form_size)
        Me.Controls.Add(Me.img_sair)
        Me.Controls.Add(Me.img_minimizar)
        Me.Controls.Add(Me.img_aways_on_top)
        Me.Controls.Add(Me.img_config)
        Me.Controls.Add(Me.cmd_transfer)
        Me.Controls.Add(Me.txt_keep_focus)
        Me.Controls.Add(Me.txt_log)
        Me.Controls.Add(Me.ComboBoxLines)
        Me.Controls.Add(Me.img_header)
        Me.Controls.Add(Me.Panel2)
        Me.ForeColor = System.Drawing.Color.SteelBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_softphone"
        Me.Text = "img_atender_2"
        Me.TopMost = True
        Me.pnl_keyboard.ResumeLayout(False)
        CType(Me.dgv_call_sessions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_minimizar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_config, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.img_aways_on_top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_sair, System.ComponentModel.ISupportInitialize).EndInit()
        Me.main_pannel.ResumeLayout(False)
        Me.pnl_volume.ResumeLayout(False)
        CType(Me.img_mic_status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_audio_mode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trk_speaker2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_call_history.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_botton_display, System.ComponentModel.ISupportInitialize).EndInit()
        Me.img_main_pannel.ResumeLayout(False)
        Me.img_main_pannel.PerformLayout()
        CType(Me.img_call_conference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_panel_mode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.img_linha_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_linha_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_linha_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_linha_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_linha_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_linha_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_btn_config, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_menu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_key_pad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_rodape.ResumeLayout(False)
        Me.pnl_rodape.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_despausar.ResumeLayout(False)
        CType(Me.img_play, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_video_form2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_transfer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_desligar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_chamar.ResumeLayout(False)
        CType(Me.img_chamar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_chamar_video, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_desligar.ResumeLayout(False)
        CType(Me.img_video_form, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_transfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_desligar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_pausa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_atender.ResumeLayout(False)
        CType(Me.img_atender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_rejeitar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_conferencia_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_conferencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_header, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_keypad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_atender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_camera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_desligar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_transfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_pause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_play, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_keypad_over, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_atender_over, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_camera_over, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_desligar_over, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_transfer_over, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_pause_over, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_play_over, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_pause_on, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_atender_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.img_lib_linha_6_busy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_linha_1_busy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_linha_5_busy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_linha_2_busy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_linha_4_busy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_linha_3_busy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.img_lib_linha_6_idle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_linha_1_idle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_linha_5_idle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_linha_2_idle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_linha_4_idle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_linha_3_idle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_btn_config_over, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_btn_config, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_keypad_over2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_mic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_mic_mute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_chamada_recebida, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_chamada_efetuada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_chamada_perdida, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_panel_mode_clock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_panel_mode_keypad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_conference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_conference_over, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_callconference_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_callconference_on, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_menu_item_on, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_menu_item_off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_config, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_headset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_speaker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_config_preto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_close, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_lib_menu_update, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_backspace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_config As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_dnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_aa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucwf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_aways_on_top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_update As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_sair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents audioModeMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_headset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_viva_voz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_audio_config As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSoftphone As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_abrir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_tray_sair As System.Windows.Forms.ToolStripMenuItem
End Class
