Public Class frm_reset_settings
    Dim drag_pos As Point

    Private Sub img_header_MouseDown(sender As Object, e As MouseEventArgs) Handles img_header.MouseDown
        drag_pos = e.Location
    End Sub
    Private Sub img_header_MouseMove(sender As Object, e As MouseEventArgs) Handles img_header.MouseMove
        ' While the left button is held on the header, the window follows the cursor.
        If e.Button = MouseButtons.Left Then Me.Location += New Size(e.X - drag_pos.X, e.Y - drag_pos.Y)
    End Sub

    ' As frm_settings' cmd_clean_all: every setting back to its reset value, then the program ends.
    Private Sub cmd_ok_Click(sender As Object, e As EventArgs) Handles cmd_ok.Click
        frm_settings.reset_sip_settings()
        End
    End Sub

    ' The dialog ends through DialogResult: under Mono, Hide alone leaves the other forms disabled.
    Private Sub cmd_cancelar_Click(sender As Object, e As EventArgs) Handles cmd_cancelar.Click, img_sair.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
