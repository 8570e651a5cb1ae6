Public Class frm_change_audio_devices
    Dim drag_pos As Point

    Private Sub img_header_MouseDown(sender As Object, e As MouseEventArgs) Handles img_header.MouseDown
        drag_pos = e.Location
    End Sub
    Private Sub img_header_MouseMove(sender As Object, e As MouseEventArgs) Handles img_header.MouseMove
        ' While the left button is held on the header, the window follows the cursor.
        If e.Button = MouseButtons.Left Then Me.Location += New Size(e.X - drag_pos.X, e.Y - drag_pos.Y)
    End Sub
End Class
