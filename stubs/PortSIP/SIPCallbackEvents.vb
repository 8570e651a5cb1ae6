' Stands in for the PortSIP VoIP SDK (its .NET wrapper): the callback interface and the enums that frm_softphone names.
' Written from the callers only; enum values of the codecs are their RTP payload numbers (RFC 3551, dynamic otherwise).
Namespace SOFTPHONE.PortSIP

    ''' <summary>
    ''' Only RFC 2833 is declared here, while the PortSIP SDK also offers SIP INFO as a DTMF method,
    ''' so any code naming that other member does not build against this stub.
    ''' </summary>
    Public Interface SIPCallbackEvents
        Function onACTVTransferFailure(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, reason As String, code As Integer) As Integer
        Function onACTVTransferSuccess(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer) As Integer
        Function onAudioRawCallback(callbackObject As IntPtr, sessionId As Integer, callbackType As Integer, data() As Byte, dataLength As Integer, samplingFreqHz As Integer) As Integer
        Function onInviteAnswered(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, callerDisplayName As String, caller As String, calleeDisplayName As String, callee As String, audioCodecNames As String, videoCodecNames As String, existsAudio As Boolean, existsVideo As Boolean) As Integer
        Function onInviteBeginingForward(callbackIndex As Integer, callbackObject As Integer, forwardTo As String) As Integer
        Function onInviteClosed(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer) As Integer
        Function onInviteConnected(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer) As Integer
        Function onInviteFailure(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, reason As String, code As Integer) As Integer
        Function onInviteIncoming(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, callerDisplayName As String, caller As String, calleeDisplayName As String, callee As String, audioCodecNames As String, videoCodecNames As String, existsAudio As Boolean, existsVideo As Boolean) As Integer
        Function onInviteRinging(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, statusText As String, statusCode As Integer) As Integer
        Function onInviteSessionProgress(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, audioCodecNames As String, videoCodecNames As String, existsEarlyMedia As Boolean, existsAudio As Boolean, existsVideo As Boolean) As Integer
        Function onInviteTrying(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer) As Integer
        Function onInviteUpdated(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, audioCodecNames As String, videoCodecNames As String, existsAudio As Boolean, existsVideo As Boolean) As Integer
        Function onPlayAudioFileFinished(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, fileName As String) As Integer
        Function onPlayVideoFileFinished(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer) As Integer
        Function onPresenceOffline(callbackIndex As Integer, callbackObject As Integer, fromDisplayName As String, from As String) As Integer
        Function onPresenceOnline(callbackIndex As Integer, callbackObject As Integer, fromDisplayName As String, from As String, stateText As String) As Integer
        Function onPresenceRecvSubscribe(callbackIndex As Integer, callbackObject As Integer, subscribeId As Integer, fromDisplayName As String, from As String, subject As String) As Integer
        Function onReceivedRefer(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, referId As Integer, [to] As String, from As String, referSipMessage As String) As Integer
        Function onReceivedRtpPacket(callbackObject As IntPtr, sessionId As Integer, isAudio As Boolean, RTPPacket() As Byte, packetSize As Integer) As Integer
        Function onReceivedSignaling(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, signaling As StringBuilder) As Integer
        Function onRecvDtmfTone(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, tone As Integer) As Integer
        Function onRecvInfo(callbackIndex As Integer, callbackObject As Integer, infoMessage As StringBuilder) As Integer
        Function onRecvMessage(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, mimeType As String, subMimeType As String, messageData() As Byte, messageDataLength As Integer) As Integer
        Function onRecvOptions(callbackIndex As Integer, callbackObject As Integer, optionsMessage As StringBuilder) As Integer
        Function onRecvOutOfDialogMessage(callbackIndex As Integer, callbackObject As Integer, fromDisplayName As String, from As String, toDisplayName As String, [to] As String, mimeType As String, subMimeType As String, messageData() As Byte, messageDataLength As Integer) As Integer
        Function onReferAccepted(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer) As Integer
        Function onReferRejected(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, reason As String, code As Integer) As Integer
        Function onRegisterFailure(callbackIndex As Integer, callbackObject As Integer, statusText As String, statusCode As Integer) As Integer
        Function onRegisterSuccess(callbackIndex As Integer, callbackObject As Integer, statusText As String, statusCode As Integer) As Integer
        Function onRemoteHold(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer) As Integer
        Function onRemoteUnHold(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, audioCodecNames As String, videoCodecNames As String, existsAudio As Boolean, existsVideo As Boolean) As Integer
        Function onSendingRtpPacket(callbackObject As IntPtr, sessionId As Integer, isAudio As Boolean, RTPPacket() As Byte, packetSize As Integer) As Integer
        Function onSendingSignaling(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, signaling As StringBuilder) As Integer
        Function onSendMessageFailure(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, messageId As Integer, reason As String, code As Integer) As Integer
        Function onSendMessageSuccess(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer, messageId As Integer) As Integer
        Function onSendOutOfDialogMessageFailure(callbackIndex As Integer, callbackObject As Integer, messageId As Integer, fromDisplayName As String, from As String, toDisplayName As String, [to] As String, reason As String, code As Integer) As Integer
        Function onSendOutOfDialogMessageSuccess(callbackIndex As Integer, callbackObject As Integer, messageId As Integer, fromDisplayName As String, from As String, toDisplayName As String, [to] As String) As Integer
        Function onTransferRinging(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer) As Integer
        Function onTransferTrying(callbackIndex As Integer, callbackObject As Integer, sessionId As Integer) As Integer
        Function onVideoRawCallback(callbackObject As IntPtr, sessionId As Integer, callbackType As Integer, width As Integer, height As Integer, data() As Byte, dataLength As Integer) As Integer
        Function onWaitingFaxMessage(callbackIndex As Integer, callbackObject As Integer, messageAccount As String, urgentNewMessageCount As Integer, urgentOldMessageCount As Integer, newMessageCount As Integer, oldMessageCount As Integer) As Integer
        Function onWaitingVoiceMessage(callbackIndex As Integer, callbackObject As Integer, messageAccount As String, urgentNewMessageCount As Integer, urgentOldMessageCount As Integer, newMessageCount As Integer, oldMessageCount As Integer) As Integer
    End Interface

    Public Enum AUDIOCODEC_TYPE
        AUDIOCODEC_PCMU = 0
        AUDIOCODEC_GSM = 3
        AUDIOCODEC_PCMA = 8
        AUDIOCODEC_G722 = 9
        AUDIOCODEC_G729 = 18
        AUDIOCODEC_ILBC = 97
        AUDIOCODEC_AMR = 98
        AUDIOCODEC_SPEEX = 99
        AUDIOCODEC_DTMF = 101
        AUDIOCODEC_OPUS = 111
        AUDIOCODEC_G7221 = 121
    End Enum

    Public Enum VIDEOCODEC_TYPE
        VIDEO_CODEC_H263 = 34
        VIDEO_CODEC_H263_1998 = 115
        VIDEO_CODEC_VP8 = 120
        VIDEO_CODEC_H264 = 125
    End Enum

    Public Enum DTMF_METHOD
        DTMF_RFC2833
    End Enum

    Public Enum SRTP_POLICY
        SRTP_POLICY_NONE
        SRTP_POLICY_FORCE
        SRTP_POLICY_PREFER
    End Enum

    Public Enum TRANSPORT_TYPE
        TRANSPORT_UDP
        TRANSPORT_TLS
        TRANSPORT_TCP
        TRANSPORT_PERS
    End Enum

    Public Enum VIDEO_RESOLUTION
        VIDEO_QCIF
        VIDEO_CIF
        VIDEO_VGA
        VIDEO_SVGA
        VIDEO_XVGA
        VIDEO_720P
        VIDEO_QVGA
    End Enum

    Public Enum AUDIOSTREAM_CALLBACK_MODE
        AUDIOSTREAM_LOCAL_MIX
        AUDIOSTREAM_LOCAL_PER_CHANNEL
        AUDIOSTREAM_REMOTE_MIX
        AUDIOSTREAM_REMOTE_PER_CHANNEL
    End Enum

    Public Enum VIDEOSTREAM_CALLBACK_MODE
        VIDEOSTREAM_LOCAL
        VIDEOSTREAM_REMOTE
    End Enum

    Public Enum EC_MODES
        EC_NONE
        EC_DEFAULT
    End Enum

    Public Enum AGC_MODES
        AGC_NONE
        AGC_DEFAULT
    End Enum

    Public Enum NS_MODES
        NS_NONE
        NS_DEFAULT
    End Enum

    ''' <summary>
    ''' Only the "none" level exists here, whereas the PortSIP SDK also defines error, warning, info
    ''' and debug log levels.
    ''' </summary>
    Public Enum PORTSIP_LOG_LEVEL
        PORTSIP_LOG_NONE
    End Enum

End Namespace
