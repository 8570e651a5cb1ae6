Imports SOFTPHONE.PortSIP
Imports NAudio.Wave

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_softphone
    Inherits System.Windows.Forms.Form
    Implements SIPCallbackEvents

    '/* The max lines on softphone */
    Private Const MAX_LINES As Integer = 6

    ''' <summary>
    ''' Lines are numbered from 1, matching btn_line_1 to btn_line_6 and img_linha_1 to img_linha_6,
    ''' so with MAX_LINES at 6 the valid line numbers run from 1 to 6.
    ''' </summary>
    Private Const LINE_BASE As Integer = 1

    '/* The array for holding the sessions */

    Dim drag_from As Boolean

    Dim mousex_from As Integer
    Dim mousey_from As Integer

    Friend _sdkLib As PortSIP.PortSIPLib

    ''' <summary>
    ''' Until assigned, this holds the minimum Date value. Any elapsed-time check against it reads
    ''' as a very long interval.
    ''' </summary>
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
End Class
