Public Class frm_popup_call
    Dim drag_pos As Point

    Private Sub img_header_MouseDown(sender As Object, e As MouseEventArgs) Handles img_header.MouseDown
        drag_pos = e.Location
    End Sub
    Private Sub img_header_MouseMove(sender As Object, e As MouseEventArgs) Handles img_header.MouseMove
        ' While the left button is held on the header, the window follows the cursor.
        If e.Button = MouseButtons.Left Then Me.Location += New Size(e.X - drag_pos.X, e.Y - drag_pos.Y)
    End Sub

    ''' <summary>
    ''' Selecting a ringing line answers it (softphone_seleciona_linha takes the line index from 0).
    ''' </summary>
    Private Sub cmd_atender_Click(sender As Object, e As EventArgs) Handles cmd_atender.Click
        Me.Hide()
        frm_softphone.softphone_seleciona_linha(CInt(lbl_selected_line.Text) - 1, False)
    End Sub

    ''' <summary>
    ''' softphone_rejeitar acts on the current line. Another line is not selected, since selecting a
    ''' ringing line answers it: its call is refused by session id with the same 486.
    ''' </summary>
    Private Sub cmd_rejeitar_Click(sender As Object, e As EventArgs) Handles cmd_rejeitar.Click
        Dim line As Integer = CInt(lbl_selected_line.Text)
        Me.Hide()
        If line = frm_softphone._CurrentlyLine Then
            frm_softphone.softphone_rejeitar()
        Else
            frm_softphone.stop_ring_phone()
            frm_softphone._sdkLib.rejectCall(CInt(lbl_session_id.Text), 486)
            frm_softphone._CallSessions(line).reset()
        End If
    End Sub
End Class
