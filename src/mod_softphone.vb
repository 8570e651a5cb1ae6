''' <summary>
''' Functions shared by the forms: the log, the call history, the data folders and the
''' single-instance check.
''' </summary>
Module mod_softphone

    Public Enum LogType
        Info = 0
        Debug = 1
        Protocol = 2
    End Enum

    Dim instance_lock As IO.FileStream

    ' The message goes to lbl_message and, like add_debug_log, to the log window.
    Public Sub add_sip_log(ByVal message As String, Optional ByVal type As LogType = LogType.Info)
        frm_softphone.lbl_message.Text = message
        add_debug_log(message, type)
    End Sub

    Public Sub add_debug_log(ByVal message As String, Optional ByVal type As LogType = LogType.Info)
        If frm_softphone.show_log_form Then
            frm_sip_log.lst_log.Items.Add(Now.ToString("HH:mm:ss") & " " & type.ToString() & ": " & message)
        End If
    End Sub

    Public Sub clean_sip_log()
        frm_softphone.lbl_message.Text = ""
    End Sub

    ' The last 20 calls, newest first, one per line: type, name, number, date (tab separated).
    Friend Function call_history_lines() As String()
        Dim f = history_file()
        Return If(IO.File.Exists(f), IO.File.ReadAllLines(f), New String() {})
    End Function

    ' type is EFETUADA, ATENDIDA or PERDIDA. The callers pass the name shown (or the number when
    ' there is none) before the number.
    Public Sub add_call_history(ByVal type As String, ByVal name As String, ByVal number As String)
        Dim l = call_history_lines().Take(19).ToList()
        l.Insert(0, String.Join(vbTab, type, name, number, Now.ToString("dd/MM HH:mm")))
        IO.File.WriteAllLines(history_file(), l)
        frm_softphone.update_callhistory_display()
    End Sub

    Private Function history_file() As String
        Return IO.Path.Combine(app_folder(Environment.SpecialFolder.ApplicationData, ""), "call_history.txt")
    End Function

    Private Function app_folder(ByVal root As Environment.SpecialFolder, ByVal name As String) As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(Environment.GetFolderPath(root), "SOFTPHONE", name)).FullName
    End Function

    Public Function get_log_path() As String
        Return app_folder(Environment.SpecialFolder.ApplicationData, "log")
    End Function

    Public Function get_audio_record_path() As String
        Return app_folder(Environment.SpecialFolder.MyDocuments, "audio")
    End Function

    Public Function get_video_record_path() As String
        Return app_folder(Environment.SpecialFolder.MyDocuments, "video")
    End Function

    ' True when another copy holds the lock; this copy keeps the file locked while it runs.
    Public Function PrevInstance() As Boolean
        Try
            instance_lock = New IO.FileStream(IO.Path.Combine(app_folder(Environment.SpecialFolder.ApplicationData, ""), "instance.lock"), IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
            instance_lock.Lock(0, 1)
            Return False
        Catch ex As IO.IOException
            Return True
        End Try
    End Function

    ' Stand-ins: the code hides its default SIP server and the SDK licence key behind these. By
    ' this project's rule nothing is decoded: each gives an empty result.
    Friend Const __a_k_s As String = ""
    Friend Const _a_k As String = ""
    Friend Const _a_iK As String = ""

    Friend Function _a_decode(ByVal s As String, ByVal k As String, ByVal i As String) As String
        Return ""
    End Function

    Friend Function _b_decode(ByVal s As String) As String
        Return ""
    End Function

End Module
