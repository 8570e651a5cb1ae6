<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_sf_update
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_sf_update))
        Me.img_header = New System.Windows.Forms.PictureBox()
        Me.img_sair = New System.Windows.Forms.PictureBox()
        Me.lbl_versao = New System.Windows.Forms.Label()
        Me.cmd_baixar = New System.Windows.Forms.Button()
        Me.cmd_continuar = New System.Windows.Forms.Button()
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
        'lbl_versao
        '
        Me.lbl_versao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lbl_versao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lbl_versao.Location = New System.Drawing.Point(12, 50)
        Me.lbl_versao.Name = "lbl_versao"
        Me.lbl_versao.Size = New System.Drawing.Size(242, 50)
        '
        'cmd_baixar
        '
        Me.cmd_baixar.FlatAppearance.BorderSize = 0
        Me.cmd_baixar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_baixar.Location = New System.Drawing.Point(109, 106)
        Me.cmd_baixar.Name = "cmd_baixar"
        Me.cmd_baixar.Size = New System.Drawing.Size(65, 24)
        Me.cmd_baixar.TabIndex = 0
        Me.cmd_baixar.Text = "Baixar"
        '
        'cmd_continuar
        '
        Me.cmd_continuar.FlatAppearance.BorderSize = 0
        Me.cmd_continuar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_continuar.Location = New System.Drawing.Point(177, 106)
        Me.cmd_continuar.Name = "cmd_continuar"
        Me.cmd_continuar.Size = New System.Drawing.Size(75, 24)
        Me.cmd_continuar.TabIndex = 1
        Me.cmd_continuar.Text = "Continuar"
        '
        'frm_sf_update
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(266, 138)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmd_baixar)
        Me.Controls.Add(Me.cmd_continuar)
        Me.Controls.Add(Me.lbl_versao)
        Me.Controls.Add(Me.img_sair)
        Me.Controls.Add(Me.img_header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_sf_update"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Atualização"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents img_header As System.Windows.Forms.PictureBox
    Friend WithEvents img_sair As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_versao As System.Windows.Forms.Label
    Friend WithEvents cmd_baixar As System.Windows.Forms.Button
    Friend WithEvents cmd_continuar As System.Windows.Forms.Button
End Class
