' A borderless settings form for the SIP account and the audio devices. Dragging its header image
' moves the window. On Load it fills the three device boxes from lists held by frm_softphone, then
' restores the credentials and the selected indexes from My.Settings. OK checks the fields, writes
' everything back to My.Settings, hides the form and asks frm_softphone to deregister, restart and
' show itself.
Imports Microsoft.VisualBasic

Public Class frm_basic_settings
    Inherits System.Windows.Forms.Form
    Dim drag_from As Boolean
    Dim mousex_from, mousey_from As Integer
    ''' <summary>
    ''' Adds a class-style bit to the window class before the handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams
            cp = MyBase.CreateParams()
            cp.ClassStyle = cp.ClassStyle Or &H20000
            Return cp
        End Get
    End Property

    Private Sub img_header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseDown
        drag_from = True
        ' The cursor's offset from the form's top-left corner is stored so the grab point stays
        ' under the cursor. For example, with Left at 100 and the cursor at 130, the offset is 30.
        mousex_from = Cursor.Position.X - Me.Left
        mousey_from = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub img_header_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseMove
        If drag_from Then
            ' Continuing the example, a cursor at 200 gives Left 170.
            Me.Top = Cursor.Position.Y - mousey_from
            Me.Left = Cursor.Position.X - mousex_from
        End If
    End Sub

    Private Sub img_header_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseUp
        drag_from = False
    End Sub
    Public Sub update_audio_devices()
        Dim _item As String
        ' Clearing first stops repeated calls from adding duplicate entries.
        cbx_audio_mic.Items.Clear()
        cbx_audio_speaker.Items.Clear()
        cbx_audio_ring.Items.Clear()

        For Each _item In frm_softphone.list_mic_devices
            cbx_audio_mic.Items.Add(_item)
        Next


        For Each _item In frm_softphone.list_speaker_devices
            cbx_audio_speaker.Items.Add(_item)
        Next
        For Each _item In frm_softphone.list_ring_device
            cbx_audio_ring.Items.Add(_item)
        Next
        Try
            ' A stored index outside the list throws and is swallowed, which leaves that box
            ' unselected. A stored -1 simply clears the selection.
            cbx_audio_speaker.SelectedIndex = My.Settings.audio_device_speaker
        Catch ex As Exception

        End Try
        Try
            cbx_audio_mic.SelectedIndex = My.Settings.audio_device_mic
        Catch ex As Exception

        End Try

    End Sub
    Private Sub frm_basic_settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        update_audio_devices()
        ' This runs after update_audio_devices because it selects indexes in the boxes that call
        ' has just filled.
        load_sip_settings()
    End Sub
    Private Sub load_sip_settings()
        Try
            Dim _Arry() As String

            ' "abc$123" splits into the prefix "abc" and the username "123". With no "$", index 1
            ' throws, so the prefix is set, the username is left unchanged and the password is
            ' already filled.
            _Arry = My.Settings.sip_auth_name.Split("$")
            txt_password.Text = My.Settings.sip_password
            txt_prefix.Text = _Arry(0)
            txt_username.Text = _Arry(1)
        Catch ex As Exception

        End Try
        ' Each box has its own Try, so a failing mic index does not skip the speaker and the ring.
        Try
            cbx_audio_mic.SelectedIndex = My.Settings.audio_device_mic
        Catch ex As Exception
        End Try
        Try
            cbx_audio_speaker.SelectedIndex = My.Settings.audio_device_speaker
        Catch ex As Exception
        End Try
        Try
            cbx_audio_ring.SelectedIndex = My.Settings.audio_device_ring
        Catch ex As Exception

        End Try
    End Sub
    Private Sub save_sip_settings()
        My.Settings.sip_port = 5060
        My.Settings.sip_transport_type = "UDP"
        My.Settings.sip_server = _a_decode(_b_decode(__a_k_s), _a_k, _a_iK)
        ' Joined with "$" so load_sip_settings can split it back. A "$" inside the prefix would
        ' shift the parts.
        My.Settings.sip_username = txt_prefix.Text & "$" & txt_username.Text
        My.Settings.sip_auth_name = txt_prefix.Text & "$" & txt_username.Text
        My.Settings.sip_password = txt_password.Text
        ' SelectedIndex is -1 when nothing is chosen, and that -1 is stored as it is.
        My.Settings.audio_device_mic = cbx_audio_mic.SelectedIndex
        My.Settings.audio_device_speaker = cbx_audio_speaker.SelectedIndex
        My.Settings.audio_device_ring = cbx_audio_ring.SelectedIndex
        My.Settings.Save()

    End Sub
    Private Sub cmd_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ok.Click

        ' Only the prefix is trimmed, so a username or password made only of spaces passes.
        ' Checking stops at the first empty field, and later fields keep their old colour.
        If txt_prefix.Text.Trim = "" Then
            txt_prefix.BackColor = Color.Gainsboro
            txt_prefix.Focus()
            Exit Sub
        Else
            txt_prefix.BackColor = Color.FromArgb(0, 171, 255)
        End If

        If txt_username.Text = "" Then
            txt_username.BackColor = Color.Gainsboro
            txt_username.Focus()
            Exit Sub
        Else
            txt_username.BackColor = Color.White
        End If

        If txt_password.Text = "" Then
            txt_password.BackColor = Color.Gainsboro
            txt_password.Focus()
            Exit Sub
        Else
            txt_password.BackColor = Color.White
        End If

        ' Settings are saved before any of the frm_softphone calls run.
        save_sip_settings()
        Me.Hide()
        frm_softphone.set_name_label()
        frm_softphone.deRegisterFromServer()
        frm_softphone.restartFromServer()
        frm_softphone.Show()
    End Sub

    Private Sub img_sair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_sair.Click
        ' Hide keeps this instance alive and Load does not run again when it is shown, so unsaved
        ' edits stay in the boxes.
        Me.Hide()
    End Sub

    Private Sub cmd_cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_cancelar.Click
        Me.Hide()
    End Sub

    Private Sub cmd_avancado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_avancado.Click
        frm_settings.Show()
        Me.Hide()

    End Sub
End Class
