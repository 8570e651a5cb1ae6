Public Class frm_audio_mode
    Dim drag_pos As Point

    Private Sub img_header_MouseDown(sender As Object, e As MouseEventArgs) Handles img_header.MouseDown
        drag_pos = e.Location
    End Sub
    Private Sub img_header_MouseMove(sender As Object, e As MouseEventArgs) Handles img_header.MouseMove
        ' While the left button is held on the header, the window follows the cursor.
        If e.Button = MouseButtons.Left Then Me.Location += New Size(e.X - drag_pos.X, e.Y - drag_pos.Y)
    End Sub

    ''' <summary>
    ''' Refills both lists from frm_softphone's and selects the saved speakerphone devices;
    ''' tmr_hardware_monitor calls it when the devices change.
    ''' </summary>
    Public Sub update_audio_devices()
        cbx_audio_mic.Items.Clear()
        cbx_audio_speaker.Items.Clear()
        cbx_audio_mic.Items.AddRange(frm_softphone.list_mic_devices.ToArray())
        cbx_audio_speaker.Items.AddRange(frm_softphone.list_speaker_devices.ToArray())
        ' An index outside the list throws; that box is then left with no selection.
        Try
            cbx_audio_mic.SelectedIndex = My.Settings.audio_device_speaker_mic
        Catch ex As Exception
        End Try
        Try
            cbx_audio_speaker.SelectedIndex = My.Settings.audio_device_speaker_speaker
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_audio_mode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        update_audio_devices()
    End Sub

    ' Saved as list positions, as frm_basic_settings saves the headset devices; set_audio_mode
    ' passes them to the SDK on each call.
    Private Sub cmd_ok_Click(sender As Object, e As EventArgs) Handles cmd_ok.Click
        My.Settings.audio_device_speaker_mic = cbx_audio_mic.SelectedIndex
        My.Settings.audio_device_speaker_speaker = cbx_audio_speaker.SelectedIndex
        My.Settings.Save()
        Me.Hide()
    End Sub

    Private Sub cmd_cancelar_Click(sender As Object, e As EventArgs) Handles cmd_cancelar.Click, img_sair.Click
        Me.Hide()
    End Sub
End Class
