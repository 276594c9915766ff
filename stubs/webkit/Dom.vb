' Stand-in (a renderer stand-in: no layout, no JavaScript) for the browser engine behind WinForms'
' WebBrowser under Mono: the page kept as an XmlDocument (the pages are well-formed XHTML; lookups ignore
' namespaces), and the DOM calls that HtmlDocument/HtmlElement pass on (Mono.WebBrowser.DOM IDocument,
' IElement, IElementCollection, reached through Proxy), answered as Internet Explorer would.
Option Strict Off
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Xml
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit

    ' IDocument. A copy with Target set is an element's Owner: Mono's HtmlElement.InvokeMember(name)
    ' calls element.Owner.InvokeScript("eval ('name()');").
    Friend Class Doc
        Friend Xml As XmlDocument, Eng As Engine, Target As Elem
        Public Property Url As String

        Friend Shared Function Load(eng As Engine, url As String, text As String) As Doc
            Dim d As New Doc With {.Eng = eng, .Url = url, .Xml = New XmlDocument With {.XmlResolver = Nothing}}
            Try
                If Not String.IsNullOrEmpty(text) Then
                    Dim s As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing}
                    Using r = XmlReader.Create(New IO.StringReader(Entities(text)), s)
                        d.Xml.Load(r)
                    End Using
                    Return d
                End If
            Catch ex As Exception
                Console.Error.WriteLine("mono-webkit: " & url & " is not well-formed XHTML: " & ex.Message)
            End Try
            ' A page that is not well-formed XML, or an empty page, ends up here as an empty
            ' html/head/body document with none of its content. A real browser engine would
            ' instead parse malformed HTML leniently and keep what it can.
            d.Xml = New XmlDocument()
            d.Xml.LoadXml("<html xmlns=""http://www.w3.org/1999/xhtml""><head/><body/></html>")
            Return d
        End Function

        ' HTML named entities (&nbsp; ...) as character references, as XML knows only five.
        Friend Shared Function Entities(s As String) As String
            Return Regex.Replace(s, "&([A-Za-z][A-Za-z0-9]*);",
                Function(m)
                    If "lt gt amp quot apos".Split(" "c).Contains(m.Groups(1).Value) Then Return m.Value
                    Dim c = WebUtility.HtmlDecode(m.Value)
                    Return If(c = m.Value, m.Value, "&#" & Char.ConvertToUtf32(c, 0) & ";")
                End Function)
        End Function

        Friend Shared Function Find(root As XmlNode, tag As String) As List(Of XmlElement)
            Dim all = If(TypeOf root Is XmlDocument, DirectCast(root, XmlDocument).GetElementsByTagName("*"), DirectCast(root, XmlElement).GetElementsByTagName("*"))
            Return all.Cast(Of XmlElement)().Where(Function(e) tag = "*" OrElse String.Equals(e.LocalName, tag, StringComparison.OrdinalIgnoreCase)).ToList()
        End Function

        Public Function GetElementById(id As String) As IElement
            Dim x = Find(Xml, "*").FirstOrDefault(Function(e) e.GetAttribute("id") = id)
            Return If(x Is Nothing, Nothing, Elem.Wrap(Me, x))
        End Function

        Public Function GetElementsByTagName(tag As String) As IElementCollection
            Return Elem.List(Me, Find(Xml, tag))
        End Function

        Public ReadOnly Property DocumentElement As IElement
            Get
                Return Elem.Wrap(Me, Xml.DocumentElement)
            End Get
        End Property

        Public ReadOnly Property Body As IElement
            Get
                Dim b = Find(Xml, "body").FirstOrDefault()
                Return If(b Is Nothing, Nothing, Elem.Wrap(Me, b))
            End Get
        End Property

        Public ReadOnly Property Title As String
            Get
                Dim t = Find(Xml, "title").FirstOrDefault()
                Return If(t Is Nothing, "", t.InnerText.Trim())
            End Get
        End Property

        Friend Function View(e As Elem) As IDocument
            Dim v = CType(MemberwiseClone(), Doc)
            v.Target = e
            Return Proxy.Wrap(Of IDocument)(v)
        End Function

        ' Mono hands "eval ('name(args)');" (string args in double quotes). Printed as "<FormName> name(args)",
        ' "<FormName> id.name()" for an element; eval("variable") answers the page's "var variable = ...;".
        Public Function InvokeScript(script As String) As String
            ' No JavaScript is run here. The call is only printed. The one answer given is for
            ' eval of a bare variable name: the text of the first matching "var name = ...;"
            ' initializer in the page's script elements, read as written in the source. Every
            ' other script gives Nothing, where a real engine would run the code and return its
            ' result.
            Dim m = Regex.Match(script, "^\s*eval\s*\(\s*'(.*)'\s*\)\s*;?\s*$", RegexOptions.Singleline)
            Dim s = If(m.Success, m.Groups(1).Value, script.Trim())
            If Target IsNot Nothing Then s = If(Target.X.GetAttribute("id") <> "", Target.X.GetAttribute("id"), Target.Tag) & "." & s
            WebBrowser.Print(Eng.FormName, s)
            Dim v = Regex.Match(s, "^eval\(\s*([""'])\s*([A-Za-z_$][\w$]*)\s*\1\s*\)$")
            Return If(v.Success, Variable(v.Groups(2).Value), Nothing)
        End Function

        Private Function Variable(name As String) As String
            Dim re As New Regex("\bvar\s+" & Regex.Escape(name) & "\s*=\s*('(?:[^'\\]|\\.)*'|""(?:[^""\\]|\\.)*""|[^;,\r\n]+)")
            For Each s In Find(Xml, "script")
                Dim m = re.Match(s.InnerText)
                If Not m.Success Then Continue For
                Dim v = m.Groups(1).Value.Trim()
                If v.StartsWith("'") OrElse v.StartsWith("""") Then v = Regex.Replace(v.Substring(1, v.Length - 2), "\\(.)", "$1")
                Return v
            Next
            Return Nothing
        End Function

        Public Overrides Function Equals(o As Object) As Boolean
            Dim d = TryCast(Proxy.Unwrap(o), Doc)
            Return d IsNot Nothing AndAlso d.Xml Is Xml
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return Xml.GetHashCode()
        End Function
    End Class

    ' IElement over one XmlElement; GetAttribute/SetAttribute follow IE's properties (value, checked, ...).
    Friend Class Elem
        Friend D As Doc, X As XmlElement

        Friend Shared Function Wrap(d As Doc, x As XmlElement) As IElement
            Return Proxy.Wrap(Of IElement)(New Elem With {.D = d, .X = x})
        End Function

        Friend Shared Function List(d As Doc, xs As IEnumerable(Of XmlElement)) As IElementCollection
            Return Proxy.Wrap(Of IElementCollection)(xs.Select(Function(x) Wrap(d, x)).ToList())
        End Function

        Friend ReadOnly Property Tag As String
            Get
                Return X.LocalName.ToLowerInvariant()
            End Get
        End Property

        Public ReadOnly Property TagName As String
            Get
                Return X.LocalName.ToUpperInvariant()
            End Get
        End Property

        Public ReadOnly Property Owner As IDocument
            Get
                Return D.View(Me)
            End Get
        End Property

        Public Function GetElementsByTagName(tag As String) As IElementCollection
            Return List(D, Doc.Find(X, tag))
        End Function

        Public ReadOnly Property All As IElementCollection
            Get
                Return List(D, Doc.Find(X, "*"))
            End Get
        End Property

        Public ReadOnly Property Children As IElementCollection
            Get
                Return List(D, X.ChildNodes.OfType(Of XmlElement)())
            End Get
        End Property

        Public Function HasAttribute(name As String) As Boolean
            Return X.HasAttribute(name.ToLowerInvariant())
        End Function

        Public Function GetAttribute(name As String) As String
            Dim n = name.ToLowerInvariant()
            Select Case n
                Case "value" : Return Value(X)
                Case "checked", "selected", "disabled" : Return If(X.HasAttribute(n), "True", "False")
                Case "innerhtml" : Return InnerHTML
                Case "innertext" : Return X.InnerText
                Case "classname" : Return X.GetAttribute("class")
                Case "src", "href"
                    Dim v = X.GetAttribute(n), b As Uri = Nothing, r As Uri = Nothing
                    If v <> "" AndAlso Not v.StartsWith("data:", StringComparison.OrdinalIgnoreCase) AndAlso
                        Uri.TryCreate(D.Url, UriKind.Absolute, b) AndAlso Uri.TryCreate(b, v, r) Then v = r.AbsoluteUri
                    Return v
                Case Else : Return X.GetAttribute(n)
            End Select
        End Function

        Public Sub SetAttribute(name As String, v As String)
            Dim n = name.ToLowerInvariant()
            Select Case n
                Case "value"
                    If Tag = "select" Then
                        Dim opts = Doc.Find(X, "option"), hit = opts.FirstOrDefault(Function(o) Value(o) = v)
                        opts.ForEach(Sub(o) Mark(o, "selected", o Is hit))
                    ElseIf Tag = "textarea" Then
                        X.InnerText = v
                    Else
                        X.SetAttribute("value", v)
                    End If
                Case "checked", "selected", "disabled"
                    ' IE's property setters: "" (and "false", "0") is False, any other text True.
                    Dim b = Not (String.IsNullOrEmpty(v) OrElse v.ToLowerInvariant() = "false" OrElse v = "0")
                    If b AndAlso n = "checked" AndAlso X.GetAttribute("type").ToLowerInvariant() = "radio" AndAlso X.GetAttribute("name") <> "" Then
                        Doc.Find(X.OwnerDocument, "input").Where(Function(o) o.GetAttribute("name") = X.GetAttribute("name")).ToList().ForEach(Sub(o) o.RemoveAttribute("checked"))
                    End If
                    If b AndAlso n = "selected" Then
                        Dim sel = X.ParentNode
                        While sel IsNot Nothing AndAlso sel.LocalName.ToLowerInvariant() <> "select"
                            sel = sel.ParentNode
                        End While
                        If sel IsNot Nothing AndAlso Not DirectCast(sel, XmlElement).HasAttribute("multiple") Then
                            Doc.Find(sel, "option").ForEach(Sub(o) o.RemoveAttribute("selected"))
                        End If
                    End If
                    Mark(X, n, b)
                Case "innerhtml" : InnerHTML = v
                Case "innertext" : X.InnerText = If(v, "")
                Case "classname" : X.SetAttribute("class", v)
                Case Else : X.SetAttribute(n, v)
            End Select
        End Sub

        Private Shared Sub Mark(e As XmlElement, n As String, b As Boolean)
            If b Then e.SetAttribute(n, n) Else e.RemoveAttribute(n)
        End Sub

        ' IE's value: a select's selected option (else its first), an option's value (else its text),
        ' a textarea's text, "on" for a checkbox or radio without one.
        Friend Shared Function Value(e As XmlElement) As String
            Select Case e.LocalName.ToLowerInvariant()
                Case "select"
                    Dim opts = Doc.Find(e, "option")
                    Dim o = If(opts.FirstOrDefault(Function(x) x.HasAttribute("selected")), opts.FirstOrDefault())
                    Return If(o Is Nothing, "", Value(o))
                Case "option" : Return If(e.HasAttribute("value"), e.GetAttribute("value"), e.InnerText.Trim())
                Case "textarea" : Return e.InnerText
                Case Else
                    If Not e.HasAttribute("value") AndAlso {"checkbox", "radio"}.Contains(e.GetAttribute("type").ToLowerInvariant()) Then Return "on"
                    Return e.GetAttribute("value")
            End Select
        End Function

        ' The console's ":show ID": "#id", then checked (checkbox, radio), src (img; a data: URL by its
        ' length) or value (input, select, textarea), then the inner text.
        Friend Function Shown() As String
            Dim t = X.GetAttribute("type").ToLowerInvariant(), s = "#" & X.GetAttribute("id")
            If Tag = "input" AndAlso (t = "checkbox" OrElse t = "radio") Then
                s &= " checked=" & GetAttribute("checked")
            ElseIf Tag = "img" Then
                Dim src = GetAttribute("src")
                s &= " src=" & If(src.StartsWith("data:", StringComparison.OrdinalIgnoreCase), "data: (" & src.Length & " characters)", src)
            ElseIf {"input", "select", "textarea"}.Contains(Tag) Then
                s &= " value=""" & GetAttribute("value") & """"
            End If
            Return s & " text=""" & Regex.Replace(X.InnerText, "\s+", " ").Trim() & """"
        End Function

        Public Property InnerHTML As String
            Get
                Return Regex.Replace(X.InnerXml, "\s+xmlns=""[^""]*""", "")
            End Get
            Set(v As String)
                ' Markup that is not well-formed XML is stored as literal text. A browser would
                ' instead parse such HTML leniently into elements.
                Try
                    X.InnerXml = Doc.Entities(If(v, ""))
                Catch
                    X.InnerText = If(v, "") ' not well-formed: kept as text
                End Try
            End Set
        End Property

        Public Property InnerText As String
            Get
                Return X.InnerText
            End Get
            Set(v As String)
                X.InnerText = If(v, "")
            End Set
        End Property

        Public ReadOnly Property OuterHTML As String
            Get
                Return Regex.Replace(X.OuterXml, "\s+xmlns=""[^""]*""", "")
            End Get
        End Property

        Public Property Style As String
            Get
                Return X.GetAttribute("style")
            End Get
            Set(v As String)
                If String.IsNullOrEmpty(v) Then X.RemoveAttribute("style") Else X.SetAttribute("style", v)
            End Set
        End Property

        Public Property Disabled As Boolean
            Get
                Return X.HasAttribute("disabled")
            End Get
            Set(v As Boolean)
                Mark(X, "disabled", v)
            End Set
        End Property

        Public Overrides Function Equals(o As Object) As Boolean
            Dim e = TryCast(Proxy.Unwrap(o), Elem)
            Return e IsNot Nothing AndAlso e.X Is X
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return X.GetHashCode()
        End Function
    End Class

End Namespace
