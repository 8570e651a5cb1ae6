' Resizable borderless window holding the remote video panel, with a local preview inset at its
' bottom-right corner. resize_form recomputes that layout on Load, on every Resize and at
' ResizeEnd, so the panels track the form size. Dragging the header moves the window. The close
' image hides the form instead of closing it, so the instance stays alive.
Imports MetroFramework

Public Class frm_video
#Region " Variables "
    Dim drag_from As Boolean
    Dim mousex_from As Integer ' *Used for form moving
    Dim mousey_from As Integer ' *Used for form moving
#End Region
#Region " Constructor "

#End Region

#Region " Form Movement "
    Private Sub img_header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseDown
        drag_from = True
        mousex_from = Windows.Forms.Cursor.Position.X - Me.Left
        mousey_from = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub img_header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseMove
        If drag_from = True Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey_from
            Me.Left = Windows.Forms.Cursor.Position.X - mousex_from
        End If
    End Sub
    Private Sub img_header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseUp
        drag_from = False
    End Sub
#End Region

#Region " Aux-Functions "
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cParams As CreateParams = MyBase.CreateParams
            ' Same drop shadow class style as the load screen.
            cParams.ClassStyle = cParams.ClassStyle Or &H20000
            Return cParams
        End Get
    End Property

    Private Sub frm_video_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        resize_form()
    End Sub

    Private Sub frm_video_ResizeEnd(sender As Object, e As System.EventArgs) Handles MyBase.ResizeEnd
        resize_form()
    End Sub

    Private Sub img_sair_Click(sender As System.Object, e As System.EventArgs) Handles img_sair.Click
        Me.Hide()
    End Sub


    Private Sub frm_video_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Title and control box are cleared before the first layout pass.
        Me.Text = ""
        Me.ControlBox = False
        resize_form()
    End Sub

    Private Sub frm_video_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' ButtonBorderStyle.None is passed, so this call draws no border line.
        ControlPaint.DrawBorder(e.Graphics, _
         e.ClipRectangle, _
         Color.Black, _
         ButtonBorderStyle.None)
    End Sub

    Private Sub resize_form()
        ' Header and remote panel start at -1 and overhang the form width so they cover its edge.
        ' The close image stays 40 pixels in from the right edge whatever the width.
        Me.img_header.Top = -1
        Me.img_header.Left = -1
        Me.img_header.Width = Me.Width + 10
        Me.img_sair.Top = 12
        Me.img_sair.Left = Me.Width - 40
        Me.remoteVideoPanel.Left = -1
        Me.remoteVideoPanel.Top = Me.img_header.Height - 1 ' desconta 1 pixel da borda do form
        Me.remoteVideoPanel.Width = Me.Width + 2
        ' Fills from just below the header to the bottom of the form, plus 2 pixels of overhang.
        Me.remoteVideoPanel.Height = Me.Height + 2 - Me.img_header.Height

        ' The preview is 33 percent of the remote panel on each side, rounded by CInt. For a 600
        ' by 400 form with a 50-pixel header, the remote panel is 602 by 352. The preview is then
        ' CInt(198.66)=199 by CInt(116.16)=116, placed at top 236 and left 403.
        Me.localVideoPanel.Width = CInt(Me.remoteVideoPanel.Width / 100 * 33)
        Me.localVideoPanel.Height = CInt(Me.remoteVideoPanel.Height / 100 * 33)
        ' The preview is a child of the remote panel, so its corner is in the panel's coordinates.
        Me.localVideoPanel.Top = Me.remoteVideoPanel.Height - Me.localVideoPanel.Height
        Me.localVideoPanel.Left = Me.remoteVideoPanel.Width - Me.localVideoPanel.Width
    End Sub
#End Region
End Class
