<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_sip_log
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_sip_log))
        Me.img_header = New System.Windows.Forms.PictureBox()
        Me.img_sair = New System.Windows.Forms.PictureBox()
        Me.lst_log = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'img_header
        '
        Me.img_header.Image = CType(resources.GetObject("img_header.Image"), System.Drawing.Image)
        Me.img_header.Location = New System.Drawing.Point(0, 0)
        Me.img_header.Name = "img_header"
        Me.img_header.Size = New System.Drawing.Size(480, 40)
        Me.img_header.TabStop = False
        '
        'img_sair
        '
        Me.img_sair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.img_sair.Image = CType(resources.GetObject("img_sair.Image"), System.Drawing.Image)
        Me.img_sair.Location = New System.Drawing.Point(459, 8)
        Me.img_sair.Name = "img_sair"
        Me.img_sair.Size = New System.Drawing.Size(12, 11)
        Me.img_sair.TabStop = False
        '
        'lst_log
        '
        Me.lst_log.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lst_log.HorizontalScrollbar = True
        Me.lst_log.Location = New System.Drawing.Point(8, 44)
        Me.lst_log.Name = "lst_log"
        Me.lst_log.Size = New System.Drawing.Size(464, 286)
        Me.lst_log.TabIndex = 0
        '
        'frm_sip_log
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(480, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.lst_log)
        Me.Controls.Add(Me.img_sair)
        Me.Controls.Add(Me.img_header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_sip_log"
        Me.Text = "Log SIP"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents img_header As System.Windows.Forms.PictureBox
    Friend WithEvents img_sair As System.Windows.Forms.PictureBox
    Friend WithEvents lst_log As System.Windows.Forms.ListBox
End Class
