' Stand-in for the player's own server: FTP (21), HTTP (80, 81), HTTPS (443) and SMTP with STARTTLS (587) over one data folder.
' Usage: mono stubserver.exe <datafolder> [mailfolder] [pfx]   (defaults: <datafolder>/../mails, <datafolder>/../cert/server.pfx)
Module Server
    Dim Root, Mails As String
    Dim Cert As X509Certificate2
    ReadOnly Utf8 As New UTF8Encoding(False)
    Dim MailCount As Integer

    Sub Main(args As String())
        If args.Length < 1 Then Console.Error.WriteLine("usage: stubserver.exe <datafolder> [mailfolder] [pfx]") : Environment.Exit(2)
        Root = Path.GetFullPath(args(0)).TrimEnd("/"c, "\"c)
        Mails = Path.GetFullPath(If(args.Length > 1, args(1), Path.Combine(Root, "..", "mails")))
        Dim pfx = Path.GetFullPath(If(args.Length > 2, args(2), Path.Combine(Root, "..", "cert", "server.pfx")))
        Directory.CreateDirectory(Root) : Directory.CreateDirectory(Mails)
        If File.Exists(pfx) Then
            Cert = New X509Certificate2(pfx, "stubserver", X509KeyStorageFlags.Exportable)
        Else
            Console.WriteLine("no certificate at " & pfx & ": HTTPS and STARTTLS are off (run cert.sh)")
        End If
        Listen(21, AddressOf Ftp)
        Listen(80, Sub(c) Http(c.GetStream()))
        Listen(81, Sub(c) Http(c.GetStream()))
        If Cert IsNot Nothing Then Listen(443, Sub(c) Http(Tls(c.GetStream())))
        Listen(587, AddressOf Smtp)
        Console.WriteLine("stubserver: data " & Root & ", mails " & Mails)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Sub Listen(port As Integer, handler As Action(Of TcpClient))
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Dim t As New Thread(Sub()
                                Do
                                    Dim c = l.AcceptTcpClient()
                                    Dim w As New Thread(Sub()
                                                            Try
                                                                handler(c)
                                                            Catch ex As Exception
                                                                Log(port & " " & ex.GetType().Name & ": " & ex.Message)
                                                            Finally
                                                                c.Close()
                                                            End Try
                                                        End Sub)
                                    w.IsBackground = True : w.Start()
                                Loop
                            End Sub)
        t.IsBackground = True : t.Start()
    End Sub

    Sub Log(s As String)
        Console.WriteLine(DateTime.Now.ToString("HH:mm:ss ") & s)
    End Sub

    Function Tls(s As Stream) As SslStream
        Dim ssl As New SslStream(s, False)
        ssl.AuthenticateAsServer(Cert, False, SslProtocols.Tls12 Or SslProtocols.Tls11 Or SslProtocols.Tls, False)
        Return ssl
    End Function

    ' ---- paths: case-insensitive, "\" and "//" count as "/", %XX decoded; existing items keep their own case ----
    Function Resolve(cwd As String, arg As String) As String
        arg = Uri.UnescapeDataString(If(arg, "")).Replace("\"c, "/"c).Normalize()
        Dim segs As New List(Of String)
        If Not arg.StartsWith("/") Then segs.AddRange(cwd.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries))
        For Each s In arg.Split("/"c)
            If s = "" OrElse s = "." Then Continue For
            If s = ".." Then
                If segs.Count > 0 Then segs.RemoveAt(segs.Count - 1)
                Continue For
            End If
            segs.Add(s)
        Next
        Dim cur = Root, v = ""
        For Each s In segs
            Dim hit As String = Nothing
            If Directory.Exists(cur) Then
                For Each e In Directory.GetFileSystemEntries(cur)
                    Dim n = Path.GetFileName(e)
                    If n = s Then hit = n : Exit For
                    If String.Equals(n.Normalize(), s, StringComparison.OrdinalIgnoreCase) Then hit = n
                Next
            End If
            s = If(hit, s)
            cur = Path.Combine(cur, s) : v &= "/" & s
        Next
        Return If(v = "", "/", v)
    End Function

    Function Phys(v As String) As String
        Return Root & v.Replace("/"c, Path.DirectorySeparatorChar)
    End Function

    ' ---- FTP (passive only) ----
    Sub Ftp(c As TcpClient)
        Dim ns = c.GetStream()
        Dim r As New StreamReader(ns, Utf8), w As New StreamWriter(ns, Utf8)
        w.NewLine = vbCrLf : w.AutoFlush = True
        Dim cwd = "/", rnfr As String = Nothing, pasv As TcpListener = Nothing
        Dim reply As Action(Of String) = Sub(s) w.WriteLine(s)
        reply("220 stubserver FTP ready")
        Do
            Dim line = r.ReadLine()
            If line Is Nothing Then Exit Do
            Dim sp = line.IndexOf(" "c)
            Dim cmd = If(sp < 0, line, line.Substring(0, sp)).ToUpperInvariant()
            Dim arg = If(sp < 0, "", line.Substring(sp + 1))
            Log("FTP " & If(cmd = "PASS", "PASS ***", line))
            Dim v = Resolve(cwd, arg), p = Phys(v)
            Try
                Select Case cmd
                    ' Any user name and password are accepted. File commands also work with no
                    ' login at all, whereas an FTP server normally refuses them until login
                    ' succeeds.
                    Case "USER" : reply("331 any password will do")
                    Case "PASS" : reply("230 logged in")
                    Case "SYST" : reply("215 UNIX Type: L8")
                    Case "FEAT" : w.Write("211-Features:" & vbCrLf & " UTF8" & vbCrLf & " SIZE" & vbCrLf & " MDTM" & vbCrLf & " EPSV" & vbCrLf & " PASV" & vbCrLf) : reply("211 End")
                    ' TYPE, MODE and STRU are acknowledged but change nothing. Transfers always
                    ' copy raw bytes, so ASCII type gets none of the line-ending conversion the
                    ' FTP standard defines for it.
                    Case "OPTS", "NOOP", "TYPE", "MODE", "STRU", "ALLO" : reply("200 OK")
                    Case "PWD", "XPWD" : reply("257 """ & cwd.Replace("""", """""") & """ is the current directory")
                    Case "CWD", "XCWD", "CDUP", "XCUP"
                        If cmd.EndsWith("UP") Then v = Resolve(cwd, "..") : p = Phys(v)
                        If Directory.Exists(p) Then cwd = v : reply("250 directory is " & v) Else reply("550 no such directory")
                    Case "PASV", "EPSV"
                        If pasv IsNot Nothing Then pasv.Stop()
                        Dim ip = CType(c.Client.LocalEndPoint, IPEndPoint).Address
                        pasv = New TcpListener(ip, 0) : pasv.Start()
                        Dim port = CType(pasv.LocalEndpoint, IPEndPoint).Port
                        If cmd = "EPSV" Then
                            reply("229 Entering Extended Passive Mode (|||" & port & "|)")
                        Else
                            reply("227 Entering Passive Mode (" & ip.MapToIPv4().ToString().Replace("."c, ","c) & "," & (port \ 256) & "," & (port Mod 256) & ")")
                        End If
                    Case "LIST", "NLST", "MLSD"
                        Dim a = arg
                        While a.StartsWith("-") : a = If(a.Contains(" "), a.Substring(a.IndexOf(" "c) + 1), "") : End While
                        v = Resolve(cwd, a) : p = Phys(v)
                        Dim items As New List(Of String)
                        If Directory.Exists(p) Then
                            items.AddRange(Directory.GetDirectories(p).OrderBy(Function(x) x, StringComparer.OrdinalIgnoreCase))
                            items.AddRange(Directory.GetFiles(p).OrderBy(Function(x) x, StringComparer.OrdinalIgnoreCase))
                            items.RemoveAll(Function(x) Path.GetFileName(x).StartsWith(".")) ' hidden like vsftpd does (.gitkeep keeps empty seed folders)
                        ElseIf File.Exists(p) Then
                            items.Add(p)
                        Else
                            reply("550 no such file or directory") : Continue Do
                        End If
                        Dim sb As New StringBuilder()
                        For Each i In items
                            Dim n = Path.GetFileName(i), d = Directory.Exists(i)
                            If cmd = "NLST" Then
                                sb.Append(n)
                            Else
                                Dim t = If(d, Directory.GetLastWriteTime(i), File.GetLastWriteTime(i))
                                sb.Append(If(d, "drwxr-xr-x", "-rw-r--r--") & " 1 ftp ftp " & If(d, 0, New FileInfo(i).Length).ToString().PadLeft(10) & " " & t.ToString("MMM dd HH:mm", CultureInfo.InvariantCulture) & " " & n)
                            End If
                            sb.Append(vbCrLf)
                        Next
                        SendData(pasv, reply, Sub(s) s.Write(Utf8.GetBytes(sb.ToString()), 0, Utf8.GetByteCount(sb.ToString())))
                        pasv = Nothing
                    Case "RETR"
                        If Not File.Exists(p) Then reply("550 no such file") : Continue Do
                        SendData(pasv, reply, Sub(s)
                                                  Using f = File.OpenRead(p) : f.CopyTo(s) : End Using
                                              End Sub)
                        pasv = Nothing
                    Case "STOR", "APPE"
                        If Not Directory.Exists(Path.GetDirectoryName(p)) Then reply("553 no such directory") : Continue Do
                        SendData(pasv, reply, Sub(s)
                                                  Using f As New FileStream(p, If(cmd = "APPE", FileMode.Append, FileMode.Create)) : s.CopyTo(f) : End Using
                                              End Sub)
                        pasv = Nothing
                    Case "MKD", "XMKD"
                        If Directory.Exists(p) OrElse File.Exists(p) OrElse Not Directory.Exists(Path.GetDirectoryName(p)) Then
                            reply("550 cannot create " & v)
                        Else
                            Directory.CreateDirectory(p) : reply("257 """ & v & """ created")
                        End If
                    Case "RMD", "XRMD"
                        If Directory.Exists(p) AndAlso v <> "/" Then Directory.Delete(p, True) : reply("250 removed") Else reply("550 no such directory")
                    Case "DELE"
                        If File.Exists(p) Then File.Delete(p) : reply("250 deleted") Else reply("550 no such file")
                    Case "SIZE"
                        If File.Exists(p) Then reply("213 " & New FileInfo(p).Length) Else reply("550 no such file")
                    Case "MDTM"
                        If File.Exists(p) Then reply("213 " & File.GetLastWriteTimeUtc(p).ToString("yyyyMMddHHmmss")) Else reply("550 no such file")
                    Case "RNFR"
                        If File.Exists(p) OrElse Directory.Exists(p) Then rnfr = p : reply("350 ready for RNTO") Else reply("550 no such file")
                    Case "RNTO"
                        If rnfr Is Nothing Then reply("503 RNFR first") : Continue Do
                        If Directory.Exists(rnfr) Then Directory.Move(rnfr, p) Else File.Move(rnfr, p)
                        rnfr = Nothing : reply("250 renamed")
                    Case "QUIT" : reply("221 bye") : Exit Do
                    ' Commands not listed, including active-mode PORT and EPRT, answer 502 here.
                    ' The FTP standard counts PORT in a server's minimum implementation, so
                    ' clients of this stub must use PASV or EPSV.
                    Case Else : reply("502 not implemented")
                End Select
            Catch ex As Exception
                reply("550 " & ex.Message.Replace(vbCr, " ").Replace(vbLf, " "))
            End Try
        Loop
        If pasv IsNot Nothing Then pasv.Stop()
    End Sub

    Sub SendData(pasv As TcpListener, reply As Action(Of String), job As Action(Of Stream))
        If pasv Is Nothing Then reply("425 use PASV first") : Return
        Try
            reply("150 opening data connection")
            Dim ar = pasv.BeginAcceptTcpClient(Nothing, Nothing)
            If Not ar.AsyncWaitHandle.WaitOne(20000) Then reply("425 no data connection") : Return
            Using d = pasv.EndAcceptTcpClient(ar), s = d.GetStream()
                job(s)
            End Using
            reply("226 transfer complete")
        Catch ex As Exception
            reply("451 " & ex.Message)
        Finally
            pasv.Stop()
        End Try
    End Sub

    ' ---- HTTP / HTTPS: GET and HEAD, one request a connection ----
    Function ReadLine(s As Stream) As String
        Dim b As New List(Of Byte)
        Do
            Dim x = s.ReadByte()
            If x < 0 Then Return If(b.Count = 0, Nothing, Utf8.GetString(b.ToArray()))
            If x = 10 Then Exit Do
            If x <> 13 Then b.Add(CByte(x))
        Loop
        Return Utf8.GetString(b.ToArray())
    End Function

    Sub Http(s As Stream)
        Using s
            Dim req = ReadLine(s)
            If req Is Nothing Then Return
            Do
                Dim h = ReadLine(s)
                If String.IsNullOrEmpty(h) Then Exit Do
            Loop
            Dim parts = req.Split(" "c)
            Dim url = If(parts.Length > 1, parts(1), "/")
            If url.Contains("://") Then url = url.Substring(url.IndexOf("/"c, url.IndexOf("://") + 3) + 1)
            If url.Contains("?") Then url = url.Substring(0, url.IndexOf("?"c))
            Dim v = Resolve("/", url), p = Phys(v)
            Log("HTTP " & req & " -> " & v)
            Dim status = "200 OK", type = "application/octet-stream", body As Byte() = Nothing, len As Long
            If File.Exists(p) Then
                len = New FileInfo(p).Length
                Select Case Path.GetExtension(p).ToLowerInvariant()
                    Case ".txt" : type = "text/plain; charset=utf-8"
                    Case ".png" : type = "image/png"
                    Case ".jpg", ".jpeg" : type = "image/jpeg"
                    Case ".zip" : type = "application/zip"
                End Select
            ElseIf Directory.Exists(p) Then
                type = "text/plain; charset=utf-8"
                body = Utf8.GetBytes(String.Join(vbCrLf, Directory.GetFileSystemEntries(p).Select(Function(x) Path.GetFileName(x)).Where(Function(x) Not x.StartsWith(".")).OrderBy(Function(x) x, StringComparer.OrdinalIgnoreCase)) & vbCrLf)
            Else
                status = "404 Not Found" : type = "text/plain" : body = Utf8.GetBytes("404 not found: " & v & vbCrLf)
            End If
            If body IsNot Nothing Then len = body.Length
            If parts(0) <> "GET" AndAlso parts(0) <> "HEAD" Then status = "405 Method Not Allowed" : body = New Byte() {} : len = 0
            Dim head = Utf8.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: " & type & vbCrLf & "Content-Length: " & len & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            s.Write(head, 0, head.Length)
            If parts(0) = "HEAD" Then Return
            If body IsNot Nothing Then
                s.Write(body, 0, body.Length)
            Else
                Using f = File.OpenRead(p) : f.CopyTo(s) : End Using
            End If
            s.Flush()
        End Using
    End Sub

    ' ---- SMTP with STARTTLS; each mail becomes a file in the mail folder ----
    Sub Smtp(c As TcpClient)
        Dim s As Stream = c.GetStream(), tlsOn = False
        Dim r As New StreamReader(s, Utf8), w As New StreamWriter(s, Utf8)
        w.NewLine = vbCrLf : w.AutoFlush = True
        Dim from = "", rcpt As New List(Of String)
        w.WriteLine("220 stubserver ESMTP ready")
        Do
            Dim line = r.ReadLine()
            If line Is Nothing Then Exit Do
            Dim cmd = line.Split(" "c)(0).ToUpperInvariant()
            Log("SMTP " & If(cmd = "AUTH", cmd, line))
            Select Case cmd
                Case "EHLO"
                    w.WriteLine("250-stubserver")
                    If Not tlsOn AndAlso Cert IsNot Nothing Then w.WriteLine("250-STARTTLS")
                    w.WriteLine("250-AUTH LOGIN PLAIN") : w.WriteLine("250-8BITMIME") : w.WriteLine("250 SIZE 104857600")
                Case "HELO" : w.WriteLine("250 stubserver")
                Case "STARTTLS"
                    w.WriteLine("220 go ahead")
                    s = Tls(s) : tlsOn = True
                    r = New StreamReader(s, Utf8) : w = New StreamWriter(s, Utf8) : w.NewLine = vbCrLf : w.AutoFlush = True
                Case "AUTH"
                    Dim a = line.Split(" "c)
                    If a.Length > 1 AndAlso a(1).ToUpperInvariant() = "LOGIN" Then
                        If a.Length < 3 Then w.WriteLine("334 VXNlcm5hbWU6") : r.ReadLine()
                        w.WriteLine("334 UGFzc3dvcmQ6") : r.ReadLine()
                    ElseIf a.Length = 2 Then
                        w.WriteLine("334 ") : r.ReadLine()
                    End If
                    ' Every AUTH attempt ends in 235, and the credential lines are read and
                    ' dropped, so any user name and password pass. An SMTP server that offers AUTH
                    ' checks them before answering 235.
                    w.WriteLine("235 authenticated")
                ' MAIL and RCPT take whatever follows the colon. They check no address syntax and
                ' do not require RCPT to come after MAIL, whereas the SMTP standard answers a bad
                ' command sequence with 503.
                Case "MAIL" : from = line.Substring(line.IndexOf(":"c) + 1).Trim() : rcpt.Clear() : w.WriteLine("250 OK")
                Case "RCPT" : rcpt.Add(line.Substring(line.IndexOf(":"c) + 1).Trim()) : w.WriteLine("250 OK")
                Case "DATA"
                    w.WriteLine("354 end with <CRLF>.<CRLF>")
                    Dim sb As New StringBuilder()
                    Do
                        Dim d = r.ReadLine()
                        If d Is Nothing OrElse d = "." Then Exit Do
                        If d.StartsWith("..") Then d = d.Substring(1)
                        sb.Append(d).Append(vbCrLf)
                    Loop
                    ' Each accepted mail is only stored as a file in the mail folder and is never
                    ' relayed to its recipients.
                    Dim name = Path.Combine(Mails, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Interlocked.Increment(MailCount) & ".eml")
                    File.WriteAllText(name, Readable(from, rcpt, sb.ToString()), Utf8)
                    Log("SMTP mail kept in " & name)
                    w.WriteLine("250 OK kept")
                Case "RSET" : from = "" : rcpt.Clear() : w.WriteLine("250 OK")
                Case "NOOP" : w.WriteLine("250 OK")
                Case "QUIT" : w.WriteLine("221 bye") : Exit Do
                Case Else : w.WriteLine("502 not implemented")
            End Select
        Loop
    End Sub

    ' The file: decoded From/To/Subject and (single-part) body first, then the raw DATA.
    Function Readable(from As String, rcpt As List(Of String), raw As String) As String
        Dim cut = raw.IndexOf(vbCrLf & vbCrLf)
        Dim hdr = If(cut < 0, raw, raw.Substring(0, cut)).Replace(vbCrLf & " ", " ").Replace(vbCrLf & vbTab, " ")
        Dim body = If(cut < 0, "", raw.Substring(cut + 4))
        Dim hs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each l In hdr.Split(New String() {vbCrLf}, StringSplitOptions.None)
            Dim k = l.IndexOf(":"c)
            If k > 0 AndAlso Not hs.ContainsKey(l.Substring(0, k)) Then hs(l.Substring(0, k)) = l.Substring(k + 1).Trim()
        Next
        Dim g = Function(k As String) If(hs.ContainsKey(k), Words(hs(k)), "")
        Dim ct = g("Content-Type"), enc = g("Content-Transfer-Encoding").ToLowerInvariant()
        Dim cs = Encoding.UTF8
        Dim m = Text.RegularExpressions.Regex.Match(ct, "charset=""?([^"";]+)", Text.RegularExpressions.RegexOptions.IgnoreCase)
        Try
            If m.Success Then cs = Encoding.GetEncoding(m.Groups(1).Value)
            If Not ct.ToLowerInvariant().StartsWith("multipart") Then
                If enc = "base64" Then body = cs.GetString(Convert.FromBase64String(body.Replace(vbCrLf, "")))
                If enc = "quoted-printable" Then body = QP(body, cs)
            End If
        Catch
        End Try
        Return "From: " & g("From") & vbCrLf & "To: " & g("To") & vbCrLf & "Subject: " & g("Subject") & vbCrLf &
            "X-Envelope-From: " & from & vbCrLf & "X-Envelope-To: " & String.Join(", ", rcpt) & vbCrLf & vbCrLf &
            body & vbCrLf & "----- raw DATA -----" & vbCrLf & raw
    End Function

    Function Words(s As String) As String
        Return Text.RegularExpressions.Regex.Replace(s, "=\?([^?]+)\?([BbQq])\?([^?]*)\?=\s*", Function(x)
                                                                                                  Dim e = Encoding.GetEncoding(x.Groups(1).Value)
                                                                                                  If x.Groups(2).Value.ToUpper() = "B" Then Return e.GetString(Convert.FromBase64String(x.Groups(3).Value))
                                                                                                  Return QP(x.Groups(3).Value.Replace("_", " "), e)
                                                                                              End Function)
    End Function

    Function QP(s As String, e As Encoding) As String
        s = s.Replace("=" & vbCrLf, "")
        Dim b As New List(Of Byte), i = 0
        While i < s.Length
            If s(i) = "="c AndAlso i + 2 < s.Length + 0 AndAlso Uri.IsHexDigit(s(i + 1)) AndAlso Uri.IsHexDigit(s(i + 2)) Then
                b.Add(Convert.ToByte(s.Substring(i + 1, 2), 16)) : i += 3
            Else
                b.AddRange(e.GetBytes(s(i).ToString())) : i += 1
            End If
        End While
        Return e.GetString(b.ToArray())
    End Function
End Module
