' The provisioning web service at My.Settings.sf_ws_url: form-encoded POSTs, replies in lines of plain text
' whose first line is "OK" on success.
Module mod_provisioning

    ' Newest version and its download address, filled by sf_check_update for frm_sf_update.
    Public sf_update_version As String = ""
    Public sf_update_url As String = ""

    ' Posts name/value pairs to a page of the service; Nothing when the service is not reached.
    Private Function sf_post(page As String, ParamArray fields() As String) As String()
        Try
            Dim form As New Specialized.NameValueCollection
            For i As Integer = 0 To fields.Length - 1 Step 2
                form.Add(fields(i), fields(i + 1))
            Next
            Using wc As New Net.WebClient
                Return Text.Encoding.UTF8.GetString(wc.UploadValues(My.Settings.sf_ws_url & page, form)).Split(vbLf)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ' True only when the service says the saved username and password are an active account.
    Public Function test_request_data_sf() As Boolean
        Dim r() As String = sf_post("account", "username", My.Settings.sip_username, "password", My.Settings.sip_password)
        Return r IsNot Nothing AndAlso r(0) = "OK"
    End Function

    ' False only when the service has a version newer than this program's.
    Public Function sf_check_update() As Boolean
        Dim r() As String = sf_post("version")
        If r Is Nothing OrElse r(0) <> "OK" Then Return True
        sf_update_version = r(1)
        sf_update_url = r(2)
        Return Not New Version(r(1)) > My.Application.Info.Version
    End Function

    ' Asks the service to mail a setup code to the address.
    Public Sub email_setup_sf(email As String)
        Dim r() As String = sf_post("email", "email", email.Trim)
        If r Is Nothing Then
            frm_email_setting.lbl_mensagem.Text = "Não foi possível contatar o serviço de configuração. Tente novamente mais tarde."
        ElseIf r(0) = "OK" Then
            frm_email_setting.lbl_mensagem.Text = "Enviamos um código de 6 caracteres para " & email.Trim & ". Clique em Proximo para informá-lo."
            frm_email_setting.cmd_msg_proximo.Enabled = True
        Else
            frm_email_setting.lbl_mensagem.Text = "O email " & email.Trim & " não está cadastrado."
        End If
    End Sub

    ' Sends the code; the service answers with prefix, extension, password, SIP server and port.
    Public Sub email_setup_sf_code(code As String, email As String)
        Dim r() As String = sf_post("code", "email", email.Trim, "code", code)
        With frm_email_setting
            If r Is Nothing Then
                .lbl_mensagem_final.Text = "Não foi possível contatar o serviço de configuração."
            ElseIf r(0) = "OK" Then
                My.Settings.sip_username = r(1) & "$" & r(2)
                My.Settings.sip_auth_name = r(1) & "$" & r(2)
                My.Settings.sip_password = r(3)
                My.Settings.sip_server = r(4)
                My.Settings.sip_port = r(5)
                My.Settings.sip_transport_type = "UDP"
                My.Settings.Save()
                .lbl_mensagem_final.Text = "Ramal " & r(2) & " configurado com sucesso." & vbCrLf & "Clique em Finalizar."
                ' The designer leaves cmd_finalizar outside the form (940, 26): it goes where Proximo sits on its panel.
                .cmd_finalizar.Parent = .pnl_final_message
                .cmd_finalizar.Location = .cmd_msg_proximo.Location
                .cmd_finalizar.Enabled = True
            Else
                .lbl_mensagem_final.Text = "Código inválido." & vbCrLf & "Clique em Voltar e confira o código."
            End If
        End With
    End Sub

End Module
