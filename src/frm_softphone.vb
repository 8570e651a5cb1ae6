' Turns SIP callbacks into changes on the softphone's main window: which call-control panel is on
' top, whether ring-back is playing, the call history list, and the tray icon text. The
' SF_DIAL_TONE flag links the hooks. Ring-back sets it, while early media, answer and hangup clear
' it. This lets session_progress stop only audio that ring-back started. Panels are chosen by
' number through bringPanelToFront, which lifts the keypad image again after each switch.
Imports SOFTPHONE.PortSIP
Imports NAudio.Wave

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_softphone
    Inherits System.Windows.Forms.Form
    Implements SIPCallbackEvents

    '/* The max lines on softphone */
    Private Const MAX_LINES As Integer = 6

    Private Const LINE_BASE As Integer = 1

    '/* The array for holding the sessions */

    Dim drag_from As Boolean

    Dim mousex_from As Integer
    Dim mousey_from As Integer

    Friend _sdkLib As PortSIP.PortSIPLib

    Dim last_change_idle_time As Date


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents sessionId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HoldState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents State As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recvState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OSId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents isRefer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dmID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents oDmId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cbx_uid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cbx_ura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents session_state As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents conference As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents img_call_conference As System.Windows.Forms.PictureBox
    Friend WithEvents img_lib_callconference_off As System.Windows.Forms.PictureBox
    Friend WithEvents img_lib_callconference_on As System.Windows.Forms.PictureBox
    Friend WithEvents img_lib_menu_item_on As System.Windows.Forms.PictureBox
    Friend WithEvents img_lib_menu_item_off As System.Windows.Forms.PictureBox
    Friend WithEvents img_lib_phone As System.Windows.Forms.PictureBox
    Friend WithEvents img_lib_config As System.Windows.Forms.PictureBox
    Friend WithEvents img_lib_headset As System.Windows.Forms.PictureBox
    Friend WithEvents img_lib_speaker As System.Windows.Forms.PictureBox
    Friend WithEvents img_lib_config_preto As System.Windows.Forms.PictureBox
    Friend WithEvents img_lib_close As System.Windows.Forms.PictureBox
    Friend WithEvents tmr_hardware_monitor As System.Windows.Forms.Timer
    Friend WithEvents img_lib_menu_update As System.Windows.Forms.PictureBox
    Friend WithEvents img_backspace As System.Windows.Forms.PictureBox

    ' Under Mono the window must exist before Load starts the SDK: an answer that comes during Load is then invoked
    ' on this form's thread, not run on the SDK's thread against another default instance.
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        ' The handle is created only once, and only when the form is being shown; hiding goes
        ' straight to the base class.
        If value AndAlso Not IsHandleCreated Then CreateHandle()
        MyBase.SetVisibleCore(value)
    End Sub

    ' Hooks called from the SIP callbacks and the form's start.
    Sub update_callhistory_display()
        ' Each history entry is a tab-separated string of type, title, subtitle and date, and at
        ' most 20 are shown. For example, with 3 entries Call_history1 to Call_history3 are filled
        ' and Call_history4 to Call_history20 are hidden.
        Dim l = call_history_lines()
        For i = 0 To 19
            Dim h As call_history = pnl_call_history.Controls("Call_history" & (i + 1))
            h.Visible = i < l.Length
            If i < l.Length Then
                Dim c = l(i).Split(vbTab)
                ' Any type other than EFETUADA or ATENDIDA, including an unknown one, gets the
                ' missed-call image.
                h.img_tipo.Image = If(c(0) = "EFETUADA", img_lib_chamada_efetuada, If(c(0) = "ATENDIDA", img_lib_chamada_recebida, img_lib_chamada_perdida)).Image
                h.lbl_titulo.Text = c(1)
                h.lbl_subtitulo.Text = c(2)
                h.lbl_data.Text = c(3)
            End If
        Next
    End Sub

    ' 1 pnl_chamar, 2 pnl_atender, 3 pnl_desligar, 4 pnl_despausar; the keypad image stays on top.
    Sub bringPanelToFront(ByVal n As Integer)
        ' n is 1-based: bringPanelToFront(3) raises pnl_desligar, and 0 or 5 throws an index
        ' error.
        Dim p As Panel() = {pnl_chamar, pnl_atender, pnl_desligar, pnl_despausar}
        p(n - 1).BringToFront()
        ' Raised last so the panel just brought forward does not cover the keypad image.
        img_key_pad.BringToFront()
    End Sub

    Sub on_hangup()
        stop_ring_phone()
        ' Cleared so a later session_progress does not stop audio that ring-back no longer owns.
        SF_DIAL_TONE = False
        lbl_calltime.Text = ""
        lbl_codec.Text = ""
        bringPanelToFront(1)
    End Sub

    Sub outgoing_start()
        bringPanelToFront(3)
    End Sub

    ' Ring-back while the far end rings.
    Sub outgoing_start_ring()
        ' BackgroundLoop repeats the file until Audio.Stop is called, and the flag records that
        ' this form started it.
        My.Computer.Audio.Play(ring_file_path, AudioPlayMode.BackgroundLoop)
        SF_DIAL_TONE = True
    End Sub

    ' Early media comes from the far end: the local ring-back stops.
    Sub session_progress()
        ' Audio is stopped only while ring-back is marked as playing.
        If SF_DIAL_TONE Then My.Computer.Audio.Stop()
        SF_DIAL_TONE = False
    End Sub

    Sub outgoing_answer()
        stop_ring_phone()
        SF_DIAL_TONE = False
        bringPanelToFront(3)
    End Sub

    Sub connect_call()
        ' A connected call takes the same path as an answered outgoing call.
        outgoing_answer()
    End Sub

    Sub add_to_phy_dial_list(ByVal line As Integer)
        Dim s = _CallSessions(line).wn_get_session()
        ' Elements 1 and 2 of the session array go to the popup with the line number and the
        ' session id.
        display_frm_popup(s(1), s(2), line, _CallSessions(line).getSessionId())
    End Sub

    Sub incoming_call(ByVal text As String)
        lbl_display.Text = text
    End Sub

    Sub incoming_start_ring()
        bringPanelToFront(2)
        ' The window is restored only from minimized, so a normal or maximized window keeps its
        ' size. Activate then brings it forward for the incoming call.
        If WindowState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Normal
            Activate()
        End If
    End Sub

    Sub incoming_answer()
        stop_ring_phone()
        ' Once the call is answered, the popup for it is hidden.
        hide_frm_popup()
        bringPanelToFront(3)
    End Sub

    Sub after_register()
        ' The username is given the sip: prefix before clean_caller_id, and the result becomes the
        ' tray tooltip.
        tray.Text = APP_NAME & " - Ramal " & clean_caller_id("sip:" & My.Settings.sip_username, "")
    End Sub

    Function display_error_message(ByVal code As Integer) As String
        ' Only the numeric code is shown, with no text looked up for it.
        Return "Erro " & code
    End Function

    Sub systemTray()
        tray.Icon = Icon
        tray.Text = APP_NAME
        tray.ContextMenuStrip = mnuSoftphone
        tray.Visible = True
    End Sub

    Sub aways_on_top(ByVal onTop As Boolean)
        TopMost = onTop
        ' The menu item's image mirrors the TopMost state passed in.
        mnu_aways_on_top.Image = If(onTop, img_lib_menu_item_on, img_lib_menu_item_off).Image
    End Sub
End Class
