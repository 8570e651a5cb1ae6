''' <summary>
''' Login form for a SIP softphone. It checks the prefix, username and password, then stores them in
''' My.Settings along with a fixed port, transport and server. It then shows frm_softphone at this
''' form's screen position. The header image works as a drag handle: its three mouse handlers share
''' the drag flag and the cursor offset. Cancel and exit end the program, while the
''' automatic-configuration button opens frm_email_setting.
''' </summary>
Public Class frm_minimal_settings

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs in 0x20000, the Win32 drop-shadow class style, on top of the base parameters.
            cp.ClassStyle = cp.ClassStyle Or &H20000
            Return cp
        End Get
    End Property

#Region "MoveWindowImg"
    Dim drag_from As Boolean
    Dim mousex_from As Integer
    Dim mousey_from As Integer
    Private Sub img_header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseDown
        drag_from = True
        ' Stores the cursor's offset inside the form. For example, Left 100 and cursor X 150 give
        ' 50, so a later cursor X of 200 puts Left at 150.
        mousex_from = Cursor.Position.X - Me.Left
        mousey_from = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub img_header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseMove
        If drag_from = True Then
            Me.Top = Cursor.Position.Y - mousey_from
            Me.Left = Cursor.Position.X - mousex_from
        End If
    End Sub

    Private Sub img_header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseUp
        drag_from = False
    End Sub
#End Region

    Private Sub cmd_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ok.Click

        'prefixo
        If txt_prefix.Text.Trim = "" Then
            ' Only the prefix is trimmed, so a prefix of only blanks fails while a username or
            ' password of only blanks passes. On each failure the box is highlighted and focused,
            ' and nothing is saved.
            txt_prefix.BackColor = System.Drawing.Color.Gainsboro
            txt_prefix.Focus()
            Exit Sub
        Else
            txt_prefix.BackColor = Drawing.Color.FromArgb(0, 171, 255)
        End If

        'usuario
        If txt_username.Text = "" Then
            txt_username.BackColor = System.Drawing.Color.Gainsboro
            txt_username.Focus()
            Exit Sub
        Else
            txt_username.BackColor = Drawing.Color.White
        End If

        'senha
        If txt_password.Text = "" Then
            txt_password.BackColor = System.Drawing.Color.Gainsboro
            txt_password.Focus()
            Exit Sub
        Else
            txt_password.BackColor = Drawing.Color.White
        End If

        'DEFINE OS PARAMETROS DEFAULT 
        My.Settings.sip_port = 5060
        My.Settings.sip_transport_type = "UDP"
        My.Settings.sip_server = _a_decode(_b_decode(__a_k_s), _a_k, _a_iK)

        'VAZ O USERNAME COM O NOME INFORMADO NO LOGIN
        My.Settings.sip_username = txt_prefix.Text & "$" & txt_username.Text

        'SALVA OS PARAMETROS DEFAULT PARA CORRIGIR PROBLEMAS ANTIGOS
        My.Settings.sip_auth_name = txt_prefix.Text & "$" & txt_username.Text
        ' The username and auth name above are both the prefix, "$" and the username, so "abc" and
        ' "joe" give "abc$joe". The password is stored as typed.
        My.Settings.sip_password = txt_password.Text
        My.Settings.Save()

        ' Showing the form while invisible lets it be moved onto this form's position before it
        ' appears.
        frm_softphone.Visible = False
        frm_softphone.Show()
        frm_softphone.Left = Me.Location.X
        frm_softphone.Top = Me.Location.Y
        frm_softphone.Visible = True

        Hide()

    End Sub

    ''' <summary>
    ''' End stops the process at once, without running any form closing events.
    ''' </summary>
    Private Sub cmd_cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_cancelar.Click
        End
    End Sub

    Private Sub img_sair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_sair.Click
        End
    End Sub

    Private Sub cmd_configuracao_automatica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_configuracao_automatica.Click
        frm_email_setting.Visible = False
        frm_email_setting.Show()
        frm_email_setting.Left = Me.Location.X
        frm_email_setting.Top = Me.Location.Y
        frm_email_setting.Visible = True

        Hide()
    End Sub
    
    Private Sub frm_minimal_settings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
