' Stand-in for the maker's server www.valdator.example, www.deckstats.example and api.imgur.com,
' for local runs and tests. This file: start-up, stdin commands, the HTTP/1.1 plumbing and the
' state kept in the data folder. The answers themselves are in Pages.vb.
'
' Run: mono bin/StandInServer.exe [port] [datafolder]     (port 8377, data folder "serverdata" beside the exe)
' Point the client at it with http_proxy=http://127.0.0.1:PORT: Mono's WebClient then sends the absolute
' URL in the request line with the real Host header, so routing is by host + path.
' A TcpListener on 127.0.0.1 is used rather than HttpListener: Mono's HttpListener answers 400 for a
' foreign host under an http://127.0.0.1:PORT/ prefix and binds every interface for http://+:PORT/,
' and it cannot see CONNECT. Keep-alive is off: every answer closes the connection.
' https arrives through the same proxy as CONNECT host:443. For a host with a certificate HOST.pfx beside
' the exe (stubs/server/cert.sh makes api.imgur.com.pfx and has Mono trust it) the tunnel is answered
' with TLS under that certificate and the request inside it is served as any other; else it is refused.
Option Strict Off
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Authentication
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading

Public Class Req
    Public Method, Target, Host, Path, Url As String
    Public Query As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public Headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public Body As Byte() = {}
    Function Q(name As String) As String
        Return If(Query.ContainsKey(name), Query(name), "")
    End Function
    Function H(name As String) As String
        Return If(Headers.ContainsKey(name), Headers(name), "")
    End Function
End Class

Public Class Resp
    Public Code As Integer, ContentType As String, Body As Byte(), Note As String
    Sub New(code As Integer, contentType As String, text As String, Optional note As String = Nothing)
        Me.Code = code : Me.ContentType = contentType : Body = New UTF8Encoding(False).GetBytes(text)
        ' the log line shows short plain-text answers themselves, else the note
        Me.Note = If(note, If(contentType.StartsWith("text/plain") AndAlso text.Length <= 80, text, ""))
    End Sub
End Class

Public Class HttpError
    Inherits Exception
    Public Code As Integer
    Sub New(code As Integer, message As String)
        MyBase.New(message) : Me.Code = code
    End Sub
End Class

Module Server
    Public Store As Store
    ReadOnly OutLock As New Object

    Function Main(args As String()) As Integer
        Dim port As Integer = 8377
        If args.Length > 0 AndAlso Not Integer.TryParse(args(0), port) Then
            Console.Error.WriteLine("usage: mono StandInServer.exe [port] [datafolder]") : Return 2
        End If
        Dim folder = If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "serverdata"))
        Store = New Store(IO.Path.GetFullPath(folder))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Say("# StandInServer on 127.0.0.1:" & port & ", data in " & Store.Folder &
            "; stdin commands: offline, online, disable, enable, quit")
        Dim acceptor As New Thread(
            Sub()
                Try
                    Do
                        Dim c = listener.AcceptTcpClient()
                        ThreadPool.QueueUserWorkItem(Sub(o) Serve(c))
                    Loop
                Catch ex As SocketException ' listener stopped
                End Try
            End Sub) With {.IsBackground = True}
        acceptor.Start()
        Do
            Dim line = Console.ReadLine()
            If line Is Nothing Then Thread.Sleep(Timeout.Infinite) ' no stdin (background run): serve on
            Select Case line.Trim().ToLowerInvariant()
                Case "" : Continue Do
                Case "offline" : Store.Offline = True : Say("# offline: status.php answers 0")
                Case "online" : Store.Offline = False : Say("# online: status.php answers 1")
                Case "disable" : Store.Disabled = True : Say("# disable: upload.php answers [DISABLE]Upload")
                Case "enable" : Store.Disabled = False : Say("# enable: upload.php takes replays")
                Case "quit", "exit" : listener.Stop() : Say("# quit") : Return 0
                Case Else : Say("# unknown command '" & line.Trim() & "': offline, online, disable, enable, quit")
            End Select
        Loop
    End Function

    Sub Say(line As String)
        SyncLock OutLock
            Console.WriteLine(line)
            Console.Out.Flush()
        End SyncLock
    End Sub

    Sub Serve(c As TcpClient)
        Dim req As Req = Nothing, resp As Resp
        Using c
            Try
                Dim s As Stream = c.GetStream()
                s.ReadTimeout = 20000 : s.WriteTimeout = 20000
                Try
                    If Not ReadRequest(s, req) Then Return ' connection closed before a request
                    Dim pfx = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, req.Host & ".pfx")
                    If req.Method = "CONNECT" AndAlso File.Exists(pfx) Then
                        Dim ok = Encoding.ASCII.GetBytes("HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
                        s.Write(ok, 0, ok.Length)
                        Dim tls As New SslStream(s)
                        tls.AuthenticateAsServer(New X509Certificate2(pfx, ""), False, SslProtocols.Tls12, False)
                        s = tls : req = Nothing
                        If Not ReadRequest(s, req, "https://") Then Return
                    End If
                    resp = Pages.Route(req)
                Catch ex As HttpError
                    resp = New Resp(ex.Code, "text/plain; charset=utf-8", ex.Message)
                Catch ex As IOException
                    Return ' peer went away or timed out mid-request
                Catch ex As Exception
                    resp = New Resp(500, "text/plain; charset=utf-8", "stand-in server error: " & ex.Message)
                End Try
                Dim head = "HTTP/1.1 " & resp.Code & " " & Reason(resp.Code) & vbCrLf &
                           "Content-Type: " & resp.ContentType & vbCrLf &
                           "Content-Length: " & resp.Body.Length & vbCrLf &
                           "Connection: close" & vbCrLf & vbCrLf
                Dim hb = Encoding.ASCII.GetBytes(head)
                s.Write(hb, 0, hb.Length)
                If req Is Nothing OrElse req.Method <> "HEAD" Then s.Write(resp.Body, 0, resp.Body.Length)
                s.Flush()
                Say(If(req Is Nothing, "(no request line)", req.Method & " " & req.Url) & " -> " & resp.Code & " " &
                    If(resp.Note <> "", resp.Note, resp.ContentType.Split(";"c)(0) & " " & resp.Body.Length & " bytes"))
            Catch ex As Exception
                Say("# connection error: " & ex.Message)
            End Try
        End Using
    End Sub

    Function Reason(code As Integer) As String
        Select Case code
            Case 200 : Return "OK"
            Case 400 : Return "Bad Request"
            Case 401 : Return "Unauthorized"
            Case 404 : Return "Not Found"
            Case 405 : Return "Method Not Allowed"
            Case 411 : Return "Length Required"
            Case 413 : Return "Payload Too Large"
            Case 431 : Return "Request Header Fields Too Large"
            Case 502 : Return "Bad Gateway"
            Case Else : Return "Error"
        End Select
    End Function

    ' Minimal HTTP/1.1 request reader: request line, headers, Content-Length body (no chunked bodies).
    ' req is filled in as soon as its request line is read, so a request refused later still has a log line.
    Function ReadRequest(s As Stream, ByRef req As Req, Optional scheme As String = "http://") As Boolean
        Dim buf(65535) As Byte, n = 0, hdrEnd = -1
        Dim crlf2 = Encoding.ASCII.GetBytes(vbCrLf & vbCrLf)
        Do
            If n = buf.Length Then Throw New HttpError(431, "request head too large")
            Dim r = s.Read(buf, n, buf.Length - n)
            If r = 0 Then
                If n = 0 Then Return False
                Throw New HttpError(400, "incomplete request head")
            End If
            n += r
            hdrEnd = IndexOf(buf, n, crlf2, 0)
        Loop While hdrEnd < 0
        Dim lines = Encoding.GetEncoding(28591).GetString(buf, 0, hdrEnd).Split({vbCrLf}, StringSplitOptions.None)
        Dim first = lines(0).Split(" "c)
        If first.Length <> 3 OrElse Not first(2).StartsWith("HTTP/") Then Throw New HttpError(400, "bad request line")
        req = New Req With {.Method = first(0).ToUpperInvariant(), .Target = first(1), .Url = first(1)}
        For Each l In lines.Skip(1)
            Dim i = l.IndexOf(":"c)
            If i <= 0 Then Continue For
            Dim k = l.Substring(0, i).Trim(), v = l.Substring(i + 1).Trim()
            req.Headers(k) = If(req.Headers.ContainsKey(k), req.Headers(k) & ", " & v, v)
        Next
        Dim t = req.Target, rawQuery = ""
        If req.Method = "CONNECT" Then
            req.Host = t.Split(":"c)(0).ToLowerInvariant() : req.Path = "" : req.Url = t
        ElseIf t.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse t.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
            Dim u As Uri = Nothing
            If Not Uri.TryCreate(t, UriKind.Absolute, u) Then Throw New HttpError(400, "bad request URL")
            req.Host = u.Host.ToLowerInvariant() : req.Path = u.AbsolutePath : rawQuery = u.Query : req.Url = t
        ElseIf t.StartsWith("/") Then ' direct (non-proxy) request: the Host header names the site
            req.Host = req.H("Host").Split(":"c)(0).ToLowerInvariant()
            Dim q = t.IndexOf("?"c)
            req.Path = If(q < 0, t, t.Substring(0, q)) : rawQuery = If(q < 0, "", t.Substring(q))
            req.Url = scheme & If(req.Host = "", "?", req.Host) & t
        Else
            Throw New HttpError(400, "bad request target")
        End If
        ParseForm(rawQuery.TrimStart("?"c), req.Query)
        ' body
        If req.H("Transfer-Encoding") <> "" Then Throw New HttpError(411, "send a Content-Length body")
        Dim len As Long = 0
        If req.H("Content-Length") <> "" AndAlso Not Long.TryParse(req.H("Content-Length"), len) Then Throw New HttpError(400, "bad Content-Length")
        If len < 0 Then Throw New HttpError(400, "bad Content-Length")
        If len > 64L * 1024 * 1024 Then Throw New HttpError(413, "body over 64 MiB")
        Dim body(CInt(len) - 1) As Byte, have = Math.Min(CInt(len), n - hdrEnd - 4)
        Array.Copy(buf, hdrEnd + 4, body, 0, have)
        If have < len AndAlso req.H("Expect").ToLowerInvariant() = "100-continue" Then
            Dim cont = Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
            s.Write(cont, 0, cont.Length)
        End If
        While have < len
            Dim r = s.Read(body, have, CInt(len) - have)
            If r = 0 Then Throw New HttpError(400, "body shorter than Content-Length")
            have += r
        End While
        req.Body = body
        Return True
    End Function

    ' name=value&... with + for space and %XX escapes (query strings and x-www-form-urlencoded bodies); first one wins
    Sub ParseForm(text As String, into As Dictionary(Of String, String))
        For Each pair In text.Split("&"c)
            If pair = "" Then Continue For
            Dim i = pair.IndexOf("="c)
            Dim k = Unesc(If(i < 0, pair, pair.Substring(0, i))), v = If(i < 0, "", Unesc(pair.Substring(i + 1)))
            If Not into.ContainsKey(k) Then into(k) = v
        Next
    End Sub

    Function Unesc(s As String) As String
        Try
            Return Uri.UnescapeDataString(s.Replace("+", " "))
        Catch ex As Exception
            Return s
        End Try
    End Function

    Function IndexOf(hay As Byte(), hayLen As Integer, needle As Byte(), start As Integer) As Integer
        For i = start To hayLen - needle.Length
            Dim j = 0
            While j < needle.Length AndAlso hay(i + j) = needle(j)
                j += 1
            End While
            If j = needle.Length Then Return i
        Next
        Return -1
    End Function

    Function Hex(data As Byte()) As String
        Return BitConverter.ToString(data).Replace("-", "").ToLowerInvariant()
    End Function

    Function Md5Hex(data As Byte()) As String
        Using m = MD5.Create()
            Return Hex(m.ComputeHash(data))
        End Using
    End Function

    Function RandomText(length As Integer, alphabet As String) As String
        Dim b(length - 1) As Byte
        Using r = RandomNumberGenerator.Create()
            r.GetBytes(b)
        End Using
        Return New String(b.Select(Function(x) alphabet(x Mod alphabet.Length)).ToArray())
    End Function
End Module

' What the server remembers, all under the data folder:
'   clients.txt          one line per issued client: clientid TAB uploadkey TAB draft number
'   replays/index.txt    one line per accepted replay: md5 TAB uploadkey TAB UTC time; replays/MD5.gz the upload
Public Class Store
    Public Class Client
        Public Id, Key As String, Draft As Integer
    End Class

    Public ReadOnly Folder As String
    Public Offline, Disabled As Boolean
    Public LastClient As Client ' the client whose page was served last (for requests that name none)
    ReadOnly clients As New Dictionary(Of String, Client)
    ReadOnly replays As New Dictionary(Of String, String) ' md5 -> key
    ReadOnly recent As New Dictionary(Of String, Queue(Of DateTime)) ' key -> upload times in the last minute

    Sub New(folder As String)
        Me.Folder = folder
        Directory.CreateDirectory(IO.Path.Combine(folder, "replays"))
        For Each f In Lines("clients.txt")
            If f.Length >= 2 Then clients(f(0)) = New Client With {.Id = f(0), .Key = f(1), .Draft = If(f.Length > 2, Math.Max(1, Val(f(2))), 1)}
        Next
        For Each f In Lines(IO.Path.Combine("replays", "index.txt"))
            If f.Length >= 2 Then replays(f(0)) = f(1)
        Next
    End Sub

    Private Function Lines(name As String) As IEnumerable(Of String())
        Dim p = IO.Path.Combine(Folder, name)
        If Not File.Exists(p) Then Return {}
        Return File.ReadAllLines(p).Where(Function(l) l.Trim() <> "").Select(Function(l) l.Trim().Split(vbTab(0))).ToList()
    End Function

    Private Sub SaveClients() ' caller holds the lock
        Dim p = IO.Path.Combine(Folder, "clients.txt")
        File.WriteAllLines(p & ".tmp", clients.Values.Select(Function(c) c.Id & vbTab & c.Key & vbTab & c.Draft))
        If File.Exists(p) Then File.Delete(p)
        File.Move(p & ".tmp", p)
    End Sub

    Function Find(id As String) As Client
        SyncLock Me
            Return If(id IsNot Nothing AndAlso clients.ContainsKey(id), clients(id), Nothing)
        End SyncLock
    End Function

    Function FindKey(key As String) As Client
        SyncLock Me
            Return clients.Values.FirstOrDefault(Function(c) key <> "" AndAlso c.Key = key)
        End SyncLock
    End Function

    Function Issue() As Client
        SyncLock Me
            Dim c As New Client With {.Id = RandomText(16, "0123456789abcdef"), .Key = RandomText(32, "0123456789abcdef"), .Draft = 1}
            clients(c.Id) = c
            SaveClients()
            Return c
        End SyncLock
    End Function

    Sub NewDraft(c As Client)
        SyncLock Me
            c.Draft += 1
            SaveClients()
        End SyncLock
    End Sub

    ' the saved-deck link of a client's draft: 8 hex characters derived from the client id and draft number
    Shared Function LinkOf(id As String, draft As Integer) As String
        Return Md5Hex(Encoding.UTF8.GetBytes(id & "/" & draft)).Substring(0, 8)
    End Function

    Function FindLink(link As String, ByRef draft As Integer) As Client
        SyncLock Me
            For Each c In clients.Values
                For d = 1 To c.Draft
                    If LinkOf(c.Id, d) = link Then draft = d : Return c
                Next
            Next
        End SyncLock
        Return Nothing
    End Function

    Function ReplayCount(key As String) As Integer
        SyncLock Me
            Return replays.Values.Where(Function(k) k = key).Count()
        End SyncLock
    End Function

    ' counts this upload; True when the key has sent more than 20 uploads within the last minute
    Function Spam(key As String) As Boolean
        SyncLock Me
            If Not recent.ContainsKey(key) Then recent(key) = New Queue(Of DateTime)
            Dim q = recent(key), now = DateTime.UtcNow
            q.Enqueue(now)
            While q.Peek() < now.AddMinutes(-1)
                q.Dequeue()
            End While
            Return q.Count > 20
        End SyncLock
    End Function

    ' keeps an upload under its content MD5; False when that replay is already here
    Function KeepReplay(md5 As String, key As String, data As Byte()) As Boolean
        SyncLock Me
            If replays.ContainsKey(md5) Then Return False
            File.WriteAllBytes(IO.Path.Combine(Folder, "replays", md5 & ".gz"), data)
            File.AppendAllText(IO.Path.Combine(Folder, "replays", "index.txt"), md5 & vbTab & key & vbTab & DateTime.UtcNow.ToString("s") & vbLf)
            replays(md5) = key
            Return True
        End SyncLock
    End Function
End Class
