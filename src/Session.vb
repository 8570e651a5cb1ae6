''' <summary>
''' The state of one line, kept as the 21 strings of the columns of frm_softphone's grid
''' dgv_call_sessions (0 line ... 20 conference); flags are "True" / "False".
''' </summary>
Public Class Session
    ''' <summary>
    ''' wn_get_session returns this array itself rather than a copy, so a caller that writes into it
    ''' changes the session; tmr_session_Tick adds it to the grid as one row.
    ''' </summary>
    Dim s As String()
    ''' <summary>
    ''' These two flags sit outside s, so the grid never shows them; only reset or their setters
    ''' change them.
    ''' </summary>
    Dim video, early As Boolean

    Public Sub reset()
        ' Fields 9 and 13 start as numbers ("-1" and "0") so that CInt in getSessionId and
        ' getOriginCallSessionId works right after reset; an empty string there would throw.
        s = {"", "", "", "", "", "", "0", "", "", "-1", "False", "False", "False", "0", "False", "", "", "", "", "IDLE", "False"}
        video = False
        early = False
    End Sub

    Public Function wn_get_session() As String()
        Return s
    End Function

    Public Function getSessionId() As Integer
        Return CInt(s(9))
    End Function
    Public Sub setSessionId(ByVal id As Integer)
        s(9) = CStr(id)
    End Sub

    Public Function getHoldState() As Boolean
        ' Flags match only the exact text "True". CStr(True) gives "True", so the setters and
        ' getters agree; any other text reads as False.
        Return s(10) = "True"
    End Function
    Public Sub setHoldState(ByVal v As Boolean)
        s(10) = CStr(v)
    End Sub

    Public Function getSessionState() As Boolean
        Return s(11) = "True"
    End Function
    Public Sub setSessionState(ByVal v As Boolean)
        s(11) = CStr(v)
    End Sub

    Public Function getRecvCallState() As Boolean
        Return s(12) = "True"
    End Function
    Public Sub setRecvCallState(ByVal v As Boolean)
        s(12) = CStr(v)
    End Sub

    Public Function getOriginCallSessionId() As Integer
        Return CInt(s(13))
    End Function
    Public Function isReferCall() As Boolean
        Return s(14) = "True"
    End Function
    ''' <summary>
    ''' One call writes both the flag (14) and the origin id (13). getOriginCallSessionId reads 13
    ''' whether or not the flag is set.
    ''' </summary>
    Public Sub setReferCall(ByVal v As Boolean, ByVal originSessionId As Integer)
        s(14) = CStr(v)
        s(13) = CStr(originSessionId)
    End Sub

    Public Sub setSessionUid(ByVal v As String)
        s(17) = v
    End Sub

    Public Function getSessionVideo() As Boolean
        Return video
    End Function
    Public Sub setSessionVideo(ByVal v As Boolean)
        video = v
    End Sub

    Public Function hasEarlyMedia() As Boolean
        Return early
    End Function
    Public Sub setEarlyMedia(ByVal v As Boolean)
        early = v
    End Sub

    Public Function wn_get_session_state() As String
        Return s(19)
    End Function
    Public Sub wn_set_session_state(ByVal v As String)
        s(19) = v
    End Sub

    Public Sub wn_set_sessionLine(ByVal v As String)
        s(0) = v
    End Sub
    Public Sub wn_set_sessionCallerId(ByVal v As String)
        s(1) = v
    End Sub
    Public Sub wn_set_sessionCallerIdName(ByVal v As String)
        s(2) = v
    End Sub
    Public Sub wn_set_sessionCallDST(ByVal v As String)
        s(3) = v
    End Sub
    Public Sub wn_set_sessionCallStart(ByVal v As String)
        s(4) = v
    End Sub
    Public Sub wn_set_sessionWay(ByVal v As String)
        s(5) = v
    End Sub
    ''' <summary>
    ''' Field 6 has no setter here and keeps its reset value "0".
    ''' </summary>
    Public Sub wn_set_sessionVideoCodec(ByVal v As String)
        s(7) = v
    End Sub
    Public Sub wn_set_sessionAudioCodec(ByVal v As String)
        s(8) = v
    End Sub
End Class
