<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_popup_call
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_popup_call))
        Me.img_header = New System.Windows.Forms.PictureBox()
        Me.lbl_linha = New System.Windows.Forms.Label()
        Me.lbl_sub = New System.Windows.Forms.Label()
        Me.lbl_selected_line = New System.Windows.Forms.Label()
        Me.lbl_session_id = New System.Windows.Forms.Label()
        Me.cmd_atender = New System.Windows.Forms.Button()
        Me.cmd_rejeitar = New System.Windows.Forms.Button()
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
        'lbl_linha
        '
        Me.lbl_linha.AutoSize = True
        Me.lbl_linha.ForeColor = System.Drawing.Color.Gray
        Me.lbl_linha.Location = New System.Drawing.Point(12, 45)
        Me.lbl_linha.Name = "lbl_linha"
        Me.lbl_linha.Text = "Linha 1"
        '
        'lbl_sub
        '
        Me.lbl_sub.AutoSize = True
        Me.lbl_sub.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lbl_sub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lbl_sub.Location = New System.Drawing.Point(12, 62)
        Me.lbl_sub.Name = "lbl_sub"
        Me.lbl_sub.Text = "Chamada recebida"
        '
        'lbl_selected_line
        '
        Me.lbl_selected_line.Name = "lbl_selected_line"
        Me.lbl_selected_line.Visible = False
        '
        'lbl_session_id
        '
        Me.lbl_session_id.Name = "lbl_session_id"
        Me.lbl_session_id.Visible = False
        '
        'cmd_atender
        '
        Me.cmd_atender.FlatAppearance.BorderSize = 0
        Me.cmd_atender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_atender.ForeColor = System.Drawing.Color.Green
        Me.cmd_atender.Location = New System.Drawing.Point(119, 90)
        Me.cmd_atender.Name = "cmd_atender"
        Me.cmd_atender.Size = New System.Drawing.Size(65, 24)
        Me.cmd_atender.TabIndex = 0
        Me.cmd_atender.Text = "Atender"
        '
        'cmd_rejeitar
        '
        Me.cmd_rejeitar.FlatAppearance.BorderSize = 0
        Me.cmd_rejeitar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_rejeitar.ForeColor = System.Drawing.Color.Firebrick
        Me.cmd_rejeitar.Location = New System.Drawing.Point(187, 90)
        Me.cmd_rejeitar.Name = "cmd_rejeitar"
        Me.cmd_rejeitar.Size = New System.Drawing.Size(65, 24)
        Me.cmd_rejeitar.TabIndex = 1
        Me.cmd_rejeitar.Text = "Rejeitar"
        '
        'frm_popup_call
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(266, 122)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmd_atender)
        Me.Controls.Add(Me.cmd_rejeitar)
        Me.Controls.Add(Me.lbl_sub)
        Me.Controls.Add(Me.lbl_linha)
        Me.Controls.Add(Me.lbl_selected_line)
        Me.Controls.Add(Me.lbl_session_id)
        Me.Controls.Add(Me.img_header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_popup_call"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Chamada recebida"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents img_header As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_linha As System.Windows.Forms.Label
    Friend WithEvents lbl_sub As System.Windows.Forms.Label
    Friend WithEvents lbl_selected_line As System.Windows.Forms.Label
    Friend WithEvents lbl_session_id As System.Windows.Forms.Label
    Friend WithEvents cmd_atender As System.Windows.Forms.Button
    Friend WithEvents cmd_rejeitar As System.Windows.Forms.Button
End Class
