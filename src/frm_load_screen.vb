' Splash form that, once shown, routes startup to one of three forms. Load rejects a second
' running instance, and Shown starts tmr_load. On the timer's second tick the form checks
' minimal_settings and then sf_check_update. It hides itself before showing the email setting,
' update or softphone form. CreateParams gives the window a drop shadow.
Imports MetroFramework

Public Class frm_load_screen

    ''' <summary>
    ''' Counts tmr_load ticks. Routing runs only when the count equals 2, so it happens once, on the
    ''' second tick.
    ''' </summary>
    Dim count_timer_load As Integer = 0

    Protected Overrides ReadOnly Property CreateParams() As Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            Const CS_DROPSHADOW As Integer = &H20000
            cp.ClassStyle = (cp.ClassStyle Or CS_DROPSHADOW)
            Return cp
        End Get
    End Property

    Private Sub tmr_load_Tick(sender As System.Object, e As System.EventArgs) Handles tmr_load.Tick
        count_timer_load += 1

        If count_timer_load = 2 Then
            ' Incomplete settings skip the update check and send the user straight to the email
            ' setting form.
            If minimal_settings() = True Then
                'faz a verificação e já mostra o softphone
                ' False from sf_check_update sends to the update window; True opens the softphone.
                If sf_check_update() = False Then
                    Me.Hide()
                    frm_sf_update.Show()
                Else
                    Me.Hide()
                    frm_softphone.Show()
                End If

            Else
                Me.Hide()
                frm_email_setting.Show()
            End If
        End If

    End Sub

    Public Function getCreateTime()
        ' Takes the creation time of the running assembly's file, drops the time part, and formats
        ' the date with the pattern dd/MM/yyy.
        Return System.IO.File.GetCreationTime(System.Reflection.Assembly.GetExecutingAssembly.Location).Date.ToString("dd/MM/yyy")
    End Function

    'Teste para ver se o setting já está minimamente configurado
    Public Function minimal_settings() As Boolean

        ' Checks stop at the first failure. A port of 0 counts as unset. test_request_data_sf is
        ' reached only when all four SIP settings are filled in.
        If My.Settings.sip_username = "" Then
            Return False
        End If

        If My.Settings.sip_password = "" Then
            Return False
        End If

        If My.Settings.sip_port = 0 Then
            Return False
        End If

        If My.Settings.sip_server = "" Then
            Return False
        End If

        If test_request_data_sf() = False Then
            Return False
        End If

        Return True

    End Function

    Private Sub frm_load_screen_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        If PrevInstance() = True Then
            ' End then terminates the whole program, so Shown never enables the timer and no
            ' routing happens.
            MsgBox("Uma instância do softphone já encontra-se em execução")
            End
        End If

    End Sub

    Private Sub frm_load_screen_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        tmr_load.Enabled = True
    End Sub

End Class
