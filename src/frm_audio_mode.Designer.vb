<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_audio_mode
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_audio_mode))
        Me.img_header = New System.Windows.Forms.PictureBox()
        Me.img_sair = New System.Windows.Forms.PictureBox()
        Me.lbl_titulo = New System.Windows.Forms.Label()
        Me.lbl_mic = New System.Windows.Forms.Label()
        Me.lbl_speaker = New System.Windows.Forms.Label()
        Me.cbx_audio_mic = New System.Windows.Forms.ComboBox()
        Me.cbx_audio_speaker = New System.Windows.Forms.ComboBox()
        Me.cmd_ok = New System.Windows.Forms.Button()
        Me.cmd_cancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'img_header
        '
        Me.img_header.Image = CType(resources.GetObject("img_header.Image"), System.Drawing.Image)
        Me.img_header.Location = New System.Drawing.Point(0, 0)
        Me.img_header.Name = "img_header"
        Me.img_header.Size = New System.Drawing.Size(266, 40)
        Me.img_header.TabStop = False
        '
        'img_sair
        '
        Me.img_sair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_sair.Image = CType(resources.GetObject("img_sair.Image"), System.Drawing.Image)
        Me.img_sair.Location = New System.Drawing.Point(245, 8)
        Me.img_sair.Name = "img_sair"
        Me.img_sair.Size = New System.Drawing.Size(12, 11)
        Me.img_sair.TabStop = False
        '
        'lbl_titulo
        '
        Me.lbl_titulo.AutoSize = True
        Me.lbl_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lbl_titulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lbl_titulo.Location = New System.Drawing.Point(12, 48)
        Me.lbl_titulo.Name = "lbl_titulo"
        Me.lbl_titulo.Text = "Viva-voz"
        '
        'lbl_mic
        '
        Me.lbl_mic.AutoSize = True
        Me.lbl_mic.Location = New System.Drawing.Point(12, 82)
        Me.lbl_mic.Name = "lbl_mic"
        Me.lbl_mic.Text = "Microfone"
        '
        'lbl_speaker
        '
        Me.lbl_speaker.AutoSize = True
        Me.lbl_speaker.Location = New System.Drawing.Point(12, 109)
        Me.lbl_speaker.Name = "lbl_speaker"
        Me.lbl_speaker.Text = "Alto-falante"
        '
        'cbx_audio_mic
        '
        Me.cbx_audio_mic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_audio_mic.Location = New System.Drawing.Point(84, 79)
        Me.cbx_audio_mic.Name = "cbx_audio_mic"
        Me.cbx_audio_mic.Size = New System.Drawing.Size(170, 21)
        Me.cbx_audio_mic.TabIndex = 0
        '
        'cbx_audio_speaker
        '
        Me.cbx_audio_speaker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_audio_speaker.Location = New System.Drawing.Point(84, 106)
        Me.cbx_audio_speaker.Name = "cbx_audio_speaker"
        Me.cbx_audio_speaker.Size = New System.Drawing.Size(170, 21)
        Me.cbx_audio_speaker.TabIndex = 1
        '
        'cmd_ok
        '
        Me.cmd_ok.FlatAppearance.BorderSize = 0
        Me.cmd_ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_ok.Location = New System.Drawing.Point(187, 140)
        Me.cmd_ok.Name = "cmd_ok"
        Me.cmd_ok.Size = New System.Drawing.Size(65, 24)
        Me.cmd_ok.TabIndex = 2
        Me.cmd_ok.Text = "OK"
        '
        'cmd_cancelar
        '
        Me.cmd_cancelar.FlatAppearance.BorderSize = 0
        Me.cmd_cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_cancelar.Location = New System.Drawing.Point(119, 140)
        Me.cmd_cancelar.Name = "cmd_cancelar"
        Me.cmd_cancelar.Size = New System.Drawing.Size(65, 24)
        Me.cmd_cancelar.TabIndex = 3
        Me.cmd_cancelar.Text = "Cancelar"
        '
        'frm_audio_mode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(266, 172)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmd_ok)
        Me.Controls.Add(Me.cmd_cancelar)
        Me.Controls.Add(Me.cbx_audio_mic)
        Me.Controls.Add(Me.cbx_audio_speaker)
        Me.Controls.Add(Me.lbl_mic)
        Me.Controls.Add(Me.lbl_speaker)
        Me.Controls.Add(Me.lbl_titulo)
        Me.Controls.Add(Me.img_sair)
        Me.Controls.Add(Me.img_header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_audio_mode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Viva-voz"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents img_header As System.Windows.Forms.PictureBox
    Friend WithEvents img_sair As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_titulo As System.Windows.Forms.Label
    Friend WithEvents lbl_mic As System.Windows.Forms.Label
    Friend WithEvents lbl_speaker As System.Windows.Forms.Label
    Friend WithEvents cbx_audio_mic As System.Windows.Forms.ComboBox
    Friend WithEvents cbx_audio_speaker As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_ok As System.Windows.Forms.Button
    Friend WithEvents cmd_cancelar As System.Windows.Forms.Button
End Class
