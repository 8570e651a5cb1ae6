' Stand-in for the softphone's provisioning web service: sends a setup code by "e-mail" (written to the console
' and provisioning.log instead), gives the account for a right code, checks an account, tells the newest version.
' Usage: provisioning.exe ADDRESS PORT NEWEST_VERSION   (accounts: accounts.txt beside the executable)
' Every request is a form-encoded POST; the reply is lines of plain text, the first "OK" or "ERRO".
Module Program
    ReadOnly dir As String = AppDomain.CurrentDomain.BaseDirectory
    ReadOnly codes As New Dictionary(Of String, String) ' e-mail -> last code sent to it

    Sub Main(args() As String)
        Dim accounts As New List(Of String()) ' e-mail, prefix, extension, password, server, port
        For Each l In IO.File.ReadAllLines(IO.Path.Combine(dir, "accounts.txt"))
            If l.Trim <> "" AndAlso Not l.StartsWith("#") Then accounts.Add(l.Split(";"c))
        Next
        Dim url = "http://" & args(0) & ":" & args(1) & "/"
        Dim version = New Version(args(2)).ToString
        Dim http As New Net.HttpListener
        http.Prefixes.Add(url)
        http.Start()
        write_log("Ouvindo em " & url & " - versão mais nova " & version)
        Do
            Dim ctx = http.GetContext()
            Dim f = Web.HttpUtility.ParseQueryString(New IO.StreamReader(ctx.Request.InputStream).ReadToEnd)
            Dim email = (f("email") & "").Trim.ToLower
            Dim acc = accounts.Find(Function(a) a(0).ToLower = email)
            Dim reply = "ERRO"
            Select Case ctx.Request.Url.AbsolutePath
                Case "/version" ' newest version, its download address
                    reply = "OK" & vbLf & version & vbLf & url & "download/" & version
                Case "/email" ' email: sends a new code to a known address
                    If acc IsNot Nothing Then
                        Dim b(5) As Byte, code = ""
                        Security.Cryptography.RandomNumberGenerator.Create().GetBytes(b)
                        For Each x In b : code &= "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"(x Mod 36) : Next
                        codes(email) = code
                        write_log("Código para " & email & ": " & code)
                        reply = "OK"
                    End If
                Case "/code" ' email, code: the account (prefix, extension, password, server, port) for the right code
                    If acc IsNot Nothing AndAlso codes.ContainsKey(email) AndAlso codes(email) = f("code") Then reply = "OK" & vbLf & String.Join(vbLf, acc, 1, 5)
                Case "/account" ' username (prefix$extension), password: OK for an active account
                    If accounts.Exists(Function(a) a(1) & "$" & a(2) = f("username") AndAlso a(3) = f("password")) Then reply = "OK"
                Case Else
                    ctx.Response.StatusCode = 404
            End Select
            write_log(ctx.Request.Url.AbsolutePath & " " & email & " -> " & reply.Split(vbLf)(0))
            Dim data = Text.Encoding.UTF8.GetBytes(reply)
            ctx.Response.ContentType = "text/plain; charset=utf-8"
            ctx.Response.OutputStream.Write(data, 0, data.Length)
            ctx.Response.Close()
        Loop
    End Sub

    Sub write_log(s As String)
        s = Now.ToString("yyyy-MM-dd HH:mm:ss ") & s
        Console.WriteLine(s)
        IO.File.AppendAllText(IO.Path.Combine(dir, "provisioning.log"), s & vbLf)
    End Sub
End Module
