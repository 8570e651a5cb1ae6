<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_change_audio_devices
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_change_audio_devices))
        Me.img_header = New System.Windows.Forms.PictureBox()
        Me.lbl_aviso = New System.Windows.Forms.Label()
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
        'lbl_aviso
        '
        Me.lbl_aviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lbl_aviso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lbl_aviso.Location = New System.Drawing.Point(12, 48)
        Me.lbl_aviso.Name = "lbl_aviso"
        Me.lbl_aviso.Size = New System.Drawing.Size(242, 40)
        Me.lbl_aviso.Text = "Os dispositivos de áudio foram alterados."
        '
        'frm_change_audio_devices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(266, 90)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_aviso)
        Me.Controls.Add(Me.img_header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_change_audio_devices"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Dispositivos de áudio"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents img_header As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_aviso As System.Windows.Forms.Label
End Class
