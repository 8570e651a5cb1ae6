Public Class frm_confirmacao
    Dim drag_pos As Point

    Private Sub img_header_MouseDown(sender As Object, e As MouseEventArgs) Handles img_header.MouseDown
        drag_pos = e.Location
    End Sub
    Private Sub img_header_MouseMove(sender As Object, e As MouseEventArgs) Handles img_header.MouseMove
        ' While the left button is held on the header, the window follows the cursor.
        If e.Button = MouseButtons.Left Then Me.Location += New Size(e.X - drag_pos.X, e.Y - drag_pos.Y)
    End Sub

    Private Sub cmd_sair_Click(sender As Object, e As EventArgs) Handles cmd_sair.Click
        frm_softphone.unregister_sip()
        End
    End Sub

    ''' <summary>
    ''' Hides the softphone to the tray; the tray click shows it and turns tmr_session back on.
    ''' </summary>
    Private Sub cmd_minimizar_Click(sender As Object, e As EventArgs) Handles cmd_minimizar.Click
        Me.DialogResult = DialogResult.Cancel
        frm_softphone.tmr_session.Enabled = False
        frm_softphone.Hide()
    End Sub

    ' The dialog ends through DialogResult: under Mono, Hide alone leaves the other forms disabled.
    Private Sub cmd_cancelar_Click(sender As Object, e As EventArgs) Handles cmd_cancelar.Click, img_sair.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
