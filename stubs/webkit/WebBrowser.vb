' Stand-in (a renderer stand-in: no layout, no JavaScript) for the browser engine behind WinForms'
' WebBrowser under Mono. With MONO_BROWSER_ENGINE=webkit, Mono.WebBrowser.Manager creates
' Mono.WebKit.WebBrowser from mono-webkit.dll (beside the exe) and casts it to Mono.WebBrowser.IWebBrowser.
' It loads pages with WebClient into an XmlDocument (Dom.vb) and raises the load events, paints nothing,
' runs no script. Script the host calls (InvokeScript, InvokeMember) is printed on stdout as
' "<FormName> name(args)"; lines "<FormName> name(args)" on stdin (or Command) call that form's
' ObjectForScripting, as the page would through window.external; "<FormName> :newwindow <url>" sets the
' status text and raises NewWindow; ":click ID", ":select ID VALUE" and ":show ID" act on the page's
' elements as a person would (Engine.Act), ":show" printing one line.
' VB cannot declare IWebBrowser's CreateNewWindow event (its delegate returns Boolean), so the engine is
' handed out as a remoting proxy: calls on the interfaces go by name to plain classes, missing members
' answer a default, and events are kept by the proxy. MONO_WEBKIT_TRACE=1 lists the missing members called.
Option Strict Off
Imports System.Globalization
Imports System.Net
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Runtime.Remoting.Services
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Windows.Forms
Imports Mono.WebBrowser
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit

    ' What Mono instantiates; "New" answers the proxy of a fresh Engine. Also holds what all engines share.
    <EngineProxy>
    Public Class WebBrowser
        Inherits ContextBoundObject

        Private Shared ReadOnly Engines As New List(Of Engine)
        Private Shared ReadOnly Pending As New List(Of String) ' lines for a form with no page yet
        Private Shared ReadOnly OutLock As New Object
        Private Shared reader As Thread

        Friend Shared Sub Register(e As Engine)
            SyncLock Engines
                Engines.Add(e)
                If reader Is Nothing Then
                    reader = New Thread(AddressOf ReadStdin) With {.IsBackground = True, .Name = "mono-webkit stdin"}
                    reader.Start()
                End If
            End SyncLock
        End Sub

        Friend Shared Sub Unregister(e As Engine)
            SyncLock Engines
                Engines.Remove(e)
            End SyncLock
        End Sub

        Friend Shared Sub Print(form As String, text As String)
            SyncLock OutLock
                Console.Out.WriteLine(form & " " & text)
                Console.Out.Flush()
            End SyncLock
        End Sub

        <Runtime.InteropServices.DllImport("libc")>
        Private Shared Function readlink(path As String, buf As Byte(), size As IntPtr) As IntPtr
        End Function

        Private Shared Sub ReadStdin()
            Try
                ' With stdin closed, fd 0 is what the runtime opened first (the .exe): read nothing then.
                Dim b(1023) As Byte, n = readlink("/proc/self/fd/0", b, New IntPtr(b.Length)).ToInt32()
                If n <= 0 OrElse Regex.IsMatch(Text.Encoding.UTF8.GetString(b, 0, n), "\.(exe|dll|so[.\d]*)$", RegexOptions.IgnoreCase) Then Return
                Using r As New IO.StreamReader(Console.OpenStandardInput(), Text.Encoding.UTF8)
                    Do
                        Dim line = r.ReadLine()
                        If line Is Nothing Then Exit Do
                        Command(line)
                    Loop
                End Using
            Catch ex As ThreadAbortException ' Mono ends background threads so at exit
            Catch ex As System.Exception
                Console.Error.WriteLine("mono-webkit: stdin: " & ex.Message)
            End Try
        End Sub

        ''' <summary>One line as the page would act: "Form1 prescan()", "Form1 clientsaved('abc')",
        ''' "Form2 resizeform(500)", "Form1 :newwindow http://...",
        ''' "Form1 :click nav_replays", "Form1 :select options_profile fast", "Form1 :show card1". Runs on the UI thread: at once when called
        ''' there, else through BeginInvoke. A line for a form whose page has not loaded yet waits for a load.</summary>
        Public Shared Sub Command(line As String)
            Try
                If String.IsNullOrWhiteSpace(line) Then Return
                Dim host As Control = Nothing
                SyncLock Engines
                    host = Engines.Select(Function(e) e.Host).FirstOrDefault(Function(c) c IsNot Nothing AndAlso c.IsHandleCreated)
                End SyncLock
                If host IsNot Nothing AndAlso host.InvokeRequired Then
                    host.BeginInvoke(New Action(Sub() Dispatch(line)))
                Else
                    Dispatch(line)
                End If
            Catch ex As System.Exception
                Console.Error.WriteLine("mono-webkit: " & line & ": " & ex.Message)
            End Try
        End Sub

        Friend Shared Sub RetryPending(host As Control)
            Dim lines As String()
            SyncLock Engines
                lines = Pending.ToArray()
                Pending.Clear()
            End SyncLock
            If lines.Length > 0 Then host.BeginInvoke(New Action(Sub() Array.ForEach(lines, Sub(l) Dispatch(l, True))))
        End Sub

        Private Shared Sub Dispatch(line As String, Optional retry As Boolean = False)
            Dim m = Regex.Match(line, "^\s*(\S+)\s+(.+?)\s*;?\s*$")
            If Not m.Success Then
                Console.Error.WriteLine("mono-webkit: not understood: " & line)
                Return
            End If
            Dim target As Engine
            SyncLock Engines
                target = Engines.LastOrDefault(Function(e) e.Page IsNot Nothing AndAlso
                    String.Equals(e.FormName, m.Groups(1).Value, StringComparison.OrdinalIgnoreCase))
                If target Is Nothing Then
                    If Not retry Then Console.Error.WriteLine("mono-webkit: held until a page of " & m.Groups(1).Value & " loads: " & line)
                    Pending.Add(line)
                    Return
                End If
            End SyncLock
            Dim cmd = m.Groups(2).Value
            Try
                If cmd.StartsWith(":newwindow") Then
                    target.NewWindow(cmd.Substring(10).Trim())
                    Return
                End If
                Dim a = Regex.Match(cmd, "^:(click|select|show)\s+(\S+)\s*(.*)$")
                If a.Success Then
                    target.Act(a.Groups(1).Value, a.Groups(2).Value, a.Groups(3).Value)
                    Return
                End If
                Dim c = Regex.Match(cmd, "^(?:window\.external\.)?([A-Za-z_$][\w$]*)\s*\((.*)\)$", RegexOptions.Singleline)
                If Not c.Success Then Throw New FormatException("expected name(args)")
                Dim obj = CType(target.Host, System.Windows.Forms.WebBrowser).ObjectForScripting
                If obj Is Nothing Then Throw New InvalidOperationException("ObjectForScripting is not set")
                CallMethod(obj, c.Groups(1).Value, ParseArgs(c.Groups(2).Value))
            Catch ex As System.Exception
                Console.Error.WriteLine("mono-webkit: " & line & ": " & ex.ToString())
            End Try
        End Sub

        ' Arguments as script literals: 'text' or "text" (backslash escapes), numbers, true/false, null.
        Private Shared Function ParseArgs(s As String) As Object()
            Dim r As New List(Of Object)
            For Each t As Match In Regex.Matches(s, "'(?:[^'\\]|\\.)*'|""(?:[^""\\]|\\.)*""|[^,\s][^,]*")
                Dim v = t.Value.Trim(), i As Integer, d As Double
                If v.Length >= 2 AndAlso (v(0) = "'"c OrElse v(0) = """"c) Then
                    r.Add(Regex.Replace(v.Substring(1, v.Length - 2), "\\(.)", "$1"))
                ElseIf Integer.TryParse(v, NumberStyles.Integer, CultureInfo.InvariantCulture, i) Then
                    r.Add(i)
                ElseIf Double.TryParse(v, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then
                    r.Add(d)
                ElseIf v = "true" OrElse v = "false" Then
                    r.Add(v = "true")
                ElseIf v = "null" OrElse v = "undefined" Then
                    r.Add(Nothing)
                Else
                    r.Add(v)
                End If
            Next
            Return r.ToArray()
        End Function

        ' Late-bound like IDispatch: public method by name, any case, arguments converted to its parameters.
        Private Shared Sub CallMethod(obj As Object, name As String, args As Object())
            Dim m = obj.GetType().GetMethods().FirstOrDefault(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase) AndAlso
                x.GetParameters().Length >= args.Length AndAlso x.GetParameters().Count(Function(p) Not p.IsOptional) <= args.Length)
            If m Is Nothing Then Throw New MissingMethodException(obj.GetType().FullName, name)
            Dim ps = m.GetParameters(), a(ps.Length - 1) As Object
            For i = 0 To ps.Length - 1
                If i >= args.Length Then
                    a(i) = ps(i).DefaultValue
                ElseIf args(i) Is Nothing OrElse ps(i).ParameterType Is GetType(Object) Then
                    a(i) = args(i)
                Else
                    a(i) = Convert.ChangeType(args(i), ps(i).ParameterType, CultureInfo.InvariantCulture)
                End If
            Next
            m.Invoke(obj, a)
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Friend Class EngineProxyAttribute
        Inherits ProxyAttribute
        Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
            Dim e As New Engine()
            e.Px = New Proxy(e, GetType(IWebBrowser), serverType)
            Return CType(e.Px.GetTransparentProxy(), MarshalByRefObject)
        End Function
    End Class

    ' The IWebBrowser and INavigation members that Mono's WebBrowser uses.
    Friend Class Engine
        Friend Px As Proxy, Host As Control, Page As Doc
        Private hwnd As IntPtr, pageProxy As IDocument, nav As Integer, current As String = "about:blank"
        Private Shared ReadOnly Jar As New CookieContainer

        Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean
            hwnd = handle
            Host = Control.FromHandle(handle)
            WebBrowser.Register(Me)
            Return True
        End Function

        Public Sub Shutdown()
            Interlocked.Increment(nav)
            WebBrowser.Unregister(Me)
        End Sub

        Public ReadOnly Property Initialized As Boolean = True

        Public ReadOnly Property Document As IDocument
            Get
                Return pageProxy
            End Get
        End Property

        Public ReadOnly Property Navigation As INavigation
            Get
                Return Proxy.Wrap(Of INavigation)(Me)
            End Get
        End Property

        Friend ReadOnly Property FormName As String
            Get
                Dim f = If(Host Is Nothing, Nothing, Host.FindForm())
                Return If(f Is Nothing, "?", If(f.Name <> "", f.Name, f.GetType().Name))
            End Get
        End Property

        Public Sub Go(url As String)
            Go(url, LoadFlags.None)
        End Sub

        Public Sub Go(url As String, flags As LoadFlags)
            If Host IsNot Nothing AndAlso Host.InvokeRequired Then ' events go out on the UI thread only
                Host.BeginInvoke(New Action(Sub() Go(url, flags)))
                Return
            End If
            Dim u As Uri = Nothing
            If Not Uri.TryCreate(url, UriKind.Absolute, u) Then Uri.TryCreate("http://" & url, UriKind.Absolute, u)
            url = If(u Is Nothing, "about:blank", u.AbsoluteUri)
            Dim id = Interlocked.Increment(nav)
            current = url
            Dim e As New LoadStartedEventArgs(url, "")
            Px.Fire("LoadStarted", e)
            If e.Cancel Then Return
            If url.StartsWith("about:", StringComparison.OrdinalIgnoreCase) Then
                Post(Sub() Finish(id, url, Nothing))
            Else
                ThreadPool.QueueUserWorkItem(Sub(state) Fetch(id, url))
            End If
        End Sub

        Public Sub Reload()
            Go(current)
        End Sub

        ' Mono's Control.OnEnabledChanged (a modal dialog disables the form) repaints through
        ' Refresh, which WebBrowser makes a reload that first drops the document; the IE engine
        ' keeps the page then, so it is handed back as it is.
        Public Sub Reload(opt As ReloadOption)
            If New Diagnostics.StackTrace().GetFrames().Any(Function(f) f.GetMethod().Name = "OnEnabledChanged") Then
                GetType(WebBrowserBase).GetField("documentReady", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Host, True)
                Return
            End If
            Go(current)
        End Sub

        Public Sub [Stop]()
            Interlocked.Increment(nav)
        End Sub

        Public Sub Render(html As String)
            Render(html, "about:blank", "text/html")
        End Sub

        Public Sub Render(data As Byte())
            Render(Text.Encoding.UTF8.GetString(data))
        End Sub

        Public Sub Render(html As String, uri As String, contentType As String)
            Dim id = Interlocked.Increment(nav)
            Post(Sub() Finish(id, uri, html))
        End Sub

        Public Sub ExecuteScript(script As String)
            WebBrowser.Print(FormName, script)
        End Sub

        Friend Sub NewWindow(url As String)
            Px.Fire("StatusChanged", New StatusChangedEventArgs(url, 0)) ' WebBrowser.StatusText
            ' WebBrowser.NewWindow answers its Cancel; a window that is not cancelled is printed as opened.
            If Not CBool(Px.Fire("CreateNewWindow", New CreateNewWindowEventArgs(False))) Then WebBrowser.Print(FormName, "window.open(""" & url & """)")
        End Sub

        ' The console's ":click ID" (a link is followed, or raises NewWindow when its target is _blank; an
        ' element holding a link clicks that; a checkbox toggles), ":select ID VALUE" and ":show ID".
        Friend Sub Act(verb As String, id As String, value As String)
            Dim x = Doc.Find(Page.Xml, "*").FirstOrDefault(Function(e) e.GetAttribute("id") = id)
            If x Is Nothing Then Throw New ArgumentException("no element " & id)
            Dim el As New Elem With {.D = Page, .X = x}
            If verb = "show" Then
                WebBrowser.Print(FormName, el.Shown())
            ElseIf verb = "select" Then
                If el.Tag <> "select" OrElse Not Doc.Find(x, "option").Any(Function(o) Elem.Value(o) = value) Then Throw New ArgumentException("no option " & value & " in " & id)
                el.SetAttribute("value", value)
            ElseIf el.Tag = "input" AndAlso x.GetAttribute("type").ToLowerInvariant() = "checkbox" Then
                el.SetAttribute("checked", CStr(Not x.HasAttribute("checked")))
            Else
                Dim link = If(el.Tag = "a", x, Doc.Find(x, "a").FirstOrDefault())
                If link Is Nothing Then Throw New ArgumentException(id & " is no link or checkbox")
                Dim href = New Elem With {.D = Page, .X = link}.GetAttribute("href")
                If link.GetAttribute("target").ToLowerInvariant() = "_blank" Then NewWindow(href) Else Go(href)
            End If
        End Sub

        ' On a pool thread; a failed load still completes, with an empty page.
        Private Sub Fetch(id As Integer, url As String)
            Dim text As String = Nothing
            Try
                Using c As New Client()
                    text = c.DownloadString(url)
                    If c.Final IsNot Nothing Then url = c.Final.AbsoluteUri
                End Using
            Catch ex As System.Exception
                Console.Error.WriteLine("mono-webkit: " & url & ": " & ex.Message)
            End Try
            Post(Sub() Finish(id, url, text))
        End Sub

        ' On the UI thread: the new page, then Navigated, ProgressChanged and DocumentCompleted.
        Private Sub Finish(id As Integer, url As String, text As String)
            If id <> nav Then Return
            Page = Doc.Load(Me, url, text)
            pageProxy = Proxy.Wrap(Of IDocument)(Page)
            current = url
            WebBrowser.RetryPending(Host)
            Px.Fire("LoadCommited", New LoadCommitedEventArgs(url))
            Px.Fire("ProgressChanged", New ProgressChangedEventArgs(100, 100))
            Px.Fire("LoadFinished", New LoadFinishedEventArgs(url))
        End Sub

        Private Sub Post(a As Action)
            Try
                If Host Is Nothing Then Host = Control.FromHandle(hwnd)
                If Host IsNot Nothing AndAlso Not Host.IsDisposed Then Host.BeginInvoke(a)
            Catch ex As System.Exception
                Console.Error.WriteLine("mono-webkit: " & ex.Message)
            End Try
        End Sub

        ' WebClient (which honours http_proxy) keeping cookies across pages and telling the final URL.
        Private Class Client
            Inherits WebClient
            Friend Final As Uri
            Sub New()
                Encoding = Text.Encoding.UTF8
            End Sub
            Protected Overrides Function GetWebRequest(address As Uri) As WebRequest
                Dim r = MyBase.GetWebRequest(address), h = TryCast(r, HttpWebRequest)
                If h IsNot Nothing Then
                    h.CookieContainer = Jar
                    h.Timeout = 30000
                End If
                Return r
            End Function
            Protected Overrides Function GetWebResponse(request As WebRequest) As WebResponse
                Dim r = MyBase.GetWebResponse(request)
                Final = r.ResponseUri
                Return r
            End Function
        End Class
    End Class

    ' A transparent proxy for one interface: each call goes to Target's public method of the same name
    ' and parameter types (properties as get_X/set_X); a missing one answers Nothing/False/0; add_X/remove_X
    ' without such a method keep the handlers of event X, raised with Fire.
    Friend Class Proxy
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Friend ReadOnly Target As Object
        Private ReadOnly Iface As Type
        Private ReadOnly Events As New Dictionary(Of String, [Delegate])
        Private Shared ReadOnly Trace As Boolean = Environment.GetEnvironmentVariable("MONO_WEBKIT_TRACE") = "1"

        Friend Sub New(target As Object, iface As Type, Optional shell As Type = Nothing)
            MyBase.New(If(shell, iface))
            Me.Target = target
            Me.Iface = iface
        End Sub

        Friend Shared Function Wrap(Of T)(target As Object) As T
            Return CType(New Proxy(target, GetType(T)).GetTransparentProxy(), T)
        End Function

        Friend Shared Function Unwrap(o As Object) As Object
            If o Is Nothing OrElse Not RemotingServices.IsTransparentProxy(o) Then Return o
            Dim p = TryCast(RemotingServices.GetRealProxy(o), Proxy)
            Return If(p Is Nothing, o, p.Target)
        End Function

        Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType.IsAssignableFrom(Iface)
        End Function

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Friend Function Fire(name As String, e As EventArgs) As Object
            Dim h As [Delegate] = Nothing
            SyncLock Events
                Events.TryGetValue(name, h)
            End SyncLock
            If h Is Nothing Then Return Nothing
            Try
                Return h.DynamicInvoke(GetTransparentProxy(), e)
            Catch ex As TargetInvocationException
                ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
                Return Nothing
            End Try
        End Function

        Public Overrides Function Invoke(msg As IMessage) As IMessage
            Dim ctor = TryCast(msg, IConstructionCallMessage)
            If ctor IsNot Nothing Then
                Return EnterpriseServicesHelper.CreateConstructionReturnMessage(ctor, CType(GetTransparentProxy(), MarshalByRefObject))
            End If
            Dim mc = CType(msg, IMethodCallMessage), n = mc.MethodName
            Try
                Dim m = Target.GetType().GetMethod(n, CType(mc.MethodSignature, Type()))
                Dim ret As Object = Nothing
                If m IsNot Nothing Then
                    ret = m.Invoke(Target, mc.Args)
                ElseIf (n.StartsWith("add_") OrElse n.StartsWith("remove_")) AndAlso mc.ArgCount = 1 Then
                    Dim key = n.Substring(n.IndexOf("_"c) + 1), h As [Delegate] = Nothing
                    SyncLock Events
                        Events.TryGetValue(key, h)
                        Events(key) = If(n(0) = "a"c, [Delegate].Combine(h, mc.Args(0)), [Delegate].Remove(h, mc.Args(0)))
                    End SyncLock
                Else
                    If Trace Then Console.Error.WriteLine("mono-webkit: no " & Iface.Name & "." & n)
                    Dim rt = CType(mc.MethodBase, MethodInfo).ReturnType
                    If rt.IsValueType AndAlso rt IsNot GetType(Void) Then ret = Activator.CreateInstance(rt)
                End If
                Return New ReturnMessage(ret, Nothing, 0, mc.LogicalCallContext, mc)
            Catch ex As TargetInvocationException
                Return New ReturnMessage(ex.InnerException, mc)
            Catch ex As System.Exception
                Return New ReturnMessage(ex, mc)
            End Try
        End Function
    End Class

End Namespace
