' Stand-in for the maker's server www.valdator.example, www.deckstats.example and api.imgur.com,
' for local runs and tests. This file: the routes and what they answer.
'
' Pages are well-formed XHTML (one <html> root, no DOCTYPE, no namespace, no &nbsp;, scripts wrapped in
' //<![CDATA[ ... //]]>) because the stand-in browser engine loads them with System.Xml.XmlDocument and
' runs no JavaScript. Page variables are declared as `var name = '...';` so the engine can answer eval.
' The page functions are never run here; they document what the real pages do.
Option Strict Off
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Route answers each request by host and path: it refuses CONNECT tunnels with a 502, hands known
''' routes to one page builder each, and gives a 404 page for anything else. Every HTML answer goes
''' through Page, which escapes the title, puts the script in a CDATA block and wraps everything in
''' one html root. The client, replays and upload routes share Server.Store. A client page finds or
''' issues the client, makes it LastClient and, on reset=1, opens a new draft, while the replays
''' page and Upload read the same keys and counts. Upload refuses a request in a fixed order: wrong
''' method, uploads disabled, unknown key, spam, a body that is not a gzip holding a CREATE_GAME
''' line, then a duplicate of content already kept.
''' </summary>
Module Pages
    Const Valdator = "http://www.valdator.example"
    Const CreateGame = "[Power] GameState.DebugPrintPower() - CREATE_GAME"
    ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

    Function Route(r As Req) As Resp
        If r.Method = "CONNECT" Then ' https to a host without a certificate (see Server.Serve)
            Return New Resp(502, "text/plain; charset=utf-8", "no https to " & r.Host & " here: the stand-in server has no certificate for it",
                            "refused the https tunnel to " & r.Target & " (no certificate)")
        End If
        Dim host = r.Host.Replace("www.", "")
        Select Case True
            Case host = "valdator.example" AndAlso r.Path = "/clientv3.php" : Return ClientPage(r)
            Case host = "valdator.example" AndAlso r.Path.StartsWith("/s/") : Return SavedDeck(r, r.Path.Substring(3))
            Case host = "valdator.example" AndAlso r.Path = "/replays/status.php"
                Return New Resp(200, "text/plain; charset=utf-8", If(Server.Store.Offline, "0", "1"))
            Case host = "valdator.example" AndAlso r.Path = "/replays/upload.php" : Return Upload(r)
            Case host = "deckstats.example" AndAlso r.Path = "/deckpopout.php" : Return DeckPopout(r)
            Case host = "api.imgur.com" AndAlso r.Path = "/3/image.xml" : Return Imgur(r)
        End Select
        Return NotFound(r)
    End Function

    Function X(s As String) As String ' text and attribute escaping
        Return If(s, "").Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;").Replace("'", "&apos;")
    End Function

    Function Page(code As Integer, title As String, script As String, body As String, Optional note As String = "") As Resp
        Dim s = "<html>" & vbLf & "<head>" & vbLf & "<meta http-equiv='Content-Type' content='text/html; charset=utf-8' />" & vbLf &
                "<title>" & X(title) & "</title>" & vbLf
        If script <> "" Then s &= "<script type='text/javascript'>//<![CDATA[" & vbLf & script & vbLf & "//]]></script>" & vbLf
        Return New Resp(code, "text/html; charset=utf-8", s & "</head>" & vbLf & "<body>" & vbLf & body & vbLf & "</body>" & vbLf & "</html>" & vbLf, note)
    End Function

    Function NotFound(r As Req) As Resp
        Return Page(404, "404 Not Found", "", "<h1>Not Found</h1>" & vbLf & "<p>Nothing at " & X(r.Url) & " on this stand-in server.</p>", "not found")
    End Function

    Function ClientUrl(c As Store.Client, v As String, Optional extra As String = "") As String
        Return X(Valdator & "/clientv3.php?clientid=" & c.Id & If(v <> "", "&v=" & Uri.EscapeDataString(v), "") & extra)
    End Function

    ' ---- http://www.valdator.example/clientv3.php ----
    ' ?clientid=ID&v=VERSION   the client page: a known id gets its own id and key back, else a new pair is issued
    ' ?reset=1                 a new draft: the page also has id="classselect" and an empty link
    ' ?site=replays            the replays page
    ' A request without clientid under reset=1 or site=replays is taken to be from the client served last
    ' (the real client navigates there without naming itself).
    Function ClientPage(r As Req) As Resp
        Dim site = r.Q("site").ToLowerInvariant()
        If site = "replays" Then Return ReplaysPage(r)
        If site <> "" Then Return NotFound(r)
        Dim reset = r.Q("reset") = "1", note = ""
        Dim c = Server.Store.Find(r.Q("clientid"))
        If c Is Nothing AndAlso reset AndAlso r.Q("clientid") = "" Then c = Server.Store.LastClient
        If c Is Nothing Then c = Server.Store.Issue() : note = "new "
        Server.Store.LastClient = c
        If reset Then Server.Store.NewDraft(c)
        Dim link = If(reset, "", Store.LinkOf(c.Id, c.Draft)), v = r.Q("v")
        note &= "client " & c.Id & If(reset, ", new draft " & c.Draft, ", link " & link)

        Dim script = "var link = '" & link & "';" & vbLf & "var clientid = '" & c.Id & "';" & vbLf &
"// The client (window.external = the form) calls startwait() and webupdate() by InvokeScript and reads or
// writes the elements by id; the other functions are this page's buttons calling back into the client.
function startwait() { document.getElementById('wait').style.display = 'block'; }
function webupdate() {
  // shows the cards the client wrote into card1..card3; the real server also checks them against the
  // drafted class and calls window.external.webupdatefailed() when one is not of that class
  document.getElementById('wait').style.display = 'none';
  for (var i = 1; i <= 3; i++) {
    var v = document.getElementById('card' + i).value;
    document.getElementById('img' + i).src = '" & Valdator & "/cards/' + (v ? v : 'default-grey') + '.png';
  }
}
function pick(n) {
  // the real page adds the card shown in img<n> to the draft; once the deck is complete it is saved
  // under the link and the client is told
  window.external.clientsaved(link);
}
function prescan() { window.external.prescan(); }
function deckreset() { window.external.deckreset(); }
function deckpopout() { window.external.deckpopout(); }
function changefolder() { window.external.changefolder(); }
function savesettings() { window.external.savesettings(); }
function screenshot_take_window() { window.external.screenshot_take_window(); }
function screenshot_take_deck() { window.external.screenshot_take_deck(); }
function screenshot_preview() { window.external.screenshot_preview(); }
function screenshot_save() { window.external.screenshot_save(); }
function screenshot_upload(target) { window.external.screenshot_upload(target); }
window.onload = function () { window.external.setsettings(); };"

        Dim classes = ""
        If reset Then
            classes = "<p>Choose the class of the new draft:</p>" & vbLf & "<ul id='classselect'>" & vbLf &
                String.Join(vbLf, {"Druid", "Hunter", "Mage", "Paladin", "Priest", "Rogue", "Shaman", "Warlock", "Warrior"}.Select(
                    Function(k) "<li><a href='" & ClientUrl(c, v, "&class=" & k.ToLowerInvariant()) & "'>" & k & "</a></li>")) & vbLf & "</ul>" & vbLf
        End If
        Dim cards = String.Join(vbLf, {1, 2, 3}.Select(Function(i) "<input type='hidden' id='card" & i & "' value='' />" & vbLf &
                                                            "<img id='img" & i & "' alt='card " & i & "' onclick='pick(" & i & ")' />"))
        Dim checks = String.Join(vbLf, {"mc|mana curve", "cc|card count", "other|other cards", "alternative_capture|alternative capture",
                                        "select|pick by click", "replay|replay", "rr|record replays", "ur|upload replays"}.Select(
            Function(p) "<label><input type='checkbox' id='options_" & p.Split("|"c)(0) & "' onclick='savesettings()' /> " & p.Split("|"c)(1) & "</label><br />"))
        Dim quality = String.Join("", {"50", "60", "70", "80", "85", "90", "100"}.Select(Function(q) "<option value='" & q & "'>" & q & "</option>"))

        Dim body = $"<h1>ValdaTor client</h1>
<p>Client <span id='client_label'>{c.Id}</span>{If(v <> "", ", version " & X(v), "")}. <a id='nav_replays' href='{X(Valdator & "/clientv3.php?site=replays&clientid=" & c.Id)}'>Replays</a></p>
<input type='hidden' id='clientid' value='{c.Id}' />
<input type='hidden' id='uploadkey' value='{c.Key}' />
{classes}<div id='draft'>
<p>Draft {c.Draft}{If(r.Q("class") <> "", ", class <span id='draftclass'>" & X(r.Q("class")) & "</span>", "")}, saved deck: <span id='deck_link'>{If(link = "", "-", link)}</span></p>
<div id='wait' style='display: none;'>Scanning...</div>
{cards}
<p><button id='scan' onclick='prescan()'>Scan cards (F2)</button> <button id='reset' onclick='deckreset()'>New draft</button> <button id='popout' onclick='deckpopout()'>Deck list</button></p>
</div>
<div id='options'>
{checks}
<p>Screenshot quality <select id='screenshot_quality' onchange='savesettings()'>{quality}</select>
 Profile <select id='options_profile' onchange='savesettings()'><option value='av'>average</option><option value='fast'>fast</option><option value='exact'>exact</option></select></p>
<p>Hearthstone folder: <span id='options_folder'>-</span> <button id='options_changefolder' onclick='changefolder()'>Change</button></p>
<p>Replay upload <span id='ru_s'></span></p>
</div>
<div id='screenshot'>
<p><button id='screenshot_window' onclick='screenshot_take_window()'>Screenshot window</button> <button id='screenshot_deck' onclick='screenshot_take_deck()'>Screenshot deck</button></p>
<img id='screenshot_preview' alt='screenshot preview' style='display: none;' onclick='screenshot_preview()' />
<div id='screenshot_upload_menu'>
<button id='screenshot_imgur' disabled='disabled' onclick=""screenshot_upload('imgur')"">Upload to imgur</button>
<button id='screenshot_save' disabled='disabled' onclick='screenshot_save()'>Save</button>
<span id='screenshot_imgur_link'></span>
</div>
<div id='screenshot_upload_progress' style='display: none; position: relative;'>
<div id='screenshot_upload_progress_bar' style='width: 0%;'></div>
<span id='screenshot_upload_progress_text'></span>
</div>
</div>"
        Return Page(200, If(reset, "ValdaTor - new draft", "ValdaTor client"), script, body, note)
    End Function

    ' the replays page: the client writes its own counts into r_uf, r_guest and r_wfu
    Function ReplaysPage(r As Req) As Resp
        Dim c = If(r.Q("clientid") <> "", Server.Store.Find(r.Q("clientid")), Server.Store.LastClient)
        Dim ids = "", link = "", accepted = "unknown", back = X(Valdator & "/clientv3.php")
        If c IsNot Nothing Then
            ids = $"<input type='hidden' id='clientid' value='{c.Id}' />{vbLf}<input type='hidden' id='uploadkey' value='{c.Key}' />{vbLf}"
            link = Store.LinkOf(c.Id, c.Draft) : accepted = Server.Store.ReplayCount(c.Key).ToString() : back = ClientUrl(c, r.Q("v"))
        End If
        Dim body = $"<h1>Replays</h1>
{ids}<p>Upload failed: <span id='r_uf'>-</span></p>
<p>Recorded as guest: <span id='r_guest'>-</span></p>
<p>Waiting for upload: <span id='r_wfu'>-</span></p>
<p>Accepted by the server: <span id='r_accepted'>{accepted}</span></p>
<p><a id='nav_client' href='{back}'>Back to the client</a></p>"
        Return Page(200, "ValdaTor replays", "var link = '" & link & "';", body,
                    If(c Is Nothing, "replays, client unknown", "replays of client " & c.Id & ", " & accepted & " accepted"))
    End Function

    ' http://www.valdator.example/s/LINK
    Function SavedDeck(r As Req, link As String) As Resp
        Dim draft = 0
        Dim c = If(Regex.IsMatch(link, "^[A-Za-z0-9]{1,64}$"), Server.Store.FindLink(link, draft), Nothing)
        If c Is Nothing Then Return Page(404, "No deck " & link, "", "<h1>No saved deck " & X(link) & "</h1>" & vbLf & "<p>This server made no such link.</p>", "no deck " & link)
        Return Page(200, "ValdaTor deck " & link, "var link = '" & link & "';",
                    $"<h1>Saved deck <span id='link'>{link}</span></h1>
<p>Draft {draft} of client {c.Id}{If(draft = c.Draft, " (its current draft)", "")}.</p>
<p><a id='deck_list' href='{X("http://www.deckstats.example/deckpopout.php?id=" & link)}'>Deck list</a></p>", "deck " & link)
    End Function

    ' ---- http://www.valdator.example/replays/upload.php?v=..&key=.. ----
    ' Mono's WebClient.UploadFile sends multipart/form-data (one part name="file", the file's bytes, the
    ' Content-Type header set on the client as the part's type); a raw body is taken as the file too.
    Function Upload(r As Req) As Resp
        If r.Method <> "POST" Then Return New Resp(405, "text/plain; charset=utf-8", "POST the replay")
        If Server.Store.Disabled Then Return Plain("[DISABLE]Upload")
        Dim key = r.Q("key")
        If Server.Store.FindKey(key) Is Nothing Then Return Plain("[ERROR]Invalid Key")
        If Server.Store.Spam(key) Then Return Plain("[SPAM]")
        Dim data = FilePart(r), log = Gunzip(data)
        If log Is Nothing OrElse Not Encoding.UTF8.GetString(log).Contains(CreateGame) Then Return Plain("[ERROR]Not a replay")
        Dim md5 = Server.Md5Hex(log) ' the replay's content: the game log inside the gzip
        If Not Server.Store.KeepReplay(md5, key, data) Then Return Plain("[ERROR]Duplicate File", "[ERROR]Duplicate File (" & md5 & ")")
        Return Plain("[DONE]", "[DONE] kept replays/" & md5 & ".gz")
    End Function

    Function Plain(text As String, Optional note As String = Nothing) As Resp
        Return New Resp(200, "text/plain; charset=utf-8", text, If(note, text))
    End Function

    Function FilePart(r As Req) As Byte()
        Dim m = Regex.Match(r.H("Content-Type"), "^multipart/form-data;.*boundary=""?([^"";]+)", RegexOptions.IgnoreCase)
        If Not m.Success Then Return r.Body
        Dim b = r.Body, delim = Latin1.GetBytes(vbCrLf & "--" & m.Groups(1).Value), crlf2 = Latin1.GetBytes(vbCrLf & vbCrLf)
        Dim first As Byte() = Nothing
        Dim pos = Server.IndexOf(b, b.Length, delim.Skip(2).ToArray(), 0) ' the first delimiter has no CRLF before it
        If pos >= 0 Then pos -= 2
        While pos >= -2
            Dim hs = pos + delim.Length
            If hs + 2 > b.Length OrElse (b(hs) = 45 AndAlso b(hs + 1) = 45) Then Exit While ' "--": the closing delimiter
            Dim he = Server.IndexOf(b, b.Length, crlf2, hs)
            If he < 0 Then Exit While
            Dim nxt = Server.IndexOf(b, b.Length, delim, he + 4)
            If nxt < 0 Then Exit While
            Dim part(nxt - he - 5) As Byte
            Array.Copy(b, he + 4, part, 0, part.Length)
            Dim heads = Latin1.GetString(b, hs, he - hs)
            If heads.Contains("filename=") OrElse heads.Contains("name=""file""") Then Return part
            If first Is Nothing Then first = part
            pos = nxt
        End While
        Return If(first, New Byte() {})
    End Function

    Function Gunzip(data As Byte()) As Byte() ' Nothing unless data is a whole gzip stream (at most 256 MiB inside)
        If data.Length < 18 OrElse data(0) <> &H1F OrElse data(1) <> &H8B Then Return Nothing
        Try
            Using gz As New GZipStream(New MemoryStream(data), CompressionMode.Decompress), out As New MemoryStream()
                Dim buf(65535) As Byte
                Do
                    Dim n = gz.Read(buf, 0, buf.Length)
                    If n = 0 Then Exit Do
                    out.Write(buf, 0, n)
                    If out.Length > 256L * 1024 * 1024 Then Return Nothing
                Loop
                Return out.ToArray()
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ' ---- http://www.deckstats.example/deckpopout.php?id=ID ----
    ' The list is made from the id (the same id always gives the same few cards).
    ReadOnly DeckCards As String() = {"CS2_182|Chillwind Yeti|4", "CS2_057|Shadow Bolt|1", "CS2_033|Water Elemental|4", "CS2_009|Mark of the Wild|2",
        "CS2_089|Holy Light|2", "EX1_365|Holy Wrath|5", "NEW1_022|Dread Corsair|4", "CS2_173|Bluegill Warrior|2", "EX1_137|Headcrack|3",
        "CS2_029|Fireball|4", "CS2_024|Frostbolt|2", "EX1_008|Argent Squire|1", "CS2_189|Elven Archer|1"}

    Function DeckPopout(r As Req) As Resp
        Dim id = r.Q("id")
        If Not Regex.IsMatch(id, "^[A-Za-z0-9_-]{1,64}$") Then Return NotFound(r)
        Dim h = Security.Cryptography.MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(id))
        Dim picked = DeckCards.Select(Function(card, i) New With {card, .order = h(i Mod 16) * 16 + i}).OrderBy(Function(t) t.order).Take(5).
                     Select(Function(t) t.card.Split("|"c)).OrderBy(Function(f) CInt(f(2))).ThenBy(Function(f) f(1))
        Dim rows = String.Join(vbLf, picked.Select(Function(f, i) $"<tr id='card_{f(0)}' class='card' data-count='{1 + h(i) Mod 2}' data-left='{1 + h(i) Mod 2}'><td class='cost'>{f(2)}</td><td class='name'>{f(1)}</td><td class='count'>{1 + h(i) Mod 2}</td></tr>"))
        Dim script = "var link = '" & id & "';" & vbLf &
"// The client's deck list form calls removecard/addcard as a card leaves or goes back into the deck and
// builddeck() at game over. builddeck redraws the whole list; the real page then calls
// window.external.resizeform(document.getElementById('list').offsetHeight) so the form fits the list.
function row(cardId) { return document.getElementById('card_' + cardId); }
function show(r) { r.cells[2].innerHTML = r.getAttribute('data-left'); r.style.opacity = r.getAttribute('data-left') > 0 ? 1 : 0.4; }
function removecard(cardId) { var r = row(cardId); if (r) { r.setAttribute('data-left', Math.max(0, r.getAttribute('data-left') - 1)); show(r); } }
function addcard(cardId) { var r = row(cardId); if (r) { r.setAttribute('data-left', Math.min(+r.getAttribute('data-count'), +r.getAttribute('data-left') + 1)); show(r); } }
function builddeck() {
  var rows = document.getElementById('list').rows;
  for (var i = 0; i < rows.length; i++) { rows[i].setAttribute('data-left', rows[i].getAttribute('data-count')); show(rows[i]); }
  window.external.resizeform(document.getElementById('list').offsetHeight);
}"
        Return Page(200, "Deck " & id, script, $"<h1>Deck {id}</h1>{vbLf}<table id='list'>{vbLf}{rows}{vbLf}</table>", "deck " & id)
    End Function

    ' ---- https://api.imgur.com/3/image.xml (through the tunnel, see Server.Serve) ----
    ' POST image=BASE64 [title=...] with an Authorization header; the id of the image comes back in
    ' imgur's XML, made from the MD5 of the image's bytes.
    Function Imgur(r As Req) As Resp
        Dim fail = Function(code As Integer, msg As String) New Resp(code, "text/xml; charset=utf-8",
            $"<?xml version=""1.0"" encoding=""utf-8""?>{vbLf}<data type=""array"" success=""0"" status=""{code}""><error>{X(msg)}</error></data>", "imgur error: " & msg)
        If r.Method <> "POST" Then Return fail(405, "POST an image")
        ' Only the header's form is checked here, so any Client-ID or Bearer token is accepted,
        ' whereas imgur rejects a client id it did not issue.
        If Not Regex.IsMatch(r.H("Authorization"), "^(Client-ID|Bearer) +\S+$") Then Return fail(401, "Authentication required")
        Dim form As New Dictionary(Of String, String)(StringComparer.Ordinal)
        Server.ParseForm(Latin1.GetString(r.Body), form)
        Dim img As Byte() = {}
        Try
            img = Convert.FromBase64String(If(form.ContainsKey("image"), form("image"), ""))
        Catch ex As FormatException
        End Try
        If img.Length = 0 Then Return fail(400, "Invalid image: send form field image as base64")
        Dim id = Server.Md5Hex(img).Substring(0, 7)
        ' The reply holds only the success flag, the status and the id, whereas imgur's own reply
        ' also carries the image's link and other fields.
        Return New Resp(200, "text/xml; charset=utf-8", $"<?xml version=""1.0"" encoding=""utf-8""?>{vbLf}<data type=""array"" success=""1"" status=""200""><id>{id}</id></data>", "imgur image " & id & " (" & img.Length & " bytes" & If(form.ContainsKey("title"), ", title " & form("title"), "") & ")")
    End Function
End Module
