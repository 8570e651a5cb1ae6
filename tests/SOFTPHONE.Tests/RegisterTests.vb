Imports SOFTPHONE
Public Class RegisterTests
    Implements IDisposable

    Private pbx As Process

    Private Shared ReadOnly Property S As SOFTPHONE.My.MySettings
        Get
            Return SOFTPHONE.My.MySettings.Default
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        If pbx IsNot Nothing AndAlso Not pbx.HasExited Then pbx.Kill()
    End Sub

    <Fact> Public Sub Registers_with_the_pbx()
        pbx = Sipp("pbx.xml", "-p 5062 -mp 6200 -rtp_echo")
        OnUi(Sub()
                 S.Reset()
                 S.sip_server = "127.0.0.1" : S.sip_port = 5062 : S.sip_username = "100" : S.sip_auth_name = "100" : S.sip_password = "1234"
                 Dim f = SOFTPHONE.My.MyProject.Forms.frm_softphone
                 f.Show()
                 WaitFor(Function() f.lbl_message.Text = "Ramal 100 registrado", "registro")
                 f.unregister_sip()
                 f.Close()
             End Sub)
    End Sub
End Class
