' Stands in for the PortSIP VoIP SDK (class PortSIPLib of its .NET wrapper), written from the calls in frm_softphone.
' A small SIP user agent over UDP (any transport setting is spoken as UDP): REGISTER with MD5 digest, INVITE, CANCEL, BYE,
' hold by re-INVITE, REFER/NOTIFY, SDP offer/answer and RFC 4733 DTMF. Devices, volumes, video and the conference are
' plain stand-ins that record what they are told. Callbacks come from the receive thread (the register timer for a
' timeout), never under a lock; returns are 0 for success and negative for failure.
Namespace SOFTPHONE.PortSIP

    Public Class PortSIPLib
        Private Const CRLF As String = vbCrLf
        ' RTP payload number -> rtpmap name of each codec the enums name (the enum values are the payload numbers)
        Private Shared ReadOnly Names As New Dictionary(Of Integer, String) From {
            {0, "PCMU/8000"}, {3, "GSM/8000"}, {8, "PCMA/8000"}, {9, "G722/8000"}, {18, "G729/8000"}, {97, "iLBC/8000"},
            {98, "AMR/8000"}, {99, "speex/8000"}, {101, "telephone-event/8000"}, {111, "opus/48000/2"}, {121, "G7221/16000"},
            {34, "H263/90000"}, {115, "H263-1998/90000"}, {120, "VP8/90000"}, {125, "H264/90000"}}

        Private Class CallInfo
            Public Id, CSeq, State, SdpVer, Seq, Ts As Integer ' State: 0 early, 1 answered awaiting ACK, 2 confirmed, -1 cancelled
            Public CallId, LocalTag, RemoteTag, LocalHdr, RemoteHdr, Target, InviteUri, Branch, RDir As String
            Public Incoming, Video, Held, RemoteHeld, LateOffer, Authed As Boolean
            Public Invite As Msg
            Public Rtp, Vid As Socket
            Public RemoteRtp As IPEndPoint
            Public A As New List(Of String), V As New List(Of String) ' agreed "payload name/rate", the far end's order
            Public Dtmf As Integer = 101, LastTs As Long = -1
        End Class

        Private Class Msg
            Public Text, First, Body As String, Src As EndPoint
            Public Hdrs As New List(Of String())
            Public Sub New(t As String, source As EndPoint)
                Text = t : Src = source
                Dim i = t.IndexOf(CRLF & CRLF)
                Body = If(i < 0, "", t.Substring(i + 4))
                Dim lines = If(i < 0, t, t.Substring(0, i)).Split({CRLF}, StringSplitOptions.None)
                First = lines(0)
                For Each l In lines.Skip(1)
                    Dim k = l.IndexOf(":"c)
                    If k > 0 Then Hdrs.Add({l.Substring(0, k).Trim(), l.Substring(k + 1).Trim()})
                Next
            End Sub
            Public Function H(name As String) As String
                Dim p = Hdrs.FirstOrDefault(Function(x) String.Equals(x(0), name, StringComparison.OrdinalIgnoreCase))
                Return If(p Is Nothing, "", p(1))
            End Function
            Public Function Code() As Integer
                Return If(First.StartsWith("SIP/2.0 "), CInt(First.Split(" "c)(1)), 0)
            End Function
            Public Function Reason() As String
                Return If(First.Length > 12, First.Substring(12).Trim(), "")
            End Function
            Public Function Method() As String
                Return If(Code() > 0, H("CSeq").Split(" "c).Last(), First.Split(" "c)(0))
            End Function
            Public Function CSeqNo() As Integer
                Return CInt(H("CSeq").Split(" "c)(0))
            End Function
        End Class

        Private ReadOnly _idx, _obj As Integer
        Private _cb As SIPCallbackEvents
        Private _sip As Socket, _server As IPEndPoint, _running As Boolean
        Private _ip, _user, _display, _auth, _pass, _domain, _agent As String
        Private _port, _regExp, _nextId, _nextRefer As Integer
        Private _reg As CallInfo, _regTimer As Timer, _regPending, _registered As Boolean
        Private ReadOnly _calls As New Dictionary(Of Integer, CallInfo)
        Private ReadOnly _refers As New Dictionary(Of Integer, Msg)
        Private ReadOnly _audio As New List(Of AUDIOCODEC_TYPE), _videoCodecs As New List(Of VIDEOCODEC_TYPE)
        Private _dnd, _fwdBusyOnly As Boolean, _fwdTo As String = ""
        Private _conference As List(Of Integer)
        ' What the plain stand-ins were told.
        Private ReadOnly _told As New Dictionary(Of String, Object) From {{"speaker volume", 200}, {"microphone volume", 200}}

        Public Sub New(callbackIndex As Integer, callbackObject As Integer, handler As SIPCallbackEvents)
            _idx = callbackIndex : _obj = callbackObject : _cb = handler
        End Sub

        Public Sub createCallbackHandlers()
        End Sub

        Public Sub releaseCallbackHandlers()
            _cb = Nothing
        End Sub

        Public Function initialize(transport As TRANSPORT_TYPE, logLevel As PORTSIP_LOG_LEVEL, logFilePath As String, maxCallLines As Integer, sipAgent As String, audioDeviceLayer As Integer, videoDeviceLayer As Integer) As Integer
            ' logLevel, logFilePath, maxCallLines and both device layers are ignored in this stub:
            ' no log file is written and the number of calls is not capped, whereas the SDK logs
            ' to that path and limits the call lines.
            _agent = sipAgent
            Return Keep("transport", transport)
        End Function

        ' The licence check stays in force: no key is accepted and nothing is granted.
        Public Function setLicenseKey(key As String) As Integer
            Return -1
        End Function

        Public Function setUser(userName As String, displayName As String, authName As String, password As String, localIP As String, localSIPPort As Integer, userDomain As String, sipServer As String, sipServerPort As Integer, stunServer As String, stunPort As Integer, outboundServer As String, outboundServerPort As Integer) As Integer
            Try
                ' Only an IPv4 address of sipServer is taken, and the STUN and outbound server
                ' arguments are ignored, so every out-of-dialog request goes straight to
                ' sipServer; the SDK would route through a given outbound proxy and use STUN to
                ' learn its public address.
                _server = New IPEndPoint(Dns.GetHostAddresses(sipServer).First(Function(a) a.AddressFamily = AddressFamily.InterNetwork), sipServerPort)
                Dim ip = IPAddress.Parse(localIP)
                If ip.Equals(IPAddress.Any) Then ' the address that leads to the server
                    Using u As New UdpClient()
                        u.Connect(_server)
                        ip = CType(u.Client.LocalEndPoint, IPEndPoint).Address
                    End Using
                End If
                _sip = Bind(ip, localSIPPort)
            Catch
                Return -1
            End Try
            _ip = CType(_sip.LocalEndPoint, IPEndPoint).Address.ToString() : _port = CType(_sip.LocalEndPoint, IPEndPoint).Port
            _user = userName : _display = displayName : _auth = authName : _pass = password
            _domain = If(String.IsNullOrEmpty(userDomain), sipServer, userDomain)
            _reg = New CallInfo With {.CallId = NewId(), .LocalTag = NewId(), .LocalHdr = LocalHdr(), .RemoteHdr = "<sip:" & _user & "@" & _domain & ">", .Target = "sip:" & _domain}
            _regTimer = New Timer(AddressOf RegTick)
            _running = True
            Dim t As New Thread(AddressOf Run) With {.IsBackground = True}
            t.Start()
            Return 0
        End Function

        Public Function unInitialize() As Integer
            _running = False
            If _regTimer IsNot Nothing Then _regTimer.Dispose()
            SyncLock _calls
                For Each c In _calls.Values.ToList()
                    Drop(c)
                Next
            End SyncLock
            If _sip IsNot Nothing Then _sip.Close()
            _sip = Nothing
            Return 0
        End Function

        ' ---- registration ----

        Public Function registerServer(expires As Integer, retryTimes As Integer) As Integer
            If _sip Is Nothing Then Return -1
            ' retryTimes is ignored: a refused or timed-out REGISTER is reported once and not
            ' tried again, unlike the SDK, which retries up to that many times.
            _regExp = expires
            SendRegister("")
            Return 0
        End Function

        Public Function unRegisterServer() As Integer
            If _sip Is Nothing Then Return -1
            _regExp = 0 : _registered = False
            SendRegister("")
            Return 0
        End Function

        Private Sub SendRegister(auth As String)
            _reg.Authed = auth <> "" : _reg.CSeq += 1 : _regPending = _regExp > 0
            _regTimer.Change(If(_regExp > 0, 32000, -1), -1) ' transaction timeout; none for the un-REGISTER
            Send(Req("REGISTER", _reg.Target, _reg, _reg.CSeq, NewBranch(), auth & "Expires: " & _regExp & CRLF, ""), _server, 0)
        End Sub

        Private Sub RegTick(state As Object)
            If _regPending Then
                _regPending = False : _registered = False
                Raise(Sub(e) e.onRegisterFailure(_idx, _obj, "Request Timeout", 408))
            ElseIf _sip IsNot Nothing Then
                SendRegister("") ' refresh
            End If
        End Sub

        Private Sub RegResponse(m As Msg)
            Dim code = m.Code()
            If code < 200 OrElse m.CSeqNo() <> _reg.CSeq Then Return
            If (code = 401 OrElse code = 407) AndAlso Not _reg.Authed Then
                SendRegister(Digest(m, "REGISTER", _reg.Target))
                Return
            End If
            _regPending = False
            If _regExp = 0 Then Return ' the un-REGISTER was answered
            If code < 300 Then
                Dim granted = Regex.Match(m.H("Contact"), "expires=(\d+)", RegexOptions.IgnoreCase).Groups(1).Value
                If granted = "" Then granted = m.H("Expires")
                _regTimer.Change(Math.Max(1, If(granted = "", _regExp, CInt(granted))) * 900, -1) ' refresh at 90 %
                If _registered Then Return
                _registered = True
                Raise(Sub(e) e.onRegisterSuccess(_idx, _obj, m.Reason(), code))
            Else
                _regTimer.Change(-1, -1) : _registered = False
                Raise(Sub(e) e.onRegisterFailure(_idx, _obj, m.Reason(), code))
            End If
        End Sub

        Private Function Digest(m As Msg, method As String, uri As String) As String
            Dim proxy = m.Code() = 407
            Dim ch = m.H(If(proxy, "Proxy-Authenticate", "WWW-Authenticate"))
            Dim p = Function(k As String) Regex.Match(ch, "\b" & k & "=""?([^"",]*)", RegexOptions.IgnoreCase).Groups(1).Value
            Dim u = If(String.IsNullOrEmpty(_auth), _user, _auth)
            Dim ha1 = Md5Hex(u & ":" & p("realm") & ":" & _pass), ha2 = Md5Hex(method & ":" & uri)
            Dim s = If(proxy, "Proxy-Authorization", "Authorization") & ": Digest username=""" & u & """, realm=""" & p("realm") &
                """, nonce=""" & p("nonce") & """, uri=""" & uri & """, response=""" & Md5Hex(ha1 & ":" & p("nonce") & ":" & ha2) & """, algorithm=MD5"
            If p("opaque") <> "" Then s &= ", opaque=""" & p("opaque") & """"
            Return s & CRLF
        End Function

        Private Shared Function Md5Hex(s As String) As String
            Using h = MD5.Create()
                Return String.Concat(h.ComputeHash(Encoding.UTF8.GetBytes(s)).Select(Function(b) b.ToString("x2")))
            End Using
        End Function

        ' ---- calls ----

        Public Function [call](callee As String, sendSdp As Boolean, videoCall As Boolean) As Integer
            If _sip Is Nothing OrElse String.IsNullOrEmpty(callee) Then Return -1
            Dim c = NewCall(False)
            c.LocalHdr = LocalHdr() : c.InviteUri = SipUri(callee) : c.Target = c.InviteUri : c.RemoteHdr = "<" & c.InviteUri & ">"
            c.LateOffer = Not sendSdp
            If videoCall AndAlso _videoCodecs.Count > 0 Then OpenVideo(c)
            c.CallId = NewId()
            SendInvite(c, "")
            Return c.Id
        End Function

        Private Sub SendInvite(c As CallInfo, auth As String)
            c.CSeq += 1 : c.Branch = NewBranch()
            Send(Req("INVITE", c.InviteUri, c, c.CSeq, c.Branch, auth, If(c.LateOffer, "", Sdp(c, "sendrecv"))), _server, c.Id)
        End Sub

        Public Function answerCall(sessionId As Integer, videoCall As Boolean) As Integer
            Dim c = Find(sessionId)
            If c Is Nothing OrElse Not c.Incoming OrElse c.State <> 0 Then Return -1
            If videoCall AndAlso c.V.Count > 0 Then OpenVideo(c)
            c.State = 1
            Send(Resp(c.Invite, 200, c.LocalTag, "", Sdp(c, AnswerDir(c))), c.Invite.Src, c.Id)
            Return 0
        End Function

        Public Function rejectCall(sessionId As Integer, code As Integer) As Integer
            Dim c = Find(sessionId)
            If c Is Nothing OrElse Not c.Incoming OrElse c.State <> 0 Then Return -1
            Send(Resp(c.Invite, code, c.LocalTag), c.Invite.Src, c.Id)
            Drop(c)
            Return 0
        End Function

        Public Function hangUp(sessionId As Integer) As Integer
            Dim c = Find(sessionId)
            If c Is Nothing OrElse c.State = -1 Then Return -1
            If c.Incoming AndAlso c.State = 0 Then Return rejectCall(sessionId, 603)
            If c.State = 0 Then ' outgoing and not answered: CANCEL, the call is kept until the INVITE's final response
                c.State = -1 : c.RemoteTag = ""
                Send(Req("CANCEL", c.InviteUri, c, c.CSeq, c.Branch, "", ""), _server, c.Id)
            Else
                c.CSeq += 1
                Send(Req("BYE", c.Target, c, c.CSeq, NewBranch(), "", ""), Dest(c), c.Id)
                Drop(c)
            End If
            Return 0
        End Function

        Public Function hold(sessionId As Integer) As Integer
            Return ReOffer(sessionId, True)
        End Function

        Public Function unHold(sessionId As Integer) As Integer
            Return ReOffer(sessionId, False)
        End Function

        Private Function ReOffer(sessionId As Integer, held As Boolean) As Integer
            Dim c = Find(sessionId)
            If c Is Nothing OrElse c.State <> 2 Then Return -1
            c.Held = held : c.CSeq += 1
            Send(Req("INVITE", c.Target, c, c.CSeq, NewBranch(), "", Sdp(c, If(held, "sendonly", "sendrecv"))), Dest(c), c.Id)
            Return 0
        End Function

        Public Function refer(sessionId As Integer, referTo As String) As Integer
            Dim c = Find(sessionId)
            If c Is Nothing OrElse c.State <> 2 OrElse String.IsNullOrEmpty(referTo) Then Return -1
            c.CSeq += 1
            Send(Req("REFER", c.Target, c, c.CSeq, NewBranch(), "Refer-To: <" & SipUri(referTo) & ">" & CRLF & "Referred-By: <sip:" & _user & "@" & _domain & ">" & CRLF, ""), Dest(c), c.Id)
            Return 0
        End Function

        ' Answers the REFER with 202 and calls its Refer-To target; returns the new session id.
        Public Function acceptRefer(referId As Integer, referSignaling As String) As Integer
            ' referSignaling is not read; the REFER that OnSip stored under referId is used
            ' instead, where the SDK builds the transfer from the REFER text passed in.
            Dim m = TakeRefer(referId)
            If m Is Nothing Then Return -1
            Send(Resp(m, 202), m.Src, 0)
            Return [call](UriOf(m.H("Refer-To")).Split("?"c)(0), True, False)
        End Function

        Public Function rejectRefer(referId As Integer) As Integer
            Dim m = TakeRefer(referId)
            If m Is Nothing Then Return -1
            Send(Resp(m, 603), m.Src, 0)
            Return 0
        End Function

        Private Function TakeRefer(referId As Integer) As Msg
            SyncLock _refers
                Dim m As Msg = Nothing
                If _refers.TryGetValue(referId, m) Then _refers.Remove(referId)
                Return m
            End SyncLock
        End Function

        Public Function setDoNotDisturb(state As Boolean) As Integer
            _dnd = state
            Return 0
        End Function

        Public Function enableCallForward(forBusyOnly As Boolean, forwardTo As String) As Integer
            _fwdBusyOnly = forBusyOnly : _fwdTo = If(forwardTo, "")
            Return 0
        End Function

        ' ---- DTMF (RFC 4733) ----

        Public Function sendDtmf(sessionId As Integer, dtmfMethod As DTMF_METHOD, code As Integer, dtmfDuration As Integer, playDtmfTone As Boolean) As Integer
            Dim c = Find(sessionId)
            ' dtmfMethod and playDtmfTone are ignored: every tone goes out as RFC 4733 packets and
            ' none is heard locally, whereas the SDK can also send tones by SIP INFO or in-band
            ' and play them back.
            If c Is Nothing OrElse c.RemoteRtp Is Nothing OrElse code < 0 OrElse code > 16 Then Return -1
            ThreadPool.QueueUserWorkItem(Sub() SendEvent(c, code, dtmfDuration))
            Return 0
        End Function

        ' One event: a packet every 20 ms with the duration so far, then three end packets, all with one timestamp.
        Private Sub SendEvent(c As CallInfo, code As Integer, ms As Integer)
            SyncLock c
                c.Ts += 8000
                Dim steps = Math.Max(1, ms \ 20)
                For i = 1 To steps + 3
                    Dim d = Math.Min(i, steps) * 160
                    c.Seq += 1
                    Dim p As Byte() = {&H80, CByte(c.Dtmf Or If(i = 1, &H80, 0)), CByte((c.Seq >> 8) And 255), CByte(c.Seq And 255),
                        CByte((c.Ts >> 24) And 255), CByte((c.Ts >> 16) And 255), CByte((c.Ts >> 8) And 255), CByte(c.Ts And 255),
                        0, 0, 0, CByte(c.Id And 255), CByte(code), CByte(If(i > steps, &H80, 0) Or 10), CByte(d >> 8), CByte(d And 255)}
                    Try
                        c.Rtp.SendTo(p, c.RemoteRtp)
                    Catch
                        Return ' the call ended
                    End Try
                    If i < steps Then Thread.Sleep(20)
                Next
            End SyncLock
        End Sub

        ' A telephone-event packet on the call's RTP port; the first one of each event (its own timestamp) is reported.
        Private Sub OnRtp(c As CallInfo, b As Byte(), n As Integer)
            ' Only telephone-event packets are read and nothing but DTMF is ever sent on these
            ' ports; the SDK would encode, send, decode and play the call's voice and video here.
            If n < 16 OrElse (b(1) And &H7F) <> c.Dtmf Then Return
            Dim ts = (CLng(b(4)) << 24) Or (CLng(b(5)) << 16) Or (CLng(b(6)) << 8) Or b(7)
            If ts = c.LastTs Then Return
            c.LastTs = ts
            Dim tone As Integer = b(12 + 4 * (b(0) And 15))
            Raise(Sub(e) e.onRecvDtmfTone(_idx, _obj, c.Id, tone))
        End Sub

        ' ---- codecs and SDP ----

        Public Sub clearAudioCodec()
            _audio.Clear()
        End Sub

        Public Function addAudioCodec(codecType As AUDIOCODEC_TYPE) As Integer
            If Not _audio.Contains(codecType) Then _audio.Add(codecType)
            Return 0
        End Function

        Public Sub clearVideoCodec()
            _videoCodecs.Clear()
        End Sub

        Public Function addVideoCodec(codecType As VIDEOCODEC_TYPE) As Integer
            If Not _videoCodecs.Contains(codecType) Then _videoCodecs.Add(codecType)
            Return 0
        End Function

        ' Telephone-event alone carries no voice, so a list holding only it counts as empty.
        Public Function isAudioCodecEmpty() As Boolean
            Return _audio.All(Function(a) a = AUDIOCODEC_TYPE.AUDIOCODEC_DTMF)
        End Function

        Private Function Sdp(c As CallInfo, dir As String) As String
            c.SdpVer += 1
            Dim s = "v=0" & CRLF & "o=- " & c.Id & " " & c.SdpVer & " IN IP4 " & _ip & CRLF & "s=-" & CRLF & "c=IN IP4 " & _ip & CRLF & "t=0 0" & CRLF &
                MLine("audio", c.Rtp, If(c.A.Count > 0, c.A, _audio.Select(Function(a) CInt(a) & " " & Names(a)).ToList())) & "a=" & dir & CRLF
            If c.Video Then
                s &= MLine("video", c.Vid, If(c.V.Count > 0, c.V, _videoCodecs.Select(Function(v) CInt(v) & " " & Names(v)).ToList()))
            ElseIf c.V.Count > 0 Then
                s &= "m=video 0 RTP/AVP " & c.V(0).Split(" "c)(0) & CRLF ' video offered, not taken
            End If
            Return s
        End Function

        Private Shared Function MLine(kind As String, s As Socket, codecs As List(Of String)) As String
            Dim r = "m=" & kind & " " & CType(s.LocalEndPoint, IPEndPoint).Port & " RTP/AVP " & String.Join(" ", codecs.Select(Function(x) x.Split(" "c)(0))) & CRLF
            For Each x In codecs
                Dim p = x.Split(" "c)
                r &= "a=rtpmap:" & p(0) & " " & p(1) & CRLF
                If p(1).StartsWith("telephone-event") Then r &= "a=fmtp:" & p(0) & " 0-15" & CRLF
            Next
            Return r
        End Function

        ' Reads the far end's SDP: its RTP address, the codecs both sides have (its payload numbers), telephone-event, direction.
        Private Sub ParseSdp(c As CallInfo, body As String)
            If Not body.Contains("m=audio") Then Return
            Dim ip = "", kind = "", port = 0
            Dim maps As New Dictionary(Of String, String), pts As New Dictionary(Of String, String())
            c.RDir = "sendrecv"
            For Each l In body.Split({CRLF, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                If l.StartsWith("c=IN IP4 ") Then ip = l.Substring(9).Trim()
                If l.StartsWith("m=") Then
                    Dim p = l.Substring(2).Split(" "c)
                    kind = p(0)
                    If kind = "audio" Then port = CInt(p(1))
                    If p(1) <> "0" Then pts(kind) = p.Skip(3).ToArray()
                End If
                If l.StartsWith("a=rtpmap:") Then maps(kind & l.Substring(9).Split(" "c)(0)) = l.Split(" "c)(1)
                If kind = "audio" AndAlso {"a=sendonly", "a=recvonly", "a=inactive", "a=sendrecv"}.Contains(l) Then c.RDir = l.Substring(2)
            Next
            c.RemoteRtp = New IPEndPoint(IPAddress.Parse(ip), port)
            c.A = Common(pts, maps, "audio", _audio.Select(Function(a) Names(a)))
            c.V = Common(pts, maps, "video", _videoCodecs.Select(Function(v) Names(v)))
            If c.V.Count = 0 Then c.Video = False ' no video from the far end
            Dim te = c.A.FirstOrDefault(Function(x) x.Contains("telephone-event"))
            If te IsNot Nothing Then c.Dtmf = CInt(te.Split(" "c)(0))
        End Sub

        Private Shared Function Common(pts As Dictionary(Of String, String()), maps As Dictionary(Of String, String), kind As String, ours As IEnumerable(Of String)) As List(Of String)
            Dim r As New List(Of String)
            If Not pts.ContainsKey(kind) Then Return r
            For Each pt In pts(kind)
                Dim name As String = Nothing
                If Not maps.TryGetValue(kind & pt, name) AndAlso Not (CInt(pt) < 96 AndAlso Names.TryGetValue(CInt(pt), name)) Then Continue For
                name = ours.FirstOrDefault(Function(o) String.Equals(o, name, StringComparison.OrdinalIgnoreCase))
                If name IsNot Nothing Then r.Add(pt & " " & name)
            Next
            Return r
        End Function

        ' Codec names joined by '#', the agreed one first.
        Private Shared Function Joined(l As List(Of String)) As String
            Return String.Join("#", l.Where(Function(x) Not x.Contains("telephone-event")).Select(Function(x) x.Split(" "c)(1).Split("/"c)(0)))
        End Function

        Private Shared Function AnswerDir(c As CallInfo) As String
            Select Case c.RDir
                Case "sendonly" : Return "recvonly"
                Case "inactive" : Return "inactive"
            End Select
            Return If(c.Held, "sendonly", "sendrecv")
        End Function

        ' ---- receiving ----

        Private Sub Run()
            Dim buf(65535) As Byte
            While _running
                Try
                    Dim l As New List(Of Socket) From {_sip}
                    SyncLock _calls
                        For Each c In _calls.Values
                            l.Add(c.Rtp)
                            If c.Vid IsNot Nothing Then l.Add(c.Vid)
                        Next
                    End SyncLock
                    Socket.Select(l, Nothing, Nothing, 200000)
                    For Each s In l
                        Dim ep As EndPoint = New IPEndPoint(IPAddress.Any, 0)
                        Dim n = s.ReceiveFrom(buf, ep)
                        If s Is _sip Then
                            OnSip(New Msg(Encoding.UTF8.GetString(buf, 0, n), ep))
                        Else
                            Dim c As CallInfo
                            SyncLock _calls
                                c = _calls.Values.FirstOrDefault(Function(x) x.Rtp Is s)
                            End SyncLock
                            If c IsNot Nothing Then OnRtp(c, buf, n)
                        End If
                    Next
                Catch ex As ObjectDisposedException ' a socket closed meanwhile
                Catch ex As Exception
                    If _running Then Console.Error.WriteLine("PortSIP stand-in: " & ex.ToString())
                End Try
            End While
        End Sub

        Private Sub OnSip(m As Msg)
            Dim c As CallInfo
            SyncLock _calls
                c = _calls.Values.FirstOrDefault(Function(x) x.CallId = m.H("Call-ID"))
            End SyncLock
            Dim id = If(c Is Nothing, 0, c.Id), code = m.Code()
            ' Received requests are reported, not responses or ACKs: the program shows each one in its status line.
            If code = 0 AndAlso m.Method() <> "ACK" Then Raise(Sub(e) e.onReceivedSignaling(_idx, _obj, id, New StringBuilder(m.Text)))
            If code > 0 Then
                If m.Method() = "REGISTER" Then
                    RegResponse(m)
                ElseIf c IsNot Nothing AndAlso m.Method() = "INVITE" Then
                    InviteResponse(m, c)
                ElseIf c IsNot Nothing AndAlso m.Method() = "REFER" AndAlso code >= 300 Then
                    Raise(Sub(e) e.onReferRejected(_idx, _obj, id, m.Reason(), code))
                ElseIf c IsNot Nothing AndAlso m.Method() = "REFER" AndAlso code >= 200 Then
                    Raise(Sub(e) e.onReferAccepted(_idx, _obj, id))
                End If
                Return
            End If
            Select Case m.Method()
                Case "INVITE"
                    If c Is Nothing AndAlso Tag(m.H("To")) = "" Then
                        Incoming(m)
                    ElseIf c Is Nothing Then
                        Send(Resp(m, 481), m.Src, 0)
                    ElseIf c.State = 2 Then
                        ReInvite(m, c)
                    End If ' else a retransmission
                Case "ACK"
                    If c IsNot Nothing AndAlso c.State = 1 Then
                        c.State = 2
                        ParseSdp(c, m.Body)
                        Raise(Sub(e) e.onInviteConnected(_idx, _obj, id))
                    End If
                Case "BYE", "CANCEL"
                    Send(Resp(m, If(c Is Nothing, 481, 200)), m.Src, id)
                    If c Is Nothing OrElse (m.Method() = "CANCEL" AndAlso (Not c.Incoming OrElse c.State <> 0)) Then Return
                    If m.Method() = "CANCEL" Then Send(Resp(c.Invite, 487, c.LocalTag), c.Invite.Src, id)
                    Drop(c)
                    Raise(Sub(e) e.onInviteClosed(_idx, _obj, id))
                Case "REFER"
                    If c Is Nothing Then
                        Send(Resp(m, 481), m.Src, 0)
                        Return
                    End If
                    Dim referId As Integer
                    SyncLock _refers
                        _nextRefer += 1 : referId = _nextRefer : _refers(referId) = m
                    End SyncLock
                    Raise(Sub(e) e.onReceivedRefer(_idx, _obj, id, referId, UriOf(m.H("Refer-To")), UriOf(m.H("From")), m.Text))
                Case "NOTIFY"
                    Send(Resp(m, If(c Is Nothing, 481, 200)), m.Src, id)
                    Dim f = Regex.Match(m.Body, "^SIP/2\.0 (\d+) ?(.*)$", RegexOptions.Multiline)
                    If c Is Nothing OrElse Not f.Success Then Return
                    Dim st = CInt(f.Groups(1).Value), reason = f.Groups(2).Value.Trim()
                    If st = 100 Then
                        Raise(Sub(e) e.onTransferTrying(_idx, _obj, id))
                    ElseIf st < 200 Then
                        Raise(Sub(e) e.onTransferRinging(_idx, _obj, id))
                    ElseIf st < 300 Then
                        Raise(Sub(e) e.onACTVTransferSuccess(_idx, _obj, id))
                    Else
                        Raise(Sub(e) e.onACTVTransferFailure(_idx, _obj, id, reason, st))
                    End If
                Case Else
                    Send(Resp(m, 501), m.Src, id)
            End Select
        End Sub

        Private Sub Incoming(m As Msg)
            Send(Resp(m, 100), m.Src, 0)
            Dim busy As Boolean
            SyncLock _calls
                busy = _calls.Count > 0
            End SyncLock
            If _dnd Then
                Send(Resp(m, 480, NewId()), m.Src, 0)
            ElseIf _fwdTo <> "" AndAlso (busy OrElse Not _fwdBusyOnly) Then
                Dim target = _fwdTo
                Send(Resp(m, 302, NewId(), "Contact: <" & SipUri(target) & ">" & CRLF), m.Src, 0)
                Raise(Sub(e) e.onInviteBeginingForward(_idx, _obj, target))
            Else
                Dim c = NewCall(True), fr = m.H("From"), too = m.H("To")
                c.Invite = m : c.RemoteTag = Tag(fr) : c.LocalHdr = NoTag(too) : c.RemoteHdr = NoTag(fr) : c.Target = UriOf(m.H("Contact"))
                ParseSdp(c, m.Body)
                c.CallId = m.H("Call-ID")
                Send(Resp(m, 180, c.LocalTag), m.Src, c.Id)
                Raise(Sub(e) e.onInviteIncoming(_idx, _obj, c.Id, DisplayOf(fr), UriOf(fr), DisplayOf(too), UriOf(too), Joined(c.A), Joined(c.V), c.A.Count > 0, c.V.Count > 0))
            End If
        End Sub

        Private Sub ReInvite(m As Msg, c As CallInfo)
            Dim wasHeld = c.RemoteHeld
            ParseSdp(c, m.Body)
            c.RemoteHeld = c.RDir = "sendonly" OrElse c.RDir = "inactive"
            If m.H("Contact") <> "" Then c.Target = UriOf(m.H("Contact"))
            Send(Resp(m, 200, "", "", Sdp(c, AnswerDir(c))), m.Src, c.Id)
            If c.RemoteHeld Then
                Raise(Sub(e) e.onRemoteHold(_idx, _obj, c.Id))
            ElseIf wasHeld Then
                Raise(Sub(e) e.onRemoteUnHold(_idx, _obj, c.Id, Joined(c.A), Joined(c.V), c.A.Count > 0, c.V.Count > 0))
            Else
                Raise(Sub(e) e.onInviteUpdated(_idx, _obj, c.Id, Joined(c.A), Joined(c.V), c.A.Count > 0, c.V.Count > 0))
            End If
        End Sub

        Private Sub InviteResponse(m As Msg, c As CallInfo)
            Dim code = m.Code()
            If code < 200 Then
                If c.State <> 0 Then Return
                If Tag(m.H("To")) <> "" Then c.RemoteTag = Tag(m.H("To"))
                If code = 100 Then
                    Raise(Sub(e) e.onInviteTrying(_idx, _obj, c.Id))
                ElseIf m.Body.Contains("m=audio") Then
                    ParseSdp(c, m.Body)
                    Raise(Sub(e) e.onInviteSessionProgress(_idx, _obj, c.Id, Joined(c.A), Joined(c.V), True, c.A.Count > 0, c.V.Count > 0))
                Else
                    Raise(Sub(e) e.onInviteRinging(_idx, _obj, c.Id, m.Reason(), code))
                End If
            ElseIf code < 300 Then
                c.RemoteTag = Tag(m.H("To"))
                If m.H("Contact") <> "" Then c.Target = UriOf(m.H("Contact"))
                ParseSdp(c, m.Body)
                Send(Req("ACK", c.Target, c, m.CSeqNo(), NewBranch(), "", If(c.LateOffer, Sdp(c, "sendrecv"), "")), Dest(c), c.Id)
                c.LateOffer = False
                If c.State = -1 Then ' answered after our CANCEL
                    c.CSeq += 1
                    Send(Req("BYE", c.Target, c, c.CSeq, NewBranch(), "", ""), Dest(c), c.Id)
                    Drop(c)
                End If
                If c.State <> 0 Then Return ' a re-INVITE or a repeated 200
                c.State = 2
                Raise(Sub(e) e.onInviteAnswered(_idx, _obj, c.Id, _display, "sip:" & _user & "@" & _domain, DisplayOf(m.H("To")), UriOf(m.H("To")), Joined(c.A), Joined(c.V), c.A.Count > 0, c.V.Count > 0))
                Raise(Sub(e) e.onInviteConnected(_idx, _obj, c.Id))
            Else
                Send("ACK " & c.InviteUri & " SIP/2.0" & CRLF & "Via: " & m.H("Via") & CRLF & "Max-Forwards: 70" & CRLF & "From: " & m.H("From") & CRLF &
                     "To: " & m.H("To") & CRLF & "Call-ID: " & c.CallId & CRLF & "CSeq: " & m.CSeqNo() & " ACK" & CRLF & "Content-Length: 0" & CRLF & CRLF, m.Src, c.Id)
                If (code = 401 OrElse code = 407) AndAlso c.State = 0 AndAlso Not c.Authed Then
                    c.Authed = True
                    SendInvite(c, Digest(m, "INVITE", c.InviteUri))
                ElseIf c.State <> 2 Then ' a refused re-INVITE leaves the call as it was
                    Drop(c)
                    If c.State = 0 Then Raise(Sub(e) e.onInviteFailure(_idx, _obj, c.Id, m.Reason(), code))
                End If
            End If
        End Sub

        ' ---- messages ----

        Private Function Req(method As String, uri As String, c As CallInfo, cseq As Integer, branch As String, extra As String, body As String) As String
            Return method & " " & uri & " SIP/2.0" & CRLF &
                "Via: SIP/2.0/UDP " & _ip & ":" & _port & ";rport;branch=" & branch & CRLF &
                "Max-Forwards: 70" & CRLF &
                "From: " & c.LocalHdr & ";tag=" & c.LocalTag & CRLF &
                "To: " & c.RemoteHdr & If(String.IsNullOrEmpty(c.RemoteTag), "", ";tag=" & c.RemoteTag) & CRLF &
                "Call-ID: " & c.CallId & CRLF &
                "CSeq: " & cseq & " " & method & CRLF &
                "Contact: <sip:" & _user & "@" & _ip & ":" & _port & ">" & CRLF & Tail(extra, body)
        End Function

        Private Function Resp(m As Msg, code As Integer, Optional toTag As String = "", Optional extra As String = "", Optional body As String = "") As String
            Dim s = "SIP/2.0 " & code & " " & Reason(code) & CRLF
            For Each h In m.Hdrs.Where(Function(x) x(0).Equals("Via", StringComparison.OrdinalIgnoreCase))
                s &= "Via: " & h(1) & CRLF
            Next
            Dim t = m.H("To")
            If toTag <> "" AndAlso Tag(t) = "" Then t &= ";tag=" & toTag
            s &= "From: " & m.H("From") & CRLF & "To: " & t & CRLF & "Call-ID: " & m.H("Call-ID") & CRLF & "CSeq: " & m.H("CSeq") & CRLF
            If code > 100 AndAlso code < 300 Then s &= "Contact: <sip:" & _user & "@" & _ip & ":" & _port & ">" & CRLF
            Return s & Tail(extra, body)
        End Function

        Private Function Tail(extra As String, body As String) As String
            Return extra & "User-Agent: " & _agent & CRLF & If(body <> "", "Content-Type: application/sdp" & CRLF, "") &
                "Content-Length: " & Encoding.UTF8.GetByteCount(body) & CRLF & CRLF & body
        End Function

        Private Shared Function Reason(code As Integer) As String
            Select Case code
                Case 100 : Return "Trying"
                Case 180 : Return "Ringing"
                Case 200 : Return "OK"
                Case 202 : Return "Accepted"
                Case 302 : Return "Moved Temporarily"
                Case 480 : Return "Temporarily Unavailable"
                Case 481 : Return "Call/Transaction Does Not Exist"
                Case 486 : Return "Busy Here"
                Case 487 : Return "Request Terminated"
                Case 501 : Return "Not Implemented"
                Case 603 : Return "Decline"
            End Select
            Return "Rejected"
        End Function

        Private Sub Send(text As String, dest As EndPoint, sessionId As Integer)
            Dim s = _sip
            If s Is Nothing Then Return
            Try
                s.SendTo(Encoding.UTF8.GetBytes(text), dest)
            Catch
                Return
            End Try
            Raise(Sub(e) e.onSendingSignaling(_idx, _obj, sessionId, New StringBuilder(text)))
        End Sub

        Private Sub Raise(a As Action(Of SIPCallbackEvents))
            Dim cb = _cb
            If cb IsNot Nothing Then a(cb)
        End Sub

        ' In-dialog requests go to the far end's Contact; the rest to the SIP server.
        Private Function Dest(c As CallInfo) As EndPoint
            Dim m = Regex.Match(If(c.Target, ""), "^sips?:(?:[^@]*@)?([^:;>?]+)(?::(\d+))?")
            Dim ip As IPAddress = Nothing
            If Not IPAddress.TryParse(m.Groups(1).Value, ip) Then Return _server
            Return New IPEndPoint(ip, If(m.Groups(2).Success, CInt(m.Groups(2).Value), 5060))
        End Function

        Private Function Find(sessionId As Integer) As CallInfo
            SyncLock _calls
                Dim c As CallInfo = Nothing
                _calls.TryGetValue(sessionId, c)
                Return c
            End SyncLock
        End Function

        Private Function NewCall(incoming As Boolean) As CallInfo
            Dim c As New CallInfo With {.Id = Interlocked.Increment(_nextId), .Incoming = incoming, .LocalTag = NewId(),
                .Rtp = Bind(IPAddress.Parse(_ip), 0), .Ts = New Random().Next(1 << 20)}
            SyncLock _calls
                _calls(c.Id) = c
            End SyncLock
            Return c
        End Function

        Private Sub OpenVideo(c As CallInfo)
            c.Video = True : c.Vid = Bind(IPAddress.Parse(_ip), 0)
        End Sub

        Private Sub Drop(c As CallInfo)
            SyncLock _calls
                _calls.Remove(c.Id)
            End SyncLock
            c.Rtp.Close()
            If c.Vid IsNot Nothing Then c.Vid.Close()
            If _conference IsNot Nothing Then _conference.Remove(c.Id)
        End Sub

        Private Shared Function Bind(ip As IPAddress, port As Integer) As Socket
            Dim s As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
            s.Bind(New IPEndPoint(ip, port))
            Return s
        End Function

        Private Function LocalHdr() As String
            Return If(String.IsNullOrEmpty(_display), "", """" & _display & """ ") & "<sip:" & _user & "@" & _domain & ">"
        End Function

        Private Function SipUri(target As String) As String
            If target.StartsWith("sip:") Then Return target
            Return "sip:" & target & If(target.Contains("@"), "", "@" & _domain)
        End Function

        Private Shared Function NewId() As String
            Return Guid.NewGuid().ToString("N").Substring(0, 16)
        End Function

        Private Shared Function NewBranch() As String
            Return "z9hG4bK" & NewId()
        End Function

        Private Shared Function Tag(h As String) As String
            Return Regex.Match(h, ";\s*tag=([^;\s>]+)").Groups(1).Value
        End Function

        Private Shared Function NoTag(h As String) As String
            Return Regex.Replace(h, ";\s*tag=[^;\s>]+", "")
        End Function

        Private Shared Function UriOf(h As String) As String
            Dim m = Regex.Match(h, "<([^>]*)>")
            Return If(m.Success, m.Groups(1).Value, h.Split(";"c)(0).Trim())
        End Function

        Private Shared Function DisplayOf(h As String) As String
            Dim i = h.IndexOf("<"c)
            Return If(i > 0, h.Substring(0, i).Trim().Trim(""""c), "")
        End Function

        ' ---- plain stand-ins: no sound card, camera or renderer here ----

        Private Function Keep(what As String, value As Object) As Integer
            _told(what) = value
            Return 0
        End Function

        ' The audio device count comes from audio_devices.txt beside the executable (2 without it), so a test can change it.
        Private Shared Function Devices() As Integer
            Dim f = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "audio_devices.txt"), n As Integer
            Return If(File.Exists(f) AndAlso Integer.TryParse(File.ReadAllText(f).Trim(), n), n, 2)
        End Function

        Private Shared Function Named(index As Integer, count As Integer, sb As StringBuilder, name As String) As Integer
            If index < 0 OrElse index >= count Then Return -1
            sb.Length = 0
            sb.Append(name & " " & (index + 1))
            Return 0
        End Function

        Public Function getNumOfPlayoutDevices() As Integer
            Return Devices()
        End Function

        Public Function getNumOfRecordingDevices() As Integer
            Return Devices()
        End Function

        Public Function getNumOfVideoCaptureDevices() As Integer
            ' A single camera is always reported and the names below are made up from the index,
            ' whereas the SDK lists the machine's real capture and sound devices.
            Return 1
        End Function

        Public Function getPlayoutDeviceName(index As Integer, name As StringBuilder, nameLength As Integer) As Integer
            Return Named(index, Devices(), name, "Alto-falante")
        End Function

        Public Function getRecordingDeviceName(index As Integer, name As StringBuilder, nameLength As Integer) As Integer
            Return Named(index, Devices(), name, "Microfone")
        End Function

        Public Function getVideoCaptureDeviceName(index As Integer, name As StringBuilder, nameLength As Integer, id As StringBuilder, idLength As Integer) As Integer
            If Named(index, 1, name, "Camera") <> 0 Then Return -1
            Return Named(index, 1, id, "camera")
        End Function

        Private Shared Function Addresses() As List(Of String)
            Return NetworkInterface.GetAllNetworkInterfaces().SelectMany(Function(n) n.GetIPProperties().UnicastAddresses).Select(Function(a) a.Address.ToString()).ToList()
        End Function

        Public Function getNICNums() As Integer
            Return Addresses().Count
        End Function

        Public Function getLocalIpAddress(index As Integer, ip As StringBuilder, ipLength As Integer) As Integer
            Dim l = Addresses()
            If index < 0 OrElse index >= l.Count Then Return -1
            ip.Length = 0
            ip.Append(l(index))
            Return 0
        End Function

        Public Function setAudioDeviceId(recordingDeviceId As Integer, playoutDeviceId As Integer) As Integer
            Keep("recording device", recordingDeviceId)
            Return Keep("playout device", playoutDeviceId)
        End Function

        Public Function setSpeakerVolume(volume As Integer) As Integer
            Return Keep("speaker volume", volume)
        End Function

        Public Function getSpeakerVolume() As Integer
            ' Gives back the last value set (200 before any set), not a level read from the sound
            ' device as the SDK does.
            Return _told("speaker volume")
        End Function

        Public Function setMicVolume(volume As Integer) As Integer
            Return Keep("microphone volume", volume)
        End Function

        Public Function getMicVolume() As Integer
            Return _told("microphone volume")
        End Function

        Public Function muteMicrophone(mute As Boolean) As Integer
            Return Keep("microphone muted", mute)
        End Function

        Public Function enableAEC(mode As EC_MODES) As Integer
            Return Keep("AEC", mode)
        End Function

        Public Function enableAGC(mode As AGC_MODES) As Integer
            Return Keep("AGC", mode)
        End Function

        Public Function enableANS(mode As NS_MODES) As Integer
            Return Keep("ANS", mode)
        End Function

        Public Function enableVAD(state As Boolean) As Integer
            Return Keep("VAD", state)
        End Function

        Public Function enableCNG(state As Boolean) As Integer
            Return Keep("CNG", state)
        End Function

        Public Function setSrtpPolicy(policy As SRTP_POLICY) As Integer
            ' The policy is only stored: offers and answers stay plain RTP/AVP, whereas the SDK
            ' would use SRTP when the policy asks for it.
            Return Keep("SRTP policy", policy)
        End Function

        Public Function addSupportedMimeType(methodName As String, mimeType As String, subMimeType As String) As Integer
            Return Keep("MIME " & methodName, mimeType & "/" & subMimeType)
        End Function

        Public Function setVideoResolution(resolution As VIDEO_RESOLUTION) As Integer
            Return Keep("video resolution", resolution)
        End Function

        Public Function setLocalVideoWindow(window As IntPtr) As Integer
            Return Keep("local video window", window)
        End Function

        Public Function setRemoteVideoWindow(sessionId As Integer, window As IntPtr) As Integer
            Return Keep("remote video window " & sessionId, window)
        End Function

        Public Function displayLocalVideo(state As Boolean) As Integer
            Return Keep("display local video", state)
        End Function

        Public Function sendVideo(sessionId As Integer, state As Boolean) As Integer
            Return Keep("send video " & sessionId, state)
        End Function

        Public Function createConference(window As IntPtr, resolution As VIDEO_RESOLUTION, displayLocal As Boolean) As Integer
            ' The window and displayLocal are ignored and no sound is mixed; joined sessions are
            ' only listed, where the SDK mixes their audio and shows their video in the window.
            _conference = New List(Of Integer)
            Return Keep("conference resolution", resolution)
        End Function

        Public Function joinToConference(sessionId As Integer) As Integer
            If _conference Is Nothing OrElse Find(sessionId) Is Nothing Then Return -1
            If Not _conference.Contains(sessionId) Then _conference.Add(sessionId)
            Return 0
        End Function

        Public Function destroyConference() As Integer
            _conference = Nothing
            Return 0
        End Function

    End Class

End Namespace
