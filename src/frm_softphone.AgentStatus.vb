' Defines the agent status codes, fixed integers from 0 to 4, inside the softphone form class.
Imports System.Threading
Imports System.Media
Imports System.Management
Imports NAudio

Partial Public Class frm_softphone
    Inherits System.Windows.Forms.Form
    Implements PortSIP.SIPCallbackEvents


    ''' <summary>
    ''' Explicit values keep each code fixed even if the members are reordered.
    ''' </summary>
    Public Enum ag_status As Integer
        OFFLINE = 0
        DISPONIVEL = 1
        PAUSA = 2
        ATIVO = 3
        RECEPTIVO = 4
    End Enum


End Class
