<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class call_history
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.img_tipo = New System.Windows.Forms.PictureBox()
        Me.lbl_titulo = New System.Windows.Forms.Label()
        Me.lbl_subtitulo = New System.Windows.Forms.Label()
        Me.lbl_data = New System.Windows.Forms.Label()
        CType(Me.img_tipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'img_tipo
        '
        Me.img_tipo.Location = New System.Drawing.Point(6, 9)
        Me.img_tipo.Name = "img_tipo"
        Me.img_tipo.Size = New System.Drawing.Size(20, 20)
        Me.img_tipo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.img_tipo.TabIndex = 0
        Me.img_tipo.TabStop = False
        '
        'lbl_titulo
        '
        Me.lbl_titulo.AutoEllipsis = True
        Me.lbl_titulo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_titulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.lbl_titulo.Location = New System.Drawing.Point(32, 3)
        Me.lbl_titulo.Name = "lbl_titulo"
        Me.lbl_titulo.Size = New System.Drawing.Size(240, 16)
        Me.lbl_titulo.TabIndex = 1
        '
        'lbl_subtitulo
        '
        Me.lbl_subtitulo.AutoEllipsis = True
        Me.lbl_subtitulo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_subtitulo.ForeColor = System.Drawing.Color.Gray
        Me.lbl_subtitulo.Location = New System.Drawing.Point(32, 20)
        Me.lbl_subtitulo.Name = "lbl_subtitulo"
        Me.lbl_subtitulo.Size = New System.Drawing.Size(115, 15)
        Me.lbl_subtitulo.TabIndex = 2
        '
        'lbl_data
        '
        Me.lbl_data.BackColor = System.Drawing.Color.Transparent
        Me.lbl_data.ForeColor = System.Drawing.Color.Gray
        Me.lbl_data.Location = New System.Drawing.Point(150, 20)
        Me.lbl_data.Name = "lbl_data"
        Me.lbl_data.Size = New System.Drawing.Size(110, 15)
        Me.lbl_data.TabIndex = 3
        '
        'call_history
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lbl_data)
        Me.Controls.Add(Me.lbl_subtitulo)
        Me.Controls.Add(Me.lbl_titulo)
        Me.Controls.Add(Me.img_tipo)
        Me.Name = "call_history"
        Me.Size = New System.Drawing.Size(283, 38)
        CType(Me.img_tipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents img_tipo As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_titulo As System.Windows.Forms.Label
    Friend WithEvents lbl_subtitulo As System.Windows.Forms.Label
    Friend WithEvents lbl_data As System.Windows.Forms.Label

End Class
