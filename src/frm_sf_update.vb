Public Class frm_sf_update
    Dim drag_pos As Point

    Private Sub img_header_MouseDown(sender As Object, e As MouseEventArgs) Handles img_header.MouseDown
        drag_pos = e.Location
    End Sub
    Private Sub img_header_MouseMove(sender As Object, e As MouseEventArgs) Handles img_header.MouseMove
        ' While the left button is held on the header, the window follows the cursor.
        If e.Button = MouseButtons.Left Then Me.Location += New Size(e.X - drag_pos.X, e.Y - drag_pos.Y)
    End Sub

    ' sf_check_update fills the version before each show (at start or from the menu).
    Private Sub frm_sf_update_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        lbl_versao.Text = "Nova versão disponível: " & sf_update_version & vbCrLf & sf_update_url
    End Sub

    Private Sub cmd_baixar_Click(sender As Object, e As EventArgs) Handles cmd_baixar.Click
        ' Without a program to open addresses (no browser, as under Xvfb) the address stays shown above.
        Try
            Process.Start(sf_update_url)
        Catch ex As System.ComponentModel.Win32Exception
        End Try
    End Sub

    ' Shown instead of the softphone at start, so leaving it goes on to the softphone.
    Private Sub cmd_continuar_Click(sender As Object, e As EventArgs) Handles cmd_continuar.Click, img_sair.Click
        Me.Hide()
        frm_softphone.Show()
    End Sub
End Class
