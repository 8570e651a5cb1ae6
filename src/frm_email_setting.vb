' Walks the user through e-mail setup on one borderless window by stacking four panels at the same
' spot and bringing one to the front for each step: entering the e-mail, a wait message, entering
' a six-character code, and a final message. The e-mail is checked with a regular expression
' before it goes to email_setup_sf. The six code boxes advance focus as they fill, and
' ativa_codigo_ok joins them and passes them with the e-mail to email_setup_sf_code. Dragging the
' header image moves the window, using the offset kept in the three drag fields.
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography

Public Class frm_email_setting
    Private drag_from As Boolean
    Private mousex_from, mousey_from As Integer

    ' move forms fix
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Adds an extra window class style bit to the base parameters, so it takes effect when
            ' the window handle is created.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H20000
            Return cp
        End Get
    End Property

    Private Sub img_header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseDown
        drag_from = True
        ' Keeps the cursor's offset from the form's corner so the form does not jump when the drag
        ' starts. For example, with Left at 100 and the cursor at X 130, the offset is 30.
        mousex_from = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey_from = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub img_header_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseMove
        If (drag_from = True) Then
            ' Moves the form so the stored offset is kept: with an offset of 30 and the cursor at
            ' X 200, Left becomes 170. Nothing moves unless MouseDown on the header has set the
            ' drag flag first.
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey_from
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex_from
        End If
    End Sub

    Private Sub img_header_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseUp
        drag_from = False
    End Sub

    Private Sub cmd_config_manual_Click(sender As System.Object, e As System.EventArgs) Handles cmd_config_manual.Click
        ' hide this form and open configuration form
        frm_basic_settings.Visible = False
        frm_basic_settings.Show()
        ' Places the settings form at this form's current location so it takes this form's place
        ' on screen.
        frm_basic_settings.Left = Me.Location.X
        frm_basic_settings.Top = Me.Location.Y
        frm_basic_settings.Visible = True
        Me.Hide()
    End Sub

    Private Sub frm_email_setting_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'fix to text box height
        txt_email.AutoSize = False
        ' A single-line TextBox with AutoSize on ignores Height, so AutoSize is turned off first.
        txt_email.Height = 25

        txt_codigo_1.AutoSize = False
        txt_codigo_2.AutoSize = False
        txt_codigo_3.AutoSize = False
        txt_codigo_4.AutoSize = False
        txt_codigo_5.AutoSize = False
        txt_codigo_6.AutoSize = False

        txt_codigo_1.Height = 30
        txt_codigo_2.Height = 30
        txt_codigo_3.Height = 30
        txt_codigo_4.Height = 30
        txt_codigo_5.Height = 30
        txt_codigo_6.Height = 30

        ' place all inner panels in the right place
        pnl_aguarde.Top = pnl_email.Top
        ' The wait, code and final panels are moved onto the e-mail panel's position. BringToFront
        ' alone then picks which step is visible.
        pnl_aguarde.Left = pnl_email.Left

        pnl_codigo.Top = pnl_email.Top
        pnl_codigo.Left = pnl_email.Left

        pnl_final_message.Top = pnl_email.Top
        pnl_final_message.Left = pnl_email.Left

        ' bring to front the email pannel
        pnl_email.BringToFront()

        ' clean email validation label
        lbl_email_validation.Text = ""
    End Sub

    Private Sub cmd_email_ok_Click(sender As System.Object, e As System.EventArgs) Handles cmd_email_ok.Click
        If txt_email.Text.Trim = "" Then
            lbl_email_validation.Text = "Por favor informe seu email"
        Else
            ' check if email is valid
            Dim regexString As String = "^[a-z0-9]+([_][a-z0-9]+)*([.][a-z0-9]+([_][a-z0-9]+)*)?@[a-z0-9][a-z0-9-]*\.([a-z][a-z0-9-]*(\.[a-z][a-z0-9]*)?)$"
            Dim checkLetters As Match = Regex.Match(txt_email.Text.Trim(), regexString, RegexOptions.IgnoreCase)

            ' check if is valid
            If Not (checkLetters.Success) Then
                lbl_email_validation.Text = "O email informado não é válido"
                ' Clears the entry after a failed check so the user retypes it, and leaves the
                ' e-mail panel in front.
                txt_email.Clear()
                Exit Sub
            End If

            ' show wait panel and label
            lbl_mensagem.Text = "Aguarde..."
            ' The Next button stays disabled on the wait panel. Nothing in this form turns it back
            ' on.
            cmd_msg_proximo.Enabled = False
            pnl_aguarde.BringToFront()

            ' refresh application to see lbl_mensagem is Aguarde... 
            Application.DoEvents()

            ' execute code
            email_setup_sf(txt_email.Text)
        End If
    End Sub

    Private Sub cmd_msg_voltar_Click(sender As System.Object, e As System.EventArgs) Handles cmd_msg_voltar.Click
        lbl_mensagem.Text = ""
        pnl_email.BringToFront()
    End Sub

    Private Sub cmd_msg_proximo_Click(sender As System.Object, e As System.EventArgs) Handles cmd_msg_proximo.Click
        cmd_codigo_ok.Enabled = False
        pnl_codigo.BringToFront()
    End Sub

    Private Sub img_sair_Click(sender As System.Object, e As System.EventArgs) Handles img_sair.Click
        End
    End Sub

    Private Sub cmd_codigo_voltar_Click(sender As System.Object, e As System.EventArgs) Handles cmd_codigo_voltar.Click
        lbl_mensagem.Text = ""
        pnl_email.BringToFront()
    End Sub

    Private Sub txt_codigo_1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_codigo_1.TextChanged
        ' Moves focus as soon as a box holds one character, so the code can be typed straight
        ' through.
        If txt_codigo_1.Text.Length = 1 Then
            ativa_codigo_ok()
            txt_codigo_2.Focus()
        End If
    End Sub

    Private Sub txt_codigo_2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_codigo_2.TextChanged
        If txt_codigo_2.Text.Length = 1 Then
            ativa_codigo_ok()
            txt_codigo_3.Focus()
        End If
    End Sub

    Private Sub txt_codigo_3_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_codigo_3.TextChanged
        If txt_codigo_3.Text.Length = 1 Then
            ativa_codigo_ok()
            txt_codigo_4.Focus()
        End If
    End Sub

    Private Sub txt_codigo_4_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_codigo_4.TextChanged
        If txt_codigo_4.Text.Length = 1 Then
            ativa_codigo_ok()
            txt_codigo_5.Focus()
        End If
    End Sub

    Private Sub txt_codigo_5_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_codigo_5.TextChanged
        If txt_codigo_5.Text.Length = 1 Then
            ativa_codigo_ok()
            txt_codigo_6.Focus()
        End If
    End Sub

    Private Sub txt_codigo_6_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_codigo_6.TextChanged
        If txt_codigo_6.Text.Length = 1 Then
            ativa_codigo_ok()
            cmd_codigo_ok.Focus()
        End If
    End Sub

    Private Sub cmd_codigo_ok_Click(sender As System.Object, e As System.EventArgs) Handles cmd_codigo_ok.Click
        lbl_mensagem_final.Text = "Aguarde..."
        cmd_finalizar.Enabled = False
        pnl_final_message.BringToFront()

        ' Joins the six boxes in order, so "1","2","3","4","5","6" gives "123456".
        Dim code As String = txt_codigo_1.Text & txt_codigo_2.Text & txt_codigo_3.Text & txt_codigo_4.Text & txt_codigo_5.Text & txt_codigo_6.Text
        Dim email As String = txt_email.Text

        email_setup_sf_code(code, email)
    End Sub

    ''' <summary>
    ''' Enables the OK button only when each of the six boxes holds exactly one character. When they
    ''' all do, it submits the code right away, so typing the sixth character sends it without a
    ''' click.
    ''' </summary>
    Public Sub ativa_codigo_ok()
        If txt_codigo_1.Text.Length = 1 And txt_codigo_2.Text.Length = 1 And txt_codigo_3.Text.Length = 1 And txt_codigo_4.Text.Length = 1 And txt_codigo_5.Text.Length = 1 And txt_codigo_6.Text.Length = 1 Then
            cmd_codigo_ok.Enabled = True

            lbl_mensagem_final.Text = "Aguarde..."
            cmd_finalizar.Enabled = False
            pnl_final_message.BringToFront()

            Dim code As String = txt_codigo_1.Text & txt_codigo_2.Text & txt_codigo_3.Text & txt_codigo_4.Text & txt_codigo_5.Text & txt_codigo_6.Text
            Dim email As String = txt_email.Text

            email_setup_sf_code(code, email)
        Else
            ' If any box is empty or too long, OK stays off, which blocks a partial code.
            cmd_codigo_ok.Enabled = False
        End If
    End Sub

    Private Sub cmd_msg_final_voltar_Click(sender As System.Object, e As System.EventArgs) Handles cmd_msg_final_voltar.Click
        ' Goes back to the code panel with the typed characters kept. Editing a box calls
        ' ativa_codigo_ok again only when that box's length returns to 1.
        pnl_codigo.BringToFront()
    End Sub

    Private Sub cmd_finalizar_Click(sender As System.Object, e As System.EventArgs) Handles cmd_finalizar.Click
        ' Hides this window instead of closing it and opens the softphone form.
        Me.Hide()
        frm_softphone.Show()
    End Sub

    Private Sub img_header_Click(sender As System.Object, e As System.EventArgs) Handles img_header.Click

    End Sub

    Private Sub txt_email_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_email.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter in the e-mail box runs the same check and submit path as clicking OK.
            cmd_email_ok.PerformClick()
        End If
    End Sub
End Class
