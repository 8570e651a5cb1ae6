<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_confirmacao
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_confirmacao))
        Me.img_header = New System.Windows.Forms.PictureBox()
        Me.img_sair = New System.Windows.Forms.PictureBox()
        Me.lbl_pergunta = New System.Windows.Forms.Label()
        Me.cmd_sair = New System.Windows.Forms.Button()
        Me.cmd_minimizar = New System.Windows.Forms.Button()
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
        'lbl_pergunta
        '
        Me.lbl_pergunta.AutoSize = True
        Me.lbl_pergunta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lbl_pergunta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lbl_pergunta.Location = New System.Drawing.Point(12, 60)
        Me.lbl_pergunta.Name = "lbl_pergunta"
        Me.lbl_pergunta.Text = "Deseja sair do softphone?"
        '
        'cmd_sair
        '
        Me.cmd_sair.FlatAppearance.BorderSize = 0
        Me.cmd_sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_sair.Location = New System.Drawing.Point(38, 106)
        Me.cmd_sair.Name = "cmd_sair"
        Me.cmd_sair.Size = New System.Drawing.Size(65, 24)
        Me.cmd_sair.TabIndex = 2
        Me.cmd_sair.Text = "Sair"
        '
        'cmd_minimizar
        '
        Me.cmd_minimizar.FlatAppearance.BorderSize = 0
        Me.cmd_minimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_minimizar.Location = New System.Drawing.Point(106, 106)
        Me.cmd_minimizar.Name = "cmd_minimizar"
        Me.cmd_minimizar.Size = New System.Drawing.Size(78, 24)
        Me.cmd_minimizar.TabIndex = 0
        Me.cmd_minimizar.Text = "Minimizar"
        '
        'cmd_cancelar
        '
        Me.cmd_cancelar.FlatAppearance.BorderSize = 0
        Me.cmd_cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_cancelar.Location = New System.Drawing.Point(187, 106)
        Me.cmd_cancelar.Name = "cmd_cancelar"
        Me.cmd_cancelar.Size = New System.Drawing.Size(65, 24)
        Me.cmd_cancelar.TabIndex = 1
        Me.cmd_cancelar.Text = "Cancelar"
        '
        'frm_confirmacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmd_cancelar
        Me.ClientSize = New System.Drawing.Size(266, 138)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmd_sair)
        Me.Controls.Add(Me.cmd_minimizar)
        Me.Controls.Add(Me.cmd_cancelar)
        Me.Controls.Add(Me.lbl_pergunta)
        Me.Controls.Add(Me.img_sair)
        Me.Controls.Add(Me.img_header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_confirmacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sair"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents img_header As System.Windows.Forms.PictureBox
    Friend WithEvents img_sair As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_pergunta As System.Windows.Forms.Label
    Friend WithEvents cmd_sair As System.Windows.Forms.Button
    Friend WithEvents cmd_minimizar As System.Windows.Forms.Button
    Friend WithEvents cmd_cancelar As System.Windows.Forms.Button
End Class
