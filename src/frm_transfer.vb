' Dialog that takes a destination and either transfers the current call or turns on call
' forwarding on frm_softphone, depending on the text of lbl_acao. Dragging img_header moves the
' borderless window, using the cursor offset recorded on mouse down. The OK, cancel and close
' controls only set DialogResult, which closes the dialog when it is shown modally.
Imports MetroFramework

Public Class frm_transfer
#Region " Variables "
    ''' <summary>
    ''' True between a mouse down and mouse up on img_header. While it is set, mouse moves
    ''' reposition the form.
    ''' </summary>
    Dim drag_from As Boolean
    Dim mousex_from As Integer ' *Used for form moving
    Dim mousey_from As Integer ' *Used for form moving
#End Region
#Region " Constructor "

#End Region

#Region " Form Movement "
    Private Sub img_header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseDown
        drag_from = True
        ' Offset of the cursor from the form's top-left corner, held constant while dragging so
        ' the form follows the cursor without jumping.
        mousex_from = Windows.Forms.Cursor.Position.X - Me.Left
        mousey_from = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub img_header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseMove
        If drag_from = True Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey_from
            Me.Left = Windows.Forms.Cursor.Position.X - mousex_from
        End If
    End Sub
    Private Sub img_header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles img_header.MouseUp
        drag_from = False
    End Sub
    Private Sub img_sair_Click(sender As System.Object, e As System.EventArgs) Handles img_sair.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

#Region " Aux-Functions "
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cParams As CreateParams = MyBase.CreateParams
            ' Same drop shadow class style as the load screen.
            cParams.ClassStyle = cParams.ClassStyle Or &H20000
            Return cParams
        End Get
    End Property
#End Region

    Private Sub cmd_cancel_Click(sender As System.Object, e As System.EventArgs) Handles cmd_cancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmd_ok_Click(sender As System.Object, e As System.EventArgs) Handles cmd_ok.Click
        ' A blank or whitespace-only destination does nothing but still returns OK. The trim only
        ' serves the test, and the untrimmed text is what gets passed on.
        If txt_destino.Text.Trim <> "" Then
            If Me.lbl_acao.Text = "Transferir" Then
                frm_softphone.softphone_transferir(txt_destino.Text)
            Else
                ' Any label text other than Transferir means forwarding. The target is stored in
                ' APP_CFW and shown in lbl_cfw. It is passed to enableCallForward with False as
                ' the first argument, then logged, and the menu item gets the on image.
                frm_softphone.APP_CFW = txt_destino.Text
                frm_softphone.lbl_cfw.Text = "Desvio: " & txt_destino.Text
                frm_softphone._sdkLib.enableCallForward(False, txt_destino.Text)
                frm_softphone.lbl_cfw.Visible = True
                add_sip_log("Desvio ativado", 0)
                frm_softphone.mnucwf.Image = frm_softphone.img_lib_menu_item_on.Image
            End If
        End If
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub img_header_Click(sender As System.Object, e As System.EventArgs) Handles img_header.Click

    End Sub
End Class
