Imports System.ComponentModel
Imports System.Collections.Specialized
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows.Forms
Imports System.Security.Permissions
Imports System.Drawing
Imports System.Windows
Imports System.IO.Compression

''' <summary>
''' Main window of the client: it hosts the web page in WebBrowser1 and also reads arena card
''' choices from game screenshots, turns the game's output log into gzip replay files, uploads those
''' files, and takes screenshots for upload to imgur. Results go into the page through element
''' attributes and InvokeScript. The page calls back into the public methods of this form. The
''' class-level PermissionSet attribute demands full trust from every caller of the class's members.
''' </summary>
<PermissionSet(SecurityAction.Demand, Name:="FullTrust")> _
<System.Runtime.InteropServices.ComVisibleAttribute(True)> _
Public Class Form1
    ''' <summary>
    ''' th, th2 and th3 each hold the BackgroundWorker for one card slot. Button3_Click and cardscan
    ''' replace all three with new workers on every scan. Replacing a field only drops the reference
    ''' to the old worker; it does not stop a worker that is still running.
    ''' </summary>
    Dim th As BackgroundWorker
    Dim th2 As BackgroundWorker
    Dim th3 As BackgroundWorker
    ''' <summary>
    ''' th4 runs th_recordreplay. Timer4_Tick disables Timer4 before it starts the worker, and
    ''' updatet4 turns the timer back on when a pass reaches the end of the method, so passes over
    ''' the log never overlap.
    ''' </summary>
    Dim th4 As BackgroundWorker

    ''' <summary>
    ''' Lets a worker thread ask the UI thread to run updatecontrol through Invoke. updatet4 reuses
    ''' the same delegate type: Visual Basic's relaxed delegate binding lets a parameterless Sub
    ''' bind to it, and the two arguments passed are then discarded.
    ''' </summary>
    Private Delegate Sub UpdateControlDelegate(ByVal control As Control, ByVal message As String)

    Private Declare Function GetKeyPress Lib "user32" _
    Alias "GetAsyncKeyState" (ByVal key As Integer) As Integer

    Friend Declare Auto Function FindWindow Lib "user32" Alias "FindWindow" (<MarshalAs(UnmanagedType.LPTStr)> ByVal className As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal caption As String) As IntPtr

    ''' <summary>
    ''' Load passes this feature number and the process-scope flag to CoInternetSetFeatureEnabled.
    ''' The change therefore applies only to the embedded browser in this process, not to other
    ''' browsers on the machine.
    ''' </summary>
    Private Const DISABLE_SOUNDS As Integer = 21
    Private Const SET_FEATURE_ON_PROCESS As Integer = 2

    ''' <summary>
    ''' Returns an HRESULT, which Load ignores. If the call fails, the browser simply keeps its
    ''' default behaviour and startup goes on.
    ''' </summary>
    <DllImport("urlmon.dll")> _
    Public Shared Function CoInternetSetFeatureEnabled(ByVal FeatureEntry As Integer, <MarshalAs(UnmanagedType.U4)> ByVal dwFlags As Integer, ByVal fEnable As Boolean) As Integer : End Function

    ''' <summary>
    ''' WndProc compares each incoming message against this value to detect the F2 hotkey that Load
    ''' registers.
    ''' </summary>
    Public Const WM_HOTKEY As Integer = &H312
    Public Const VK_LBUTTON As Long = &H1

    ''' <summary>
    ''' Load registers id 100 with modifier mask 0 and key F2 on this window's handle, and
    ''' FormClosing unregisters the same id. The return value is ignored: if another program already
    ''' holds F2, no WM_HOTKEY arrives, and scanning can only be started from Button3 or from the
    ''' page.
    ''' </summary>
    <DllImport("User32.dll")> _
    Public Shared Function RegisterHotKey(ByVal hwnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer : End Function

    <DllImport("User32.dll")> _
    Public Shared Function UnregisterHotKey(ByVal hwnd As IntPtr, ByVal id As Integer) As Integer : End Function

    ''' <summary>
    ''' GetCursorPos writes screen coordinates into the POINTAPI passed by reference. ScreenToClient
    ''' then rewrites them in place relative to the given window. That is why the structure must
    ''' keep the two-Integer layout of the Win32 POINT.
    ''' </summary>
    Public Declare Function GetCursorPos Lib "user32" (ByRef lpPoint As POINTAPI) As Integer
    Public Declare Function ScreenToClient Lib "user32" (ByVal hwnd As Integer, ByRef lpPoint As POINTAPI) As Integer
    ''' <summary>
    ''' Returns a non-zero Short when the key is down now or was pressed since the previous query.
    ''' Timer2_Tick and Timer3_Tick only compare the result against 0, so either bit counts as
    ''' pressed.
    ''' </summary>
    Public Declare Function GetAsyncKeyState Lib "user32.dll" (ByVal nVirtKey As System.Windows.Forms.Keys) As Short

    ''' <summary>
    ''' Worker for card slot 1. It crops one region out of hsimage and template-matches every card
    ''' bitmap from _cards against it. It keeps each card's best similarity and writes the key of
    ''' the overall winner into card1, with the card's display name in Label1. All three slot
    ''' workers then funnel into updatecontrol and webupdate, which push the three keys to the page
    ''' once all of them are filled.
    ''' </summary>
    Private Sub th_scancard1()
        Dim cards As New Dictionary(Of String, Double)
        ' AForge only returns matches at or above this threshold. A card whose best spot scores
        ' 0.87 adds no entry at all, and if every card falls below 0.875 the slot becomes
        ' "default-grey".
        Dim similarity As Double = 0.875
        Dim tm As New AForge.Imaging.ExhaustiveTemplateMatching(similarity)
        Dim m As AForge.Imaging.TemplateMatch()
        Dim card As Bitmap
        Dim img As Bitmap
        Dim ms As New Stopwatch

        ms.Start()

        ' The three slot workers make this same call and differ only in the source field and the
        ' third number: 175, 373 and 571, each 198 more than the one before. The crop is taken
        ' after img_shrink, so it depends on the shrunk size of the capture.
        img = copypart(hsimage, 40, 40, 175, 190, 0)

        ' The resource name is "card_" followed by the key, so every key in _cards needs a bitmap
        ' resource of that name. If ProcessImage throws, the BackgroundWorker keeps the exception
        ' for RunWorkerCompleted, which has no handler here. In that case card1 stays empty and
        ' webupdate never pushes the slots.
        For Each cardnum In _cards
            card = My.Resources.ResourceManager.GetObject("card_" & cardnum.Key)

            m = tm.ProcessImage(img, card)

            ' AForge returns matches sorted with the highest similarity first, so m(0) is this
            ' template's best spot. Keys come from _cards, so each one is added at most once.
            If m.Length > 0 Then cards.Add(cardnum.Key, m(0).Similarity)
        Next

        If cards.Count > 0 Then
            ' Aggregate walks the pairs and keeps the running best. The strict > keeps the earlier
            ' pair on a tie. Example: {A:0.90, B:0.93, C:0.93} gives B, because C only equals the
            ' best so far and does not beat it.
            Dim sel = cards.Aggregate(Function(agg, [next]) If([next].Value > agg.Value, [next], agg))
            ' card1 is assigned before updatecontrol marshals to the UI thread, so webupdate there
            ' already sees this slot as filled.
            card1 = sel.key
            updatecontrol(Label1, _cards(sel.key))
        Else
            ' This value is not empty, so webupdate still counts the slot as done. prescan,
            ' Button3_Click and webupdatefailed treat "default-grey" as a slot without a card.
            card1 = "default-grey"
            updatecontrol(Label1, "Unknown")
        End If

        ' The elapsed time only goes to the debug output; nothing else reads it.
        ms.Stop()
        Debug.Print(ms.ElapsedMilliseconds)

    End Sub

    ''' <summary>
    ''' Slot 2 worker: the same steps as th_scancard1, but it reads hsimageb and writes card2 and
    ''' Label2.
    ''' </summary>
    Private Sub th_scancard2()
        Dim cards As New Dictionary(Of String, Double)
        Dim similarity As Double = 0.875
        Dim tm As New AForge.Imaging.ExhaustiveTemplateMatching(similarity)
        Dim m As AForge.Imaging.TemplateMatch()
        Dim card As Bitmap
        Dim img As Bitmap
        Dim ms As New Stopwatch

        ms.Start()

        ' Offset 373, which sits 198 to the right of slot 1's 175.
        img = copypart(hsimageb, 40, 40, 373, 190, 0)

        For Each cardnum In _cards
            card = My.Resources.ResourceManager.GetObject("card_" & cardnum.Key)
            m = tm.ProcessImage(img, card)

            ' Keeps only the top match per card, as in slot 1.
            If m.Length > 0 Then cards.Add(cardnum.Key, m(0).Similarity)
        Next

        If cards.Count > 0 Then
            ' Strict > again, so on a tie the card met first in _cards wins.
            Dim sel = cards.Aggregate(Function(agg, [next]) If([next].Value > agg.Value, [next], agg))
            ' Setting card2 before updatecontrol is what lets webupdate see this slot as done.
            card2 = sel.key
            updatecontrol(Label2, _cards(sel.key))
        Else
            ' Falls back to the same "default-grey" marker, so the slot still counts as filled.
            card2 = "default-grey"
            updatecontrol(Label2, "Unknown")
        End If

        ms.Stop()

    End Sub

    ''' <summary>
    ''' Slot 3 worker: the same steps as th_scancard1, reading hsimagec and writing card3 and
    ''' Label3.
    ''' </summary>
    Private Sub th_scancard3()
        Dim cards As New Dictionary(Of String, Double)
        Dim similarity As Double = 0.875
        Dim tm As New AForge.Imaging.ExhaustiveTemplateMatching(similarity)
        Dim m As AForge.Imaging.TemplateMatch()
        Dim card As Bitmap
        Dim img As Bitmap
        Dim ms As New Stopwatch

        ms.Start()

        ' Offset 571, 198 past slot 2's offset.
        img = copypart(hsimagec, 40, 40, 571, 190, 0)

        For Each cardnum In _cards
            card = My.Resources.ResourceManager.GetObject("card_" & cardnum.Key)

            m = tm.ProcessImage(img, card)

            If m.Length > 0 Then cards.Add(cardnum.Key, m(0).Similarity)
        Next

        If cards.Count > 0 Then
            Dim sel = cards.Aggregate(Function(agg, [next]) If([next].Value > agg.Value, [next], agg))
            ' card3 is written before the UI update, like the other two slots.
            card3 = sel.key
            updatecontrol(Label3, _cards(sel.key))
        Else
            card3 = "default-grey"
            updatecontrol(Label3, "Unknown")
        End If

        ms.Stop()
        Debug.Print(ms.ElapsedMilliseconds)

    End Sub

    ''' <summary>
    ''' One pass over the game's output log, run on th4. If the most recent game in the log has
    ''' finished, it pulls out that game's text, names it by a hash of its first turn value, and
    ''' skips the game if a file of that name already exists in any replay folder. Otherwise it
    ''' strips the "Filename:" lines and stores the rest as a gzip file: in replay\recorded when an
    ''' upload key is set, otherwise in replay\guest. Timer5_Tick later uploads from
    ''' replay\recorded.
    ''' </summary>
    Private Sub th_recordreplay()
        Dim fstream As IO.FileStream
        Dim streamReader As IO.StreamReader
        Dim log_m As String

        Dim start_pos As Integer
        Dim start_end As Integer
        Dim hash As String
        Dim filename As String


        Try

            ' FileShare.ReadWrite allows the file to be opened while the game still holds it open
            ' for writing. The folder comes from My.Settings.folder, which changefolder checks and
            ' stores.
            fstream = New FileStream(My.Settings.folder & "\Hearthstone_Data\output_log.txt", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

            ' The Using closes the file stream on every way out, including the early Return and
            ' exceptions caught below.
            Using fstream
                streamReader = New StreamReader(fstream)
                log_m = streamReader.ReadToEnd

                ' Both searches take the last occurrence, so only the newest game start and the
                ' newest game-over marker are compared.
                start_pos = log_m.LastIndexOf("[Power] GameState.DebugPrintPower() - CREATE_GAME")
                start_end = log_m.LastIndexOf("tag=STEP value=FINAL_GAMEOVER")

                ' Goes on only when the newest game-over lies after the newest game start.
                ' Example: a start at 1000 and a game-over at 5000 pass. If another game then
                ' starts at 6000, 5000 > 6000 fails until that game ends. With neither marker
                ' present, -1 > -1 is false.
                If start_end > start_pos Then
                    ' The slice runs from the game start to the end of the log, so anything
                    ' written after the game-over is kept too.
                    Dim game As String = log_m.Substring(start_pos)
                    Dim output As String = ""
                    Dim time As Double

                    ' Any occurrence past the first character drops this game for this pass. The
                    ' Return leaves the method without reaching updatet4.
                    If game.IndexOf(" lo=0]") > 0 Then
                        Return
                    End If

                    ' Both markers must appear somewhere in the slice. This is a plain
                    ' non-short-circuit And of two Boolean tests.
                    If game.IndexOf("tag=TURN_START") > -1 And game.IndexOf("local=True") > -1 Then

                        ' Takes the 50 characters after the "value=" that follows the first
                        ' TURN_START tag, and Val reads the leading number from them. Example:
                        ' "value=12345 entity=..." gives 12345. If fewer than 50 characters
                        ' remain, Substring throws and the Catch handles it.
                        time = Val(game.Substring(game.IndexOf("value=", game.IndexOf("tag=TURN_START")) + "value=".Length, 50))

                        ' Val yields 0 when no digits follow, and such a game is not stored.
                        If time > 0 Then


                            ' The same first-turn value always gives the same name. This is what
                            ' lets the existence check below skip a game that an earlier Timer4
                            ' pass already stored or moved.
                            hash = MD5StringHash(CStr(time))
                            filename = hash & ".txt"
                            ' All five folders are checked. A file moved on by Timer5_Tick into
                            ' uploaded or failed still counts as handled, and so does one kept in
                            ' guest.
                            If Not File.Exists(My.Application.Info.DirectoryPath & "\replay\" & hash & ".gz") And _
                                Not File.Exists(My.Application.Info.DirectoryPath & "\replay\uploaded\" & hash & ".gz") And _
                                Not File.Exists(My.Application.Info.DirectoryPath & "\replay\guest\" & hash & ".gz") And _
                                Not File.Exists(My.Application.Info.DirectoryPath & "\replay\recorded\" & hash & ".gz") And _
                                Not File.Exists(My.Application.Info.DirectoryPath & "\replay\failed\" & hash & ".gz") Then

                                ' Tells the user through the tray icon that compression is
                                ' starting; the matching "done" balloon follows once the files are
                                ' written.
                                NotifyIcon1.BalloonTipText = "Preparing replay..."
                                NotifyIcon1.ShowBalloonTip(5000)

                                Dim s_timer As New Stopwatch
                                s_timer.Start()
                                ' Splits on CR LF and rebuilds the text without any line that
                                ' contains "Filename:". Each kept line gets its line break back.
                                For Each ln As String In game.Split(New String() {vbNewLine}, StringSplitOptions.None)
                                    If ln.IndexOf("Filename:") = -1 Then output = output & ln & vbNewLine
                                Next
                                s_timer.Stop()
                                Debug.Print(s_timer.ElapsedMilliseconds & "ms")

                                game = output
                                output = ""
                                ' An empty upload key sends the game to replay\guest, which
                                ' Timer5_Tick never uploads. A non-empty key sends it to
                                ' replay\recorded, which Timer5_Tick uploads from.
                                If Not My.Settings.uploadkey = "" Then
                                    'server
                                    File.WriteAllText(My.Application.Info.DirectoryPath & "\replay\recorded\" & hash & ".txt", game)
                                    Dim finput As FileStream
                                    finput = New FileStream(My.Application.Info.DirectoryPath & "\replay\recorded\" & hash & ".txt", FileMode.Open)
                                    Dim info As New FileInfo(My.Application.Info.DirectoryPath & "\replay\recorded\" & hash & ".txt")
                                    Dim foutput As FileStream
                                    foutput = File.Create(My.Application.Info.DirectoryPath & "\replay\recorded\" & hash & ".gz")
                                    Using foutput
                                        ' The GZipStream is disposed before the file stream it
                                        ' wraps. Disposing it writes the final compressed block,
                                        ' so this nesting order is needed for a complete archive.
                                        Using gzipStream As New GZipStream(foutput, CompressionMode.Compress)
                                            finput.CopyTo(gzipStream)
                                            ' Debug output only: the text file's name and size,
                                            ' and the archive size read before the final block is
                                            ' flushed.
                                            Debug.Write(info.Name & " " & info.Length.ToString & " " & foutput.Length.ToString)
                                        End Using
                                    End Using
                                    ' The input stream has to be closed before File.Delete,
                                    ' because deleting a file that is still open fails.
                                    finput.Close()
                                    File.Delete(My.Application.Info.DirectoryPath & "\replay\recorded\" & hash & ".txt")
                                    ' Clears the text copy once it is on disk and compressed.
                                    game = ""
                                Else
                                    'guest
                                    File.WriteAllText(My.Application.Info.DirectoryPath & "\replay\guest\" & hash & ".txt", game)
                                    Dim finput As FileStream
                                    finput = New FileStream(My.Application.Info.DirectoryPath & "\replay\guest\" & hash & ".txt", FileMode.Open)
                                    Dim info As New FileInfo(My.Application.Info.DirectoryPath & "\replay\guest\" & hash & ".txt")
                                    Dim foutput As FileStream
                                    foutput = File.Create(My.Application.Info.DirectoryPath & "\replay\guest\" & hash & ".gz")
                                    Using foutput
                                        ' Same nesting as the recorded branch, so the gzip stream
                                        ' is flushed before its file closes.
                                        Using gzipStream As New GZipStream(foutput, CompressionMode.Compress)
                                            finput.CopyTo(gzipStream)
                                            Debug.Write(info.Name & " " & info.Length.ToString & " " & foutput.Length.ToString)
                                        End Using
                                    End Using
                                    finput.Close()
                                    ' The plain text file is removed once its archive is complete.
                                    File.Delete(My.Application.Info.DirectoryPath & "\replay\guest\" & hash & ".txt")
                                    game = ""
                                End If
                                ' Signals through the tray icon that the archive is finished.
                                NotifyIcon1.BalloonTipText = "Preparing done..."
                                NotifyIcon1.ShowBalloonTip(5000)
                            End If
                        End If

                    End If
                End If


            End Using

        Catch ex As Exception
            ' An archive cut short by a failed write is removed, so the game is prepared again.
            If hash <> "" Then
                ' File.Delete does not throw for a missing file, so both folders can be cleared
                ' without checking which one was written. hash is only set after a game passes the
                ' early checks. An unset String compares equal to "" in Visual Basic, so earlier
                ' failures skip these deletes.
                File.Delete(My.Application.Info.DirectoryPath & "\replay\recorded\" & hash & ".gz")
                File.Delete(My.Application.Info.DirectoryPath & "\replay\guest\" & hash & ".gz")
            End If
        Finally
        End Try
        ' Turns Timer4 back on from the UI thread, so the log is checked again on the timer's next
        ' tick.
        updatet4()
    End Sub

    ''' <summary>
    ''' Manual scan button. It is the same flow as prescan plus cardscan, except it captures the
    ''' window once per slot and asks Yes/No/Cancel itself.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Stays disabled until updatecontrol runs for a finished slot or one of the failure
        ' branches below turns it back on.
        Button3.Enabled = False
        ' Emptying all three slots makes webupdate wait until every worker of this scan has
        ' reported.
        card1 = ""
        card2 = ""
        card3 = ""

        ' In Visual Basic, And binds tighter than Or, so this reads as slot1-has-card Or
        ' slot2-has-card Or slot3-has-card. A slot has a card when its page value is neither ""
        ' nor "default-grey".
        If Not WebBrowser1.Document.GetElementById("card1").GetAttribute("value") = "" And Not WebBrowser1.Document.GetElementById("card1").GetAttribute("value") = "default-grey" Or _
            Not WebBrowser1.Document.GetElementById("card2").GetAttribute("value") = "" And Not WebBrowser1.Document.GetElementById("card2").GetAttribute("value") = "default-grey" Or _
            Not WebBrowser1.Document.GetElementById("card3").GetAttribute("value") = "" And Not WebBrowser1.Document.GetElementById("card3").GetAttribute("value") = "default-grey" Then

            ' Only Yes continues. No and Cancel both re-enable the button and return.
            Dim result As DialogResult = MessageBox.Show("Are you sure ? There are already cards selected.", "ValdaTor", MessageBoxButtons.YesNoCancel)
            If result = DialogResult.Cancel Then
                Button3.Enabled = True
                Return
            ElseIf result = DialogResult.No Then
                Button3.Enabled = True
                Return
            ElseIf result = DialogResult.Yes Then
            End If
        End If

        Try
            ' A handle of 0 means the game window was not found.
            Dim handle = CInt(getHShandle())

            If Not handle = 0 Then
                Dim scrnCap As New ScreenShot.ScreenCapture
                ' Captures three times, one result per slot field, so each worker gets its own
                ' result from CaptureWindow.
                hsimage = scrnCap.CaptureWindow(handle)
                hsimageb = scrnCap.CaptureWindow(handle)
                hsimagec = scrnCap.CaptureWindow(handle)

                ' Both sides must be strictly larger. 1024x768 passes; 800x600, a minimized window
                ' or a tiny capture goes to the message.
                If hsimage.Width > 800 And hsimage.Height > 600 Then

                    ' Shrinking happens before the workers crop, so their fixed crop offsets apply
                    ' to the shrunk image.
                    hsimage = img_shrink(hsimage, 0)
                    hsimageb = img_shrink(hsimageb, 0)
                    hsimagec = img_shrink(hsimagec, 0)

                    ' Each slot gets a new worker wired to its scanner. A new worker is never
                    ' busy, so it always starts.
                    th = New BackgroundWorker
                    AddHandler th.DoWork, AddressOf th_scancard1
                    If th.IsBusy Then th.CancelAsync()
                    th.RunWorkerAsync()
                    th2 = New BackgroundWorker
                    AddHandler th2.DoWork, AddressOf th_scancard2
                    If th2.IsBusy Then th2.CancelAsync()
                    th2.RunWorkerAsync()
                    th3 = New BackgroundWorker
                    AddHandler th3.DoWork, AddressOf th_scancard3
                    If th3.IsBusy Then th3.CancelAsync()
                    th3.RunWorkerAsync()
                Else
                    ' Capture too small: the button is turned back on because no worker will run.
                    MsgBox("Hearthstone is minimized or fullscreen")
                    Button3.Enabled = True
                End If
            Else
                MsgBox("Couldn't find Hearthstone window")
                Button3.Enabled = True
            End If
        Catch ex As Exception
            ' Any exception in this handler shows its full text in ErrorBox.
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Runs three times per scan, once for each finished slot. Off the UI thread it re-invokes
    ''' itself through Invoke with the same arguments. On the UI thread it sets the label,
    ''' re-enables Button3 and tries webupdate. Exceptions are swallowed, so a failed page update
    ''' leaves no message.
    ''' </summary>
    Private Sub updatecontrol(ByVal control As Control, ByVal text As String)
        Try
            If InvokeRequired Then

                Invoke(New UpdateControlDelegate(AddressOf updatecontrol), New Object() {control, text})
            Else
                control.Text = text
                ' Re-enabled after the first slot reports, even though the other workers may still
                ' be running.
                Button3.Enabled = True
                ' Called every time; webupdate itself returns early until the last of the three
                ' slots is filled.
                webupdate()
            End If
        Catch ex As Exception
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Writes the three card keys into the page's card1 to card3 elements and calls the page's own
    ''' webupdate script function. It then clears scanrunning so the F2 hotkey can start another
    ''' scan.
    ''' </summary>
    Private Sub webupdate()
        ' Example: after slot 1 reports, card2 and card3 are still "", so nothing happens. Only
        ' the third report gets past this check.
        If card1 = "" Or card2 = "" Or card3 = "" Then Return
        WebBrowser1.Document.GetElementById("card1").SetAttribute("value", card1)
        WebBrowser1.Document.GetElementById("card2").SetAttribute("value", card2)
        WebBrowser1.Document.GetElementById("card3").SetAttribute("value", card3)
        ' The page script reads the values just written, so the attributes must be set before this
        ' call.
        WebBrowser1.Document.InvokeScript("webupdate")
        scanrunning = False
    End Sub

    ''' <summary>
    ''' Re-enables Timer4 on the UI thread. The two Nothing arguments only fill the delegate's
    ''' parameters.
    ''' </summary>
    Private Sub updatet4()
        Try
            If InvokeRequired Then
                Invoke(New UpdateControlDelegate(AddressOf updatet4), New Object() {Nothing, Nothing})

            Else
                Timer4.Enabled = True
            End If
        Catch ex As Exception
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Public so the page script can set the form height through the scripting object.
    ''' </summary>
    Public Sub resizeform(ByVal size As Integer)
        Me.Height = size
    End Sub

    ''' <summary>
    ''' Entry from the F2 hotkey, which has already set scanrunning. If the page already shows a
    ''' real card, the user must confirm. Cancelling clears scanrunning so the next F2 press works
    ''' again.
    ''' </summary>
    Public Sub prescan()
        Try

            ' Same And-before-Or grouping as in Button3_Click: any slot holding a value other than
            ' "" or "default-grey" triggers the question.
            If Not WebBrowser1.Document.GetElementById("card1").GetAttribute("value") = "" And Not WebBrowser1.Document.GetElementById("card1").GetAttribute("value") = "default-grey" Or _
                Not WebBrowser1.Document.GetElementById("card2").GetAttribute("value") = "" And Not WebBrowser1.Document.GetElementById("card2").GetAttribute("value") = "default-grey" Or _
                Not WebBrowser1.Document.GetElementById("card3").GetAttribute("value") = "" And Not WebBrowser1.Document.GetElementById("card3").GetAttribute("value") = "default-grey" Then

                Dim def As MsgBoxResult
                def = MsgBox("Are you sure ? There are already cards selected.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Valdator")
                If def = MsgBoxResult.Ok Then
                    cardscan()
                Else
                    scanrunning = False
                    Return
                End If
            Else
                cardscan()
            End If
        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        End Try

    End Sub

    ''' <summary>
    ''' Hotkey and page scan. It captures the game window once, checks its size, asks the page to
    ''' show its waiting state, shrinks the image and starts one worker per slot. Results come back
    ''' through updatecontrol and webupdate, which also clears scanrunning. The failure branches
    ''' clear it here.
    ''' </summary>
    Public Sub cardscan()


        ' Cleared slots are what make webupdate wait for all three new results.
        card1 = ""
        card2 = ""
        card3 = ""

        Try
            Dim handle = CInt(getHShandle())

            If Not handle = 0 Then

                ' The alternative capture setting uses TakeScreenshot. The default path captures
                ' the game window by its handle.
                If My.Settings.options_alternative_capture Then

                    hsimage = TakeScreenshot()

                    ' All three slot fields refer to the same captured bitmap at this point. Each
                    ' is then reassigned from its own img_shrink call.
                    hsimageb = hsimage
                    hsimagec = hsimage

                Else
                    Dim scrnCap As New ScreenShot.ScreenCapture
                    hsimage = scrnCap.CaptureWindow(handle)
                    hsimageb = hsimage
                    hsimagec = hsimage
                End If

                ' Strictly larger than 800x600 on both sides, as in Button3_Click.
                If hsimage.Width > 800 And hsimage.Height > 600 Then


                    ' The page's startwait function runs before the workers start, so its waiting
                    ' state is up before any result arrives.
                    WebBrowser1.Document.InvokeScript("startwait")

                    hsimage = img_shrink(hsimage, 0)
                    hsimageb = img_shrink(hsimageb, 0)
                    hsimagec = img_shrink(hsimagec, 0)

                    ' Same worker set-up as Button3_Click; each scanner reads only its own image
                    ' field.
                    th = New BackgroundWorker
                    AddHandler th.DoWork, AddressOf th_scancard1
                    If th.IsBusy Then th.CancelAsync()
                    th.RunWorkerAsync()
                    th2 = New BackgroundWorker
                    AddHandler th2.DoWork, AddressOf th_scancard2
                    If th2.IsBusy Then th2.CancelAsync()
                    th2.RunWorkerAsync()
                    th3 = New BackgroundWorker
                    AddHandler th3.DoWork, AddressOf th_scancard3
                    If th3.IsBusy Then th3.CancelAsync()
                    th3.RunWorkerAsync()

                Else
                    ' Clearing scanrunning here lets F2 start a new scan once the window is
                    ' usable.
                    MsgBox("Hearthstone is minimized or fullscreen")
                    scanrunning = False
                    Button3.Enabled = True
                End If

                ' Forces a collection after the previous capture bitmaps have been replaced.
                GC.Collect()

            Else
                ' A 0 handle also resets scanrunning and the button, so the user can try again.
                MsgBox("Couldn't find Hearthstone window")
                scanrunning = False
                Button3.Enabled = True
            End If

        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Public for the page script. After an OK confirmation it navigates the browser to the client
    ''' page with a reset flag.
    ''' </summary>
    Public Sub deckreset()
        Try
            Dim def As MsgBoxResult
            def = MsgBox("Are you sure ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Valdator")
            If def = MsgBoxResult.Ok Then
            Else
                Return
            End If
            ' When the new page loads, WebBrowser1_DocumentCompleted runs again and re-reads the
            ' uploadkey and clientid elements.
            WebBrowser1.Navigate("http://www.valdator.example/clientv3.php?reset=1")

        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Public so the page can open Form2 on request.
    ''' </summary>
    Public Sub deckpopout()
        Form2.Show()
    End Sub

    ''' <summary>
    ''' Lets the user pick the game folder. The choice is accepted only if it holds the game
    ''' executable and its data folder. Accepting saves the path and turns on drawtracking. Any
    ''' refusal clears the path, shows "-" in the page and turns drawtracking off.
    ''' </summary>
    Public Sub changefolder()

        While True
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' Both checks are required. The log read in th_recordreplay is found under the
                ' data folder checked here.
                If File.Exists(FolderBrowserDialog1.SelectedPath & "\Hearthstone.exe") And Directory.Exists(FolderBrowserDialog1.SelectedPath & "\Hearthstone_Data") Then
                    WebBrowser1.Document.GetElementById("options_folder").InnerHtml = FolderBrowserDialog1.SelectedPath
                    My.Settings.folder = FolderBrowserDialog1.SelectedPath
                    My.Settings.Save()
                    ' drawtracking gates the replay counters in Timer1_Tick and the work done in
                    ' Timer4_Tick and Timer5_Tick.
                    drawtracking = True
                Else

                    ' Yes reopens the folder dialog through Continue While. No and Cancel clear
                    ' the stored folder.
                    If MsgBox("Doesn't look like it's your Hearthstone folder. Do you want to try again ?", MsgBoxStyle.YesNoCancel) = vbYes Then
                        Continue While
                    Else
                        drawtracking = False
                        My.Settings.folder = ""
                        My.Settings.Save()
                        WebBrowser1.Document.GetElementById("options_folder").InnerHtml = "-"
                    End If
                End If
            Else
                drawtracking = False
                My.Settings.folder = ""
                My.Settings.Save()
                WebBrowser1.Document.GetElementById("options_folder").InnerHtml = "-"

            End If
            ' Without Continue, the loop runs exactly once.
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Called by the page when an import fails. It lists the display names of the slots that hold a
    ''' card and shows them in Dialog4.
    ''' </summary>
    Public Sub webupdatefailed()
        d4msg = "Import failed! At least 1 card doesn't belong to this class. Cards: "
        ' Slots marked "default-grey" are left out. Each other slot's key is turned into its
        ' display name through _cards.
        If Not card1 = "default-grey" Then d4msg = d4msg & _cards(card1) & " "
        If Not card2 = "default-grey" Then d4msg = d4msg & _cards(card2) & " "
        If Not card3 = "default-grey" Then d4msg = d4msg & _cards(card3) & " "
        Dialog4.Label1.Text = d4msg
        Dialog4.ShowDialog()
    End Sub

    ''' <summary>
    ''' Called by the page with a saved link code. An empty code does nothing. Otherwise the code
    ''' goes into Form2's text box and the share page opens in the default browser.
    ''' </summary>
    Public Sub clientsaved(ByVal link As String)
        Try
            If Not link = "" Then
                Form2.TextBox1.Text = link
                System.Diagnostics.Process.Start("http://www.valdator.example/s/" & link)
            End If
        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Releases hotkey id 100, the same id Load registered, before the window handle goes away.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        UnregisterHotKey(Me.Handle, 100)
    End Sub


    ''' <summary>
    ''' Startup, in order: replay settings check, title version, one warm-up template match, F2
    ''' hotkey registration, filling _cards and _hashes, browser set-up and first navigation, replay
    ''' folder creation, and enabling Timer4 and Timer5. Any exception jumps straight to ErrorBox
    ''' and skips every later step.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' Either replay option needs the game folder. If the folder is empty, setHSfolder is
            ' asked for one before setHSconfig runs.
            If My.Settings.options_ur Or My.Settings.options_rr Then
                If My.Settings.folder = "" Then setHSfolder(False)
                setHSconfig()

            End If
            ' Appends the assembly version to the window caption. WndProc compares the caption's
            ' start, and Timer2_Tick looks up its own window by a caption that includes the
            ' version.
            Text = Text & My.Application.Info.Version.ToString


            ' Matches one card bitmap against itself and discards the result. If that resource
            ' cannot be used, the exception skips the hotkey, the card table and the browser
            ' set-up that follow.
            Dim test = New AForge.Imaging.ExhaustiveTemplateMatching(0.875).ProcessImage(My.Resources.ResourceManager.GetObject("card_0ibKApG"), My.Resources.ResourceManager.GetObject("card_0ibKApG"))

            ' Modifier mask 0 means F2 alone, with no Ctrl, Alt or Shift.
            RegisterHotKey(Me.Handle, 100, 0, Keys.F2)
            ' _cards maps each key to a card's display name. The key doubles as the "card_"
            ' resource suffix used by the slot scanners and as the value the page stores in its
            ' card elements. Dictionary.Add throws on a repeated key, which would end Load in the
            ' Catch.
            _cards.Add("0ibKApG", "Bluegill Warrior")
            _cards.Add("1a9tJoW", "Chillwind Yeti")
            _cards.Add("1K31c7I", "Headcrack")
            _cards.Add("1NzHFA5", "Mark of the Wild")
            _cards.Add("1rOy9gg", "Shadow Bolt")
            _cards.Add("1W3ZaBC", "Holy Wrath")
            _cards.Add("2kaQj6U", "Holy Light")
            _cards.Add("2kKhRBC", "Dread Corsair")
            _cards.Add("2mXnGU3", "Water Elemental")
            _cards.Add("2umbWQT", "Faceless Manipulator")
            _cards.Add("2YFulm1", "Baron Geddon")
            _cards.Add("30tSnRl", "Cult Master")
            _cards.Add("3EccxRL", "Worgen Infiltrator")
            _cards.Add("3GGTb4M", "Questing Adventurer")
            _cards.Add("3HiYOjm", "Sap")
            _cards.Add("3IfU2YO", "Assassin's Blade")
            _cards.Add("3WGTDCU", "Kor'kron Elite")
            _cards.Add("3wHrU72", "Frost Elemental")
            _cards.Add("3xC5lyW", "Mirror Image")
            _cards.Add("4btwTzC", "Edwin VanCleef")
            _cards.Add("4D6yZBz", "Leper Gnome")
            _cards.Add("4OKtIxD", "Sunfury Protector")
            _cards.Add("4qCjzfG", "Bloodmage Thalnos")
            _cards.Add("4QIGQHL", "Dark Iron Dwarf")
            _cards.Add("5dZy0YI", "Light's Justice")
            _cards.Add("5EwLwsQ", "Cruel Taskmaster")
            _cards.Add("5FMmQq1", "Gorehowl")
            _cards.Add("5gUp3UI", "The Beast")
            _cards.Add("5jr7h0b", "Execute")
            _cards.Add("5JWMp1f", "Secretkeeper")
            _cards.Add("5KqDuXa", "Abomination")
            _cards.Add("5NWx7Rk", "Gelbin Mekkatorque")
            _cards.Add("5p1ciKE", "Millhouse Manastorm")
            _cards.Add("5PeFtEQ", "Nat Pagle")
            _cards.Add("5ty510u", "Doomsayer")
            _cards.Add("5ZA2GKb", "Tracking")
            _cards.Add("6iZ25Wm", "Corruption")
            _cards.Add("6KqoLSW", "Venture Co. Mercenary")
            _cards.Add("6KTE4CL", "Novice Engineer")
            _cards.Add("6sJynyM", "Arcane Golem")
            _cards.Add("7cDTbY5", "Auchenai Soulpriest")
            _cards.Add("7kSCZM1", "Guardian of Kings")
            _cards.Add("7LSlyzz", "Gurubashi Berserker")
            _cards.Add("89EhK9O", "Tinkmaster Overspark")
            _cards.Add("8LtoiUL", "Core Hound")
            _cards.Add("8YGqnXP", "Nourish")
            _cards.Add("96TxjqW", "Amani Berserker")
            _cards.Add("97De9i8", "Bloodlust")
            _cards.Add("9DC5HQP", "Soulfire")
            _cards.Add("9FngXqi", "Scarlet Crusader")
            _cards.Add("9ixOrKA", "Ice Lance")
            _cards.Add("9lfTraB", "Ancient Brewmaster")
            _cards.Add("9LpI0bs", "Crazed Alchemist")
            _cards.Add("9Lt1sTC", "Windspeaker")
            _cards.Add("9y48IqF", "Reckless Rocketeer")
            _cards.Add("a3QSW9t", "Wild Growth")
            _cards.Add("AGMx4Gl", "Murloc Tidehunter")
            _cards.Add("AiJ7dqo", "Hellfire")
            _cards.Add("aiW7H6l", "Tundra Rhino")
            _cards.Add("ao0mH4R", "Doomguard")
            _cards.Add("AOUlFO4", "Cairne Bloodhoof")
            _cards.Add("ApBoCqb", "Claw")
            _cards.Add("awZuLNp", "Ancient of War")
            _cards.Add("AXwNgsL", "Polymorph")
            _cards.Add("AZdB94j", "Totemic Might")
            _cards.Add("b0cHPtf", "Gadgetzan Auctioneer")
            _cards.Add("B3c1T2Y", "Sword of Justice")
            _cards.Add("B8hn40b", "Sylvanas Windrunner")
            _cards.Add("bafsoG0", "Dread Infernal")
            _cards.Add("bEkLe9L", "Mass Dispel")
            _cards.Add("beSHblC", "Mindgames")
            _cards.Add("BeZO6ek", "Inner Fire")
            _cards.Add("BKPQRu8", "Mogu'shan Warden")
            _cards.Add("bnJYcG0", "Argent Protector")
            _cards.Add("bNL1N5c", "Ironforge Rifleman")
            _cards.Add("bOMbZCX", "Perdition's Blade")
            _cards.Add("bOOLY85", "Divine Favor")
            _cards.Add("buZnlSa", "Kidnapper")
            _cards.Add("bWhTwcI", "Patient Assassin")
            _cards.Add("BXSLSD6", "Ironbark Protector")
            _cards.Add("bzK2N7g", "Earth Shock")
            _cards.Add("cA7KYWG", "Holy Smite")
            _cards.Add("Cc9GSKS", "Arcane Missiles")
            _cards.Add("cDmFusM", "Inner Rage")
            _cards.Add("cepcxLW", "Flame Imp")
            _cards.Add("CfZ1JNA", "Cabal Shadow Priest")
            _cards.Add("CjKYIsu", "Acolyte of Pain")
            _cards.Add("Cl0bIsD", "Raid Leader")
            _cards.Add("Cl0NJjt", "Soul of the Forest")
            _cards.Add("cQQewMW", "Cold Blood")
            _cards.Add("CuFQyds", "Fen Creeper")
            _cards.Add("cUiDbO6", "The Black Knight")
            _cards.Add("cwtnUf4", "Mortal Strike")
            _cards.Add("CwuEHff", "Lightning Bolt")
            _cards.Add("cX2PR4S", "Youthful Brewmaster")
            _cards.Add("cya0lys", "Twisting Nether")
            _cards.Add("CYP119M", "Rampage")
            _cards.Add("cz8pzDZ", "Windfury Harpy")
            _cards.Add("d1SBkO4", "Spiteful Smith")
            _cards.Add("dEQaI19", "Ice Block")
            _cards.Add("DfZeLmx", "Mind Vision")
            _cards.Add("Dg2Flse", "Elven Archer")
            _cards.Add("DhMiIil", "Ancestral Healing")
            _cards.Add("DKInzyB", "Eaglehorn Bow")
            _cards.Add("Dn1yd3x", "Multi-Shot")
            _cards.Add("dqiQKKY", "Far Sight")
            _cards.Add("DU1slqj", "Bite")
            _cards.Add("dZNM88b", "Brawl")
            _cards.Add("e00eI9Z", "Southsea Captain")
            _cards.Add("E8gkDoX", "Ancestral Spirit")
            _cards.Add("EBqqM3q", "Frostwolf Grunt")
            _cards.Add("eF0y9GC", "Archmage Antonidas")
            _cards.Add("efCxQ26", "Dire Wolf Alpha")
            _cards.Add("EhWhDNA", "Wrath")
            _cards.Add("EIxi5W7", "Bestial Wrath")
            _cards.Add("eKhZ6YM", "Warsong Commander")
            _cards.Add("EmgMItP", "Wolfrider")
            _cards.Add("eneAHRB", "Fireball")
            _cards.Add("Eu6jX6R", "Savannah Highmane")
            _cards.Add("eUPOTuQ", "King Mukla")
            _cards.Add("EyTokp4", "Shadow Madness")
            _cards.Add("FCIbi3O", "Stampeding Kodo")
            _cards.Add("fDtBF3o", "Holy Nova")
            _cards.Add("fhKIwyQ", "Aldor Peacekeeper")
            _cards.Add("FIarsk3", "Flamestrike")
            _cards.Add("fj20Sfs", "Captain's Parrot")
            _cards.Add("fJLMkMm", "Voodoo Doctor")
            _cards.Add("FLlkLGx", "Injured Blademaster")
            _cards.Add("fMWnrlO", "Grimscale Oracle")
            _cards.Add("FSN1trP", "Twilight Drake")
            _cards.Add("fymRC4Z", "Stormwind Champion")
            _cards.Add("g1P1phP", "Wisp")
            _cards.Add("g43jmLP", "Shieldbearer")
            _cards.Add("g9ZCT5L", "Hunter's Mark")
            _cards.Add("gd3juh1", "Arcane Intellect")
            _cards.Add("gDZ8wks", "Power of the Wild")
            _cards.Add("gDZlIUl", "Shadow Word: Death")
            _cards.Add("GiriWHg", "Ysera")
            _cards.Add("Gk2mS5X", "Captain Greenskin")
            _cards.Add("Gm8gxml", "Jungle Panther")
            _cards.Add("GMCGIWX", "Savagery")
            _cards.Add("gOaxE80", "Arcane Explosion")
            _cards.Add("GQWmoxe", "Gruul")
            _cards.Add("h1GZUIM", "Whirlwind")
            _cards.Add("HBnfi32", "Thrallmar Farseer")
            _cards.Add("hDJbQ2b", "Charge")
            _cards.Add("hDuAItS", "Holy Fire")
            _cards.Add("HEHak8S", "Kill Command")
            _cards.Add("hJhE8kx", "Frothing Berserker")
            _cards.Add("HknODNl", "Frost Shock")
            _cards.Add("HlL3Zyy", "Cenarius")
            _cards.Add("HLRgJ24", "Ironbeak Owl")
            _cards.Add("hR3NiYO", "Assassinate")
            _cards.Add("hTDRms7", "Commanding Shout")
            _cards.Add("HUAfIB1", "Mark of Nature")
            _cards.Add("hwnRQFi", "Old Murk-Eye")
            _cards.Add("I6fr13w", "Sea Giant")
            _cards.Add("iA7yKEA", "Alexstrasza")
            _cards.Add("ialejFb", "Pyroblast")
            _cards.Add("ialzKZG", "Demonfire")
            _cards.Add("IbrtK4C", "Voidwalker")
            _cards.Add("Ic3WTeu", "Druid of the Claw")
            _cards.Add("ieCxJjn", "Eye for an Eye")
            _cards.Add("IlL25en", "Thoughtsteal")
            _cards.Add("ImYAj5e", "Blessed Champion")
            _cards.Add("IPRHXZ7", "Deadly Shot")
            _cards.Add("isl69MG", "Frostwolf Warlord")
            _cards.Add("ISuI1tS", "Murloc Warleader")
            _cards.Add("j06crAp", "Archmage")
            _cards.Add("J2EKLk8", "Ironfur Grizzly")
            _cards.Add("JcFjocH", "Freezing Trap")
            _cards.Add("JE6r6zk", "Nozdormu")
            _cards.Add("JgNm2j5", "Dalaran Mage")
            _cards.Add("jhq6Hhr", "Ragnaros the Firelord")
            _cards.Add("jK2S4ms", "Blessing of Might")
            _cards.Add("jmrsE0F", "Kobold Geomancer")
            _cards.Add("JTwspQG", "Divine Spirit")
            _cards.Add("jWU4UrI", "Murloc Tidecaller")
            _cards.Add("jWz9J7j", "Priestess of Elune")
            _cards.Add("JzpLHXa", "Mind Control Tech")
            _cards.Add("K00ltpn", "River Crocolisk")
            _cards.Add("k1Ib9ft", "Elite Tauren Chieftain")
            _cards.Add("k1RPZH7", "Naturalize")
            _cards.Add("k3xNm04", "Void Terror")
            _cards.Add("kckP3Qn", "Hogger")
            _cards.Add("kIPttrS", "Coldlight Seer")
            _cards.Add("kKlT1RA", "Angry Chicken")
            _cards.Add("kRQXEcQ", "Heroic Strike")
            _cards.Add("ktkTqPR", "Demolisher")
            _cards.Add("kwB46js", "Hex")
            _cards.Add("KYHCYjI", "Circle of Healing")
            _cards.Add("L3xkohE", "Ancient Mage")
            _cards.Add("l7AOfWI", "Blood Imp")
            _cards.Add("lAhAnFR", "Mana Wyrm")
            _cards.Add("LfFinXh", "Stranglethorn Tiger")
            _cards.Add("lGpRri9", "Mana Tide Totem")
            _cards.Add("LjOwclT", "Blessing of Wisdom")
            _cards.Add("lMdKRK4", "Dragonling Mechanic")
            _cards.Add("LpckQ4b", "Repentance")
            _cards.Add("lTkbIyY", "Onyxia")
            _cards.Add("ltsdC1g", "Counterspell")
            _cards.Add("LwXkuLN", "King Krush")
            _cards.Add("LZeWCqb", "Emperor Cobra")
            _cards.Add("Mb4L96t", "Harrison Jones")
            _cards.Add("mL5zhbc", "Deadly Poison")
            _cards.Add("mNTJIuU", "Lava Burst")
            _cards.Add("MoEuKD0", "Violet Teacher")
            _cards.Add("MOluhiu", "Gladiator's Longbow")
            _cards.Add("mu5fak0", "Bloodsail Raider")
            _cards.Add("MWnfpHB", "Siphon Soul")
            _cards.Add("MyjZhsA", "Silver Hand Knight")
            _cards.Add("MZ2RQIc", "Pit Lord")
            _cards.Add("N2Lo2BD", "Al'Akir the Windlord")
            _cards.Add("N74nXAl", "Lightwarden")
            _cards.Add("NfKKaRi", "Northshire Cleric")
            _cards.Add("nFO0PzD", "Ice Barrier")
            _cards.Add("NgEhlFf", "Keeper of the Grove")
            _cards.Add("NguhUWt", "Hand of Protection")
            _cards.Add("NOFpNUF", "Harvest Golem")
            _cards.Add("NPPA27g", "Mind Control")
            _cards.Add("Nqgzxax", "Hungry Crab")
            _cards.Add("NtZA26r", "Murloc Raider")
            _cards.Add("o05zlSi", "Preparation")
            _cards.Add("o2mDq08", "Spellbender")
            _cards.Add("o38sXwr", "Fan of Knives")
            _cards.Add("O9PRGFk", "Fire Elemental")
            _cards.Add("oA7Ae2Q", "Mountain Giant")
            _cards.Add("OAJWqKp", "Backstab")
            _cards.Add("Odaligh", "Spellbreaker")
            _cards.Add("ogGWTIn", "Starfire")
            _cards.Add("OHh0qhT", "Shadowstep")
            _cards.Add("oLszYm0", "Ethereal Arcanist")
            _cards.Add("otayiPz", "Lay on Hands")
            _cards.Add("oTJkFWC", "Flare")
            _cards.Add("Ou01HQr", "Timber Wolf")
            _cards.Add("OWAXNsB", "Lightning Storm")
            _cards.Add("owrKDje", "Leeroy Jenkins")
            _cards.Add("OZU77TS", "Shadowform")
            _cards.Add("p5fHLYK", "Feral Spirit")
            _cards.Add("pbel0R6", "Shattered Sun Cleric")
            _cards.Add("PEdEpKN", "Battle Rage")
            _cards.Add("pgJMCHp", "Scavenging Hyena")
            _cards.Add("PJbHaoY", "Raging Worgen")
            _cards.Add("pKemMa9", "Unbound Elemental")
            _cards.Add("PL8HCs6", "Mirror Entity")
            _cards.Add("plUeut8", "Shield Slam")
            _cards.Add("PMBlGQt", "Blessing of Kings")
            _cards.Add("PQdYXlL", "Sense Demons")
            _cards.Add("Pwz01AG", "Sinister Strike")
            _cards.Add("Px578km", "Defender of Argus")
            _cards.Add("pXLYhrc", "Doomhammer")
            _cards.Add("pZJXuUf", "Defias Ringleader")
            _cards.Add("PzNAupY", "Molten Giant")
            _cards.Add("q17YJfp", "Vanish")
            _cards.Add("Q2eOLXw", "Magma Rager")
            _cards.Add("QbnXuZi", "Humility")
            _cards.Add("Qfz6DDs", "Flametongue Totem")
            _cards.Add("QHA6o7Z", "Summoning Portal")
            _cards.Add("qlygJ6F", "Innervate")
            _cards.Add("qR1mhum", "Frost Nova")
            _cards.Add("qt4LKit", "Savage Roar")
            _cards.Add("qXu5Chw", "Swipe")
            _cards.Add("qYsNlaP", "Gnomish Inventor")
            _cards.Add("Re3Fucn", "Succubus")
            _cards.Add("RJlrlCo", "Ancient Watcher")
            _cards.Add("rkIhSFu", "Forked Lightning")
            _cards.Add("RKu30ox", "Young Priestess")
            _cards.Add("rliFXYx", "Oasis Snapjaw")
            _cards.Add("roJ9jrH", "Lord Jaraxxus")
            _cards.Add("RomlyrN", "Lightspawn")
            _cards.Add("rPL7ef6", "Boulderfist Ogre")
            _cards.Add("RQDDxmG", "Dust Devil")
            _cards.Add("RqiJRPf", "Noble Sacrifice")
            _cards.Add("RxI40Yn", "Conceal")
            _cards.Add("rzOPM10", "Mind Blast")
            _cards.Add("S01eP9t", "Frostbolt")
            _cards.Add("sGK1DW8", "Mad Bomber")
            _cards.Add("Sh2e0xH", "Stormforged Axe")
            _cards.Add("si29ATu", "Blade Flurry")
            _cards.Add("sIqDPC9", "Ravenholdt Assassin")
            _cards.Add("sQdPyPT", "Lord of the Arena")
            _cards.Add("SSkuKa0", "Master Swordsmith")
            _cards.Add("swt2PYh", "Stormpike Commando")
            _cards.Add("SzwtJuq", "Mortal Coil")
            _cards.Add("T2d3i05", "Silverback Patriarch")
            _cards.Add("T5t7RCO", "Upgrade!")
            _cards.Add("T6Nh7b5", "Arathi Weaponsmith")
            _cards.Add("T8IciBE", "Imp Master")
            _cards.Add("TaQpXja", "Young Dragonhawk")
            _cards.Add("tATcGch", "Snake Trap")
            _cards.Add("tCjzBUu", "Alarm-o-Bot")
            _cards.Add("TCLGMM6", "Sacrificial Pact")
            _cards.Add("TH9j5AE", "Drain Life")
            _cards.Add("TltlDwF", "Avenging Wrath")
            _cards.Add("tPL79Bd", "Cone of Cold")
            _cards.Add("Tr0oHSh", "Bloodsail Corsair")
            _cards.Add("TRRqUZ0", "Windfury")
            _cards.Add("TtNgF7D", "Power Word: Shield")
            _cards.Add("TXSMHq3", "Bloodfen Raptor")
            _cards.Add("tzfJw5L", "Consecration")
            _cards.Add("u2yF1hI", "Darkscale Healer")
            _cards.Add("u4PQ64h", "Explosive Shot")
            _cards.Add("U7pxKmH", "Loot Hoarder")
            _cards.Add("ue6gbY1", "Prophet Velen")
            _cards.Add("uFfh2yr", "Ancient of Lore")
            _cards.Add("ufoT7nH", "Mana Addict")
            _cards.Add("uItYbeA", "Fiery War Axe")
            _cards.Add("ujMRWz0", "Cleave")
            _cards.Add("UM9TXmq", "Blizzard")
            _cards.Add("UnO6chG", "Knife Juggler")
            _cards.Add("uPf3wyd", "Grommash Hellscream")
            _cards.Add("urQhS3r", "Tauren Warrior")
            _cards.Add("Uw5MrnB", "Power Overwhelming")
            _cards.Add("UwBNkgk", "Unleash the Hounds")
            _cards.Add("w6f4m9E", "Goldshire Footman")
            _cards.Add("W6l40e0", "Mana Wraith")
            _cards.Add("wAM5IYl", "Earthen Ring Farseer")
            _cards.Add("wChUi23", "Silvermoon Guardian")
            _cards.Add("wCinLdR", "Shadowflame")
            _cards.Add("wCNNkwY", "Rockbiter Weapon")
            _cards.Add("wEhIWqA", "Lorewalker Cho")
            _cards.Add("wf8pLjT", "Stormwind Knight")
            _cards.Add("wfrL6y3", "Vaporize")
            _cards.Add("wH6x9yk", "Nightblade")
            _cards.Add("wi6afcP", "Arcane Shot")
            _cards.Add("Wqwaz0Z", "Eviscerate")
            _cards.Add("Ww8gNOX", "Argent Commander")
            _cards.Add("wXxM5ha", "Big Game Hunter")
            _cards.Add("x096LlP", "Sunwalker")
            _cards.Add("X3IwL8p", "Snipe")
            _cards.Add("x7kIMw2", "Shadow Word: Pain")
            _cards.Add("xc4xOAF", "Argent Squire")
            _cards.Add("XCegTXF", "Moonfire")
            _cards.Add("xCtw1Ex", "Redemption")
            _cards.Add("XDukU9H", "SI:7 Agent")
            _cards.Add("xEnyse8", "Kirin Tor Mage")
            _cards.Add("XinDDsD", "Tirion Fordring")
            _cards.Add("xKamMt0", "Animal Companion")
            _cards.Add("XkYqZaQ", "Bane of Doom")
            _cards.Add("Xn6GA4W", "Earth Elemental")
            _cards.Add("XpApXQA", "Ogre Magi")
            _cards.Add("XPLuCyQ", "Azure Drake")
            _cards.Add("XpzobTP", "Starfall")
            _cards.Add("XqRoISA", "Felguard")
            _cards.Add("Xrexxt5", "War Golem")
            _cards.Add("XrsLUf3", "Sen'jin Shieldmasta")
            _cards.Add("xTLTdsR", "Pint-Sized Summoner")
            _cards.Add("xwNlwuZ", "Betrayal")
            _cards.Add("XXpIePK", "Coldlight Oracle")
            _cards.Add("XxpxpkH", "Slam")
            _cards.Add("Xyg3kPk", "Faerie Dragon")
            _cards.Add("y0S8Tl8", "Temple Enforcer")
            _cards.Add("Y2aINtn", "Armorsmith")
            _cards.Add("y7qsz28", "Arcanite Reaper")
            _cards.Add("yD3iuRE", "Silence")
            _cards.Add("YGz5HBG", "Shield Block")
            _cards.Add("yIbIEfb", "Abusive Sergeant")
            _cards.Add("YJlYZ9s", "Shiv")
            _cards.Add("Yk30xu7", "Force of Nature")
            _cards.Add("ylYUGMc", "Southsea Deckhand")
            _cards.Add("YPMGNxz", "Sprint")
            _cards.Add("yqdjJMp", "Sorcerer's Apprentice")
            _cards.Add("yqG9aru", "Flesheating Ghoul")
            _cards.Add("yqlaDJo", "Lightwell")
            _cards.Add("yTmJU3G", "Acidic Swamp Ooze")
            _cards.Add("yWDYGZr", "Equality")
            _cards.Add("yXKn2Bm", "Stonetusk Boar")
            _cards.Add("z0Jqn1o", "Razorfen Hunter")
            _cards.Add("Z0LDkZD", "Hammer of Wrath")
            _cards.Add("Z53NHUF", "Healing Touch")
            _cards.Add("z5g8Tro", "Blood Knight")
            _cards.Add("zachCQB", "Houndmaster")
            _cards.Add("ZBoZuzR", "Misdirection")
            _cards.Add("zcGb0hG", "Deathwing")
            _cards.Add("zhF4kl3", "Booty Bay Bodyguard")
            _cards.Add("ZK7BEo3", "Malygos")
            _cards.Add("zKErqSS", "Master of Disguise")
            _cards.Add("zLfaXUj", "Illidan Stormrage")
            _cards.Add("zPx7h3T", "Wild Pyromancer")
            _cards.Add("zQFjU14", "Starving Buzzard")
            _cards.Add("ZxYxoXx", "Truesilver Champion")
            _cards.Add("zZuBS8T", "Explosive Trap")
            _cards.Add("THab0Dk", "Stalagg")
            _cards.Add("YBSgHJe", "Dark Cultist")
            _cards.Add("Z3EjURk", "Mad Scientist")
            _cards.Add("9nyWJH5", "Death's Bite")
            _cards.Add("fgZZOZ1", "Wailing Soul")
            _cards.Add("FrbtTTB", "Maexxna")
            _cards.Add("rtFhm9q", "Anub'ar Ambusher")
            _cards.Add("7QB750T", "Stoneskin Gargoyle")
            _cards.Add("EyPJEEz", "Voidcaller")
            _cards.Add("jsqOLs8", "Baron Rivendare")
            _cards.Add("wczOw5W", "Poison Seeds")
            _cards.Add("J4cHLEF", "Duplicate")
            _cards.Add("HtpbR5L", "Undertaker")
            _cards.Add("mAbwTrb", "Nerubian Egg")
            _cards.Add("wKaRNAx", "Kel'Thuzad")
            _cards.Add("auiJplh", "Sludge Belcher")
            _cards.Add("2QMza3A", "Deathlord")
            _cards.Add("SYb6ocs", "Avenge")
            _cards.Add("8uuu5ud", "Zombie Chow")
            _cards.Add("IUAIgJi", "Nerub'ar Weblord")
            _cards.Add("wWpnC3N", "Webspinner")
            _cards.Add("DWdlKfi", "Echoing Ooze")
            _cards.Add("0iBZDWj", "Haunted Creeper")
            _cards.Add("zhm82NH", "Spectral Knight")
            _cards.Add("8mQu86J", "Feugen")
            _cards.Add("A0m3Mqf", "Shade of Naxxramas")
            _cards.Add("nxodFP2", "Unstable Ghoul")
            _cards.Add("9CczKox", "Loatheb")
            _cards.Add("C25BfLX", "Reincarnate")
            _cards.Add("dIwEzJy", "Dancing Swords")
            _cards.Add("P16g5lm", "Ancestor's Call")
            _cards.Add("T891ftN", "Anima Golem")
            _cards.Add("0JaJqMc", "Annoy-o-Tron")
            _cards.Add("kB5riOG", "Anodized Robo Cub")
            _cards.Add("NmSXiNd", "Antique Healbot")
            _cards.Add("eYjJtjE", "Arcane Nullifier X-21")
            _cards.Add("w2ZZR91", "Blingtron 3000")
            _cards.Add("PsmBAfx", "Bolvar Fordragon")
            _cards.Add("j8Uw2qM", "Bomb Lobber")
            _cards.Add("l0Eoik4", "Bouncing Blade")
            _cards.Add("4AkMxlo", "Burly Rockjaw Trogg")
            _cards.Add("7PAzpNT", "Call Pet")
            _cards.Add("sqBQ6gc", "Clockwork Giant")
            _cards.Add("U68ltkh", "Clockwork Gnome")
            _cards.Add("byGy6ky", "Cobalt Guardian")
            _cards.Add("hhuWudI", "Cobra Shot")
            _cards.Add("Uh26q1N", "Coghammer")
            _cards.Add("CJmttca", "Cogmaster")
            _cards.Add("4ZyROj2", "Cogmaster's Wrench")
            _cards.Add("sR6f37c", "Crackle")
            _cards.Add("MRJtQk3", "Crush")
            _cards.Add("FOS8ixB", "Dark Wispers")
            _cards.Add("4nE2q0W", "Darkbomb")
            _cards.Add("mrEgG99", "Demonheart")
            _cards.Add("IngTCnG", "Dr. Boom")
            _cards.Add("DfysUOS", "Druid of the Fang")
            _cards.Add("tuEuSaT", "Dunemaul Shaman")
            _cards.Add("XRUhRNe", "Echo of Medivh")
            _cards.Add("mHShwPn", "Enhance-o Mechano")
            _cards.Add("0Oqz9b3", "Explosive Sheep")
            _cards.Add("gRSnWD6", "Feign Death")
            _cards.Add("YZUjW4x", "Fel Cannon")
            _cards.Add("w7jm2pN", "Fel Reaver")
            _cards.Add("5dUEUYS", "Flame Leviathan")
            _cards.Add("ta26yiI", "Flamecannon")
            _cards.Add("K6DMUYE", "Floating Watcher")
            _cards.Add("E9G7e4q", "Flying Machine")
            _cards.Add("8FCoUAk", "Foe Reaper 4000")
            _cards.Add("NYJyQzf", "Force-Tank MAX")
            _cards.Add("kaT7p5o", "Gahz'rilla")
            _cards.Add("yOPwjhK", "Gazlowe")
            _cards.Add("TQMDOLu", "Gilblin Stalker")
            _cards.Add("PEdnxwH", "Glaivezooka")
            _cards.Add("5kj30GG", "Gnomeregan Infantry")
            _cards.Add("ZiBhRZ4", "Gnomish Experimenter")
            _cards.Add("efurx0z", "Goblin Auto-Barber")
            _cards.Add("Wn1dFKA", "Goblin Blastmage")
            _cards.Add("l4FqRO0", "Goblin Sapper")
            _cards.Add("lX7M8q9", "Grove Tender")
            _cards.Add("b9PyGzi", "Hemet Nesingwary")
            _cards.Add("P8dp4G3", "Hobgoblin")
            _cards.Add("MZaCzab", "Illuminator")
            _cards.Add("Wplq55p", "Imp-losion")
            _cards.Add("6H3JpD3", "Iron Juggernaut")
            _cards.Add("G89Ldu4", "Iron Sensei")
            _cards.Add("7PxNsBn", "Jeeves")
            _cards.Add("lngWhps", "Junkbot")
            _cards.Add("EQL6IaR", "Kezan Mystic")
            _cards.Add("drQOxrJ", "King of Beasts")
            _cards.Add("05gAezX", "Light of the Naaru")
            _cards.Add("Kiswxjz", "Lightbomb")
            _cards.Add("PM35wGY", "Lil' Exorcist")
            _cards.Add("531Le87", "Lost Tallstrider")
            _cards.Add("PNeK3Cq", "Madder Bomber")
            _cards.Add("OkaL1Ba", "Mal'Ganis")
            _cards.Add("XKWSSok", "Malorne")
            _cards.Add("Wla7N6p", "Mech-Bear-Cat")
            _cards.Add("Byl5eY2", "Mechanical Yeti")
            _cards.Add("gWMa7Ge", "Mechwarper")
            _cards.Add("wHTUW2r", "Mekgineer Thermaplugg")
            _cards.Add("R9LIAlM", "Metaltooth Leaper")
            _cards.Add("5Y6fXRB", "Micro Machine")
            _cards.Add("JEZWbI4", "Mimiron's Head")
            _cards.Add("qp86Kwt", "Mini-Mage")
            _cards.Add("JPUwtJr", "Mistress of Pain")
            _cards.Add("ynhHLXx", "Mogor the Ogre")
            _cards.Add("hxteagi", "Muster for Battle")
            _cards.Add("LeK4WHa", "Neptulon")
            _cards.Add("i54psnu", "Ogre Brute")
            _cards.Add("rIyWH4T", "Ogre Ninja")
            _cards.Add("MkEYb8d", "Ogre Warmaul")
            _cards.Add("BeofopR", "One-eyed Cheat")
            _cards.Add("cZu18X9", "Piloted Shredder")
            _cards.Add("Ouyy71X", "Piloted Sky Golem")
            _cards.Add("0QobEmO", "Powermace")
            _cards.Add("R6aMqbE", "Puddlestomper")
            _cards.Add("5ta124A", "Quartermaster")
            _cards.Add("jyOZwSf", "Recombobulator")
            _cards.Add("5iCChCd", "Recycle")
            _cards.Add("jZJ0tNd", "Sabotage")
            _cards.Add("C1yWm2g", "Salty Dog")
            _cards.Add("SLDynwt", "Scarlet Purifier")
            _cards.Add("kj8QNDx", "Screwjank Clunker")
            _cards.Add("7NWearx", "Seal of Light")
            _cards.Add("2T0PBLY", "Shadowbomber")
            _cards.Add("ItUDU6f", "Shadowboxer")
            _cards.Add("xHNaSiY", "Shielded Minibot")
            _cards.Add("hwFswpp", "Shieldmaiden")
            _cards.Add("U2ZQWPs", "Ship's Cannon")
            _cards.Add("8cw3fgy", "Shrinkmeister")
            _cards.Add("5oxQlw2", "Siege Engine")
            _cards.Add("mtncaCe", "Siltfin Spiritwalker")
            _cards.Add("wXE4aLN", "Sneed's Old Shredder")
            _cards.Add("4k3d8GQ", "Snowchugger")
            _cards.Add("iODFHst", "Soot Spewer")
            _cards.Add("1BKdUYg", "Spider Tank")
            _cards.Add("FG94E97", "Steamwheedle Sniper")
            _cards.Add("PlhwEuX", "Stonesplinter Trogg")
            _cards.Add("pTN2IOu", "Target Dummy")
            _cards.Add("heURUFd", "Tinker's Sharpsword Oil")
            _cards.Add("K3iGerA", "Tinkertown Technician")
            _cards.Add("C0jct9Z", "Toshley")
            _cards.Add("BlswbRe", "Trade Prince Gallywix")
            _cards.Add("a9dP0aX", "Tree of Life")
            _cards.Add("5IUqupl", "Troggzor the Earthinator")
            _cards.Add("IQco0uJ", "Unstable Portal")
            _cards.Add("z89cXJB", "Upgraded Repair Bot")
            _cards.Add("jo3qaFq", "Velen's Chosen")
            _cards.Add("H3stDec", "Vitality Totem")
            _cards.Add("WNZ63Rm", "Vol'jin")
            _cards.Add("GDEPseG", "Warbot")
            _cards.Add("foNbXzr", "Wee Spellstopper")
            _cards.Add("DDNDCRi", "Whirling Zap-o-matic")
            _cards.Add("AaBkCDR", "Axe Flinger")
            _cards.Add("oLFFM7i", "Blackwing Corruptor")
            _cards.Add("IHdTl9P", "Blackwing Technician")
            _cards.Add("pi3x8HH", "Chromaggus")
            _cards.Add("IxKNY66", "Core Rager")
            _cards.Add("Xyud34Z", "Dark Iron Skulker")
            _cards.Add("RWO6Hhl", "Demonwrath")
            _cards.Add("jYSSktw", "Dragon Consort")
            _cards.Add("cUuwLOz", "Dragon Egg")
            _cards.Add("kbXPacW", "Dragon's Breath")
            _cards.Add("bJZCJqM", "Dragonkin Sorcerer")
            _cards.Add("TyQ4mzM", "Drakonid Crusher")
            _cards.Add("eAusQuA", "Druid of the Flame")
            _cards.Add("lO55dLZ", "Emperor Thaurissan")
            _cards.Add("TCcH1xK", "Fireguard Destroyer")
            _cards.Add("351aG5B", "Flamewaker")
            _cards.Add("RWI3XuI", "Gang Up")
            _cards.Add("9psEIP1", "Grim Patron")
            _cards.Add("H8SJHIb", "Hungry Dragon")
            _cards.Add("np9hl0h", "Imp Gang Boss")
            _cards.Add("2lHK7gD", "Lava Shock")
            _cards.Add("hZOjJ9G", "Majordomo Executus")
            _cards.Add("TT2rRK1", "Nefarian")
            _cards.Add("TqAnbeB", "Quick Shot")
            _cards.Add("pbCNTCa", "Rend Blackhand")
            _cards.Add("s1schTq", "Resurrect")
            _cards.Add("ErwxD48", "Revenge")
            _cards.Add("oUCoQiY", "Solemn Vigil")
            _cards.Add("pEIWL1Y", "Twilight Whelp")
            _cards.Add("yS9x9r1", "Volcanic Drake")
            _cards.Add("EUNmGsj", "Volcanic Lumberer")


            ' _hashes gets one numeric string per key. It ends with the key "dIwEzJy", so the keys
            ' added to _cards after that one have no entry here. A repeated key would throw, as
            ' with _cards.
            _hashes.Add("0ibKApG", "4831218893311830964")
            _hashes.Add("1a9tJoW", "185795069921590518")
            _hashes.Add("1K31c7I", "15127256400708962416")
            _hashes.Add("1NzHFA5", "2406685331944357704")
            _hashes.Add("1rOy9gg", "1426995354104620230")
            _hashes.Add("1W3ZaBC", "17912895600419864691")
            _hashes.Add("2kaQj6U", "11369918555182159014")
            _hashes.Add("2kKhRBC", "17786282360538424019")
            _hashes.Add("2mXnGU3", "14451552507766687535")
            _hashes.Add("2umbWQT", "15887588782078677020")
            _hashes.Add("2YFulm1", "18170068264970949502")
            _hashes.Add("30tSnRl", "11370223689210819579")
            _hashes.Add("3EccxRL", "17324875606725832024")
            _hashes.Add("3GGTb4M", "17992575977737605336")
            _hashes.Add("3HiYOjm", "6821152927828064784")
            _hashes.Add("3IfU2YO", "795323069976935267")
            _hashes.Add("3WGTDCU", "10930490544280260771")
            _hashes.Add("3wHrU72", "13504739167322737444")
            _hashes.Add("3xC5lyW", "7534390145313129704")
            _hashes.Add("4btwTzC", "7299061558530933916")
            _hashes.Add("4D6yZBz", "10940024818339567982")
            _hashes.Add("4OKtIxD", "5121462434802352606")
            _hashes.Add("4qCjzfG", "8590889239898837200")
            _hashes.Add("4QIGQHL", "11920088085434634444")
            _hashes.Add("5dZy0YI", "11974118559962810678")
            _hashes.Add("5EwLwsQ", "14029513139353556324")
            _hashes.Add("5FMmQq1", "1098567413458763801")
            _hashes.Add("5gUp3UI", "16112758941694910534")
            _hashes.Add("5jr7h0b", "15324674524477575439")
            _hashes.Add("5JWMp1f", "8349825086435301788")
            _hashes.Add("5KqDuXa", "11016723199235674187")
            _hashes.Add("5NWx7Rk", "7742430820040907052")
            _hashes.Add("5p1ciKE", "10352053384224253782")
            _hashes.Add("5PeFtEQ", "6808836615088773500")
            _hashes.Add("5ty510u", "12782749297439621951")
            _hashes.Add("5ZA2GKb", "15934430834774702888")
            _hashes.Add("6iZ25Wm", "12018312512486657282")
            _hashes.Add("6KqoLSW", "13348244389050376980")
            _hashes.Add("6KTE4CL", "6519059350254433107")
            _hashes.Add("6sJynyM", "4170639645639091551")
            _hashes.Add("7cDTbY5", "12193855312980786002")
            _hashes.Add("7kSCZM1", "15327277980491203045")
            _hashes.Add("7LSlyzz", "7953586595945453681")
            _hashes.Add("89EhK9O", "9128166298046203524")
            _hashes.Add("8LtoiUL", "14111106649635033103")
            _hashes.Add("8YGqnXP", "16159828178072434407")
            _hashes.Add("96TxjqW", "6822194721463955596")
            _hashes.Add("97De9i8", "237209252649128681")
            _hashes.Add("9DC5HQP", "5495144394283504015")
            _hashes.Add("9FngXqi", "1005699097271720725")
            _hashes.Add("9ixOrKA", "8254011757793889400")
            _hashes.Add("9lfTraB", "931530038315460182")
            _hashes.Add("9LpI0bs", "8028173533983822748")
            _hashes.Add("9Lt1sTC", "14181180904393703507")
            _hashes.Add("9y48IqF", "15981526172237487214")
            _hashes.Add("a3QSW9t", "5641247613604076719")
            _hashes.Add("AGMx4Gl", "9731842810484530385")
            _hashes.Add("AiJ7dqo", "11559862436952408505")
            _hashes.Add("aiW7H6l", "14142995801695112731")
            _hashes.Add("ao0mH4R", "5183651815483994371")
            _hashes.Add("AOUlFO4", "1186682859953780402")
            _hashes.Add("ApBoCqb", "17412134876231656724")
            _hashes.Add("awZuLNp", "2377326501699113473")
            _hashes.Add("AXwNgsL", "5241330181479519160")
            _hashes.Add("AZdB94j", "14725195624141205196")
            _hashes.Add("b0cHPtf", "13906897185011636288")
            _hashes.Add("B3c1T2Y", "11191072020060488237")
            _hashes.Add("B8hn40b", "5648014591480696583")
            _hashes.Add("bafsoG0", "11366912027420629080")
            _hashes.Add("bEkLe9L", "8041953820268837323")
            _hashes.Add("beSHblC", "2089364934458110946")
            _hashes.Add("BeZO6ek", "7055034810715037980")
            _hashes.Add("BKPQRu8", "5995127072360940150")
            _hashes.Add("bnJYcG0", "17907597740504606691")
            _hashes.Add("bNL1N5c", "4877325507924095032")
            _hashes.Add("bOMbZCX", "3946233422108856494")
            _hashes.Add("bOOLY85", "5874524598531717249")
            _hashes.Add("buZnlSa", "14757185413906314044")
            _hashes.Add("bWhTwcI", "6837565772480393733")
            _hashes.Add("BXSLSD6", "4602701711337929488")
            _hashes.Add("bzK2N7g", "6558646705816403460")
            _hashes.Add("cA7KYWG", "7492808235542680248")
            _hashes.Add("Cc9GSKS", "426181796091199338")
            _hashes.Add("cDmFusM", "4949167191974077457")
            _hashes.Add("cepcxLW", "3383039074956136921")
            _hashes.Add("CfZ1JNA", "17632967352336503725")
            _hashes.Add("CjKYIsu", "13773006677146424903")
            _hashes.Add("Cl0bIsD", "1119668736245002356")
            _hashes.Add("Cl0NJjt", "7197201872070672067")
            _hashes.Add("cQQewMW", "13151371279680447936")
            _hashes.Add("CuFQyds", "12399587726227379381")
            _hashes.Add("cUiDbO6", "15129654222356116234")
            _hashes.Add("cwtnUf4", "10458248021574313453")
            _hashes.Add("CwuEHff", "16833648546472382187")
            _hashes.Add("cX2PR4S", "4385092154119229206")
            _hashes.Add("cya0lys", "14641748742890230243")
            _hashes.Add("CYP119M", "15170399430006696409")
            _hashes.Add("cz8pzDZ", "1392131444664953878")
            _hashes.Add("d1SBkO4", "7389227267514754225")
            _hashes.Add("dEQaI19", "5313039256526128185")
            _hashes.Add("DfZeLmx", "15306236820177309109")
            _hashes.Add("Dg2Flse", "13208191646551294689")
            _hashes.Add("DhMiIil", "5673040655739069778")
            _hashes.Add("DKInzyB", "3087312821318765619")
            _hashes.Add("Dn1yd3x", "15374985725251479971")
            _hashes.Add("dqiQKKY", "6838912236977645316")
            _hashes.Add("DU1slqj", "6820031315855924534")
            _hashes.Add("dZNM88b", "15360235281089252464")
            _hashes.Add("e00eI9Z", "16565873405084853473")
            _hashes.Add("E8gkDoX", "12060468282644558270")
            _hashes.Add("EBqqM3q", "12690012154647029733")
            _hashes.Add("eF0y9GC", "1871417005322803104")
            _hashes.Add("efCxQ26", "3570761976305150174")
            _hashes.Add("EhWhDNA", "6546025136277921865")
            _hashes.Add("EIxi5W7", "15599032969535754856")
            _hashes.Add("eKhZ6YM", "3903361099566800073")
            _hashes.Add("EmgMItP", "1118117287415579483")
            _hashes.Add("eneAHRB", "10042360213606877755")
            _hashes.Add("Eu6jX6R", "10297891531531294184")
            _hashes.Add("eUPOTuQ", "15518650153754838108")
            _hashes.Add("EyTokp4", "2925591420022201318")
            _hashes.Add("FCIbi3O", "15047399536987665323")
            _hashes.Add("fDtBF3o", "9433631843061812476")
            _hashes.Add("fhKIwyQ", "6215920606461400523")
            _hashes.Add("FIarsk3", "5874470495957501673")
            _hashes.Add("fj20Sfs", "5943317016038395575")
            _hashes.Add("fJLMkMm", "11747407928700425779")
            _hashes.Add("FLlkLGx", "11319683402206482121")
            _hashes.Add("fMWnrlO", "4197894767501002226")
            _hashes.Add("FSN1trP", "4348472990798058219")
            _hashes.Add("fymRC4Z", "17128755990503904243")
            _hashes.Add("g1P1phP", "7524795351875452031")
            _hashes.Add("g43jmLP", "13857504786529653919")
            _hashes.Add("g9ZCT5L", "16292551740959035366")
            _hashes.Add("gd3juh1", "14198145976908324772")
            _hashes.Add("gDZ8wks", "7464749008091288046")
            _hashes.Add("gDZlIUl", "18304540458428671703")
            _hashes.Add("GiriWHg", "13865301699665653135")
            _hashes.Add("Gk2mS5X", "15435168371914909964")
            _hashes.Add("Gm8gxml", "2403820607919077946")
            _hashes.Add("GMCGIWX", "17337740022678282944")
            _hashes.Add("gOaxE80", "9473346137214934888")
            _hashes.Add("GQWmoxe", "6532555482539713401")
            _hashes.Add("h1GZUIM", "17340282412120578224")
            _hashes.Add("HBnfi32", "5641588326789326787")
            _hashes.Add("hDJbQ2b", "7543906362962262406")
            _hashes.Add("hDuAItS", "17591356661920082125")
            _hashes.Add("HEHak8S", "4848380838749896851")
            _hashes.Add("hJhE8kx", "1319425764170684754")
            _hashes.Add("HknODNl", "10211475974796218533")
            _hashes.Add("HlL3Zyy", "17314842809566016740")
            _hashes.Add("HLRgJ24", "4095619131165958789")
            _hashes.Add("hR3NiYO", "16274619503939148552")
            _hashes.Add("hTDRms7", "11717043188348030844")
            _hashes.Add("HUAfIB1", "5873036870601725702")
            _hashes.Add("hwnRQFi", "4123555940350771706")
            _hashes.Add("I6fr13w", "8979556916452872804")
            _hashes.Add("iA7yKEA", "11276047346953903222")
            _hashes.Add("ialejFb", "161230502758568846")
            _hashes.Add("ialzKZG", "8739849397995864478")
            _hashes.Add("IbrtK4C", "15303958820143510603")
            _hashes.Add("Ic3WTeu", "4674975993761127215")
            _hashes.Add("ieCxJjn", "9611518805703552645")
            _hashes.Add("IlL25en", "11670038901756054482")
            _hashes.Add("ImYAj5e", "7096081287090702248")
            _hashes.Add("IPRHXZ7", "15222395143494879333")
            _hashes.Add("isl69MG", "10570954710219082898")
            _hashes.Add("ISuI1tS", "11818147363604141998")
            _hashes.Add("j06crAp", "6975954486941619387")
            _hashes.Add("J2EKLk8", "14726241340722909217")
            _hashes.Add("JcFjocH", "14244053456348380800")
            _hashes.Add("JE6r6zk", "3922710110924619977")
            _hashes.Add("JgNm2j5", "16560224684431395811")
            _hashes.Add("jhq6Hhr", "13588735850927742132")
            _hashes.Add("jK2S4ms", "4488637347731906844")
            _hashes.Add("jmrsE0F", "11355218181601389808")
            _hashes.Add("JTwspQG", "12860217853109860583")
            _hashes.Add("jWU4UrI", "7976958275594749455")
            _hashes.Add("jWz9J7j", "12767136093717786825")
            _hashes.Add("JzpLHXa", "8680904805635773010")
            _hashes.Add("K00ltpn", "4832250119326482404")
            _hashes.Add("k1Ib9ft", "9567237668527196901")
            _hashes.Add("k1RPZH7", "1931875278687462779")
            _hashes.Add("k3xNm04", "5313312662541628488")
            _hashes.Add("kckP3Qn", "1672551898168692431")
            _hashes.Add("kIPttrS", "2766241357518753961")
            _hashes.Add("kKlT1RA", "15567777739750356052")
            _hashes.Add("kRQXEcQ", "15769441039892094662")
            _hashes.Add("ktkTqPR", "13699371452496806759")
            _hashes.Add("kwB46js", "2924341160663898082")
            _hashes.Add("KYHCYjI", "17753296700741416608")
            _hashes.Add("L3xkohE", "4144761800776896852")
            _hashes.Add("l7AOfWI", "17088211636598278270")
            _hashes.Add("lAhAnFR", "2278655355884996042")
            _hashes.Add("LfFinXh", "1350073709378892849")
            _hashes.Add("lGpRri9", "4733396173443532396")
            _hashes.Add("LjOwclT", "10081669260216418995")
            _hashes.Add("lMdKRK4", "17421913561268071374")
            _hashes.Add("LpckQ4b", "7520885484617106101")
            _hashes.Add("lTkbIyY", "806271776222725739")
            _hashes.Add("ltsdC1g", "6101712062496287028")
            _hashes.Add("LwXkuLN", "14327872722721073849")
            _hashes.Add("LZeWCqb", "14762461964379635384")
            _hashes.Add("Mb4L96t", "14920766816747505542")
            _hashes.Add("mL5zhbc", "2153677777233736789")
            _hashes.Add("mNTJIuU", "932396751734931136")
            _hashes.Add("MoEuKD0", "17583864778319612133")
            _hashes.Add("MOluhiu", "16547657047576318766")
            _hashes.Add("mu5fak0", "10732344346091973009")
            _hashes.Add("MWnfpHB", "3560579963837627471")
            _hashes.Add("MyjZhsA", "5395222091636647265")
            _hashes.Add("MZ2RQIc", "5997005555231298134")
            _hashes.Add("N2Lo2BD", "8884529395473691667")
            _hashes.Add("N74nXAl", "10617927121848750883")
            _hashes.Add("NfKKaRi", "14053851994676060429")
            _hashes.Add("nFO0PzD", "10231809385680524544")
            _hashes.Add("NgEhlFf", "17334069929127706845")
            _hashes.Add("NguhUWt", "2903534719143737102")
            _hashes.Add("NOFpNUF", "18352969531531495881")
            _hashes.Add("NPPA27g", "4674457062299921862")
            _hashes.Add("Nqgzxax", "6488944848313541452")
            _hashes.Add("NtZA26r", "556492134203028566")
            _hashes.Add("o05zlSi", "17746171174316756886")
            _hashes.Add("o2mDq08", "7225349608396621234")
            _hashes.Add("o38sXwr", "5378864138891717273")
            _hashes.Add("O9PRGFk", "1031136053823324920")
            _hashes.Add("oA7Ae2Q", "16342475051772987250")
            _hashes.Add("OAJWqKp", "2707272466995991085")
            _hashes.Add("Odaligh", "17922135224360160571")
            _hashes.Add("ogGWTIn", "10097019635150409357")
            _hashes.Add("OHh0qhT", "17623174881710375322")
            _hashes.Add("oLszYm0", "8516608102335138461")
            _hashes.Add("otayiPz", "3131064467814712078")
            _hashes.Add("oTJkFWC", "13206865642433235383")
            _hashes.Add("Ou01HQr", "16689321629772009518")
            _hashes.Add("OWAXNsB", "9682730664223346146")
            _hashes.Add("owrKDje", "7479562407420389722")
            _hashes.Add("OZU77TS", "6731668710295481944")
            _hashes.Add("p5fHLYK", "13589697789806113161")
            _hashes.Add("pbel0R6", "4644374856643492801")
            _hashes.Add("PEdEpKN", "1137285964545477819")
            _hashes.Add("pgJMCHp", "839637468940665775")
            _hashes.Add("PJbHaoY", "14996279019676168111")
            _hashes.Add("pKemMa9", "11836181360697209327")
            _hashes.Add("PL8HCs6", "6615144391118456673")
            _hashes.Add("plUeut8", "12041469525267394099")
            _hashes.Add("PMBlGQt", "14552392673792363006")
            _hashes.Add("PQdYXlL", "11696703416858219451")
            _hashes.Add("Pwz01AG", "8407595001309170132")
            _hashes.Add("Px578km", "12805465353447840286")
            _hashes.Add("pXLYhrc", "12421825588978541389")
            _hashes.Add("pZJXuUf", "3488522520978821649")
            _hashes.Add("PzNAupY", "17302503165702734231")
            _hashes.Add("q17YJfp", "3943116498870510207")
            _hashes.Add("Q2eOLXw", "4772757380160339130")
            _hashes.Add("QbnXuZi", "11013062983156143609")
            _hashes.Add("Qfz6DDs", "1073382161917391948")
            _hashes.Add("QHA6o7Z", "6828837633081018035")
            _hashes.Add("qlygJ6F", "17442393814408639474")
            _hashes.Add("qR1mhum", "1940617855528719686")
            _hashes.Add("qt4LKit", "8559766831463885202")
            _hashes.Add("qXu5Chw", "11915038135886038006")
            _hashes.Add("qYsNlaP", "16898745391653433746")
            _hashes.Add("Re3Fucn", "7370410117089407689")
            _hashes.Add("RJlrlCo", "10601703788618007449")
            _hashes.Add("rkIhSFu", "8850772972117623920")
            _hashes.Add("RKu30ox", "13995151104412498589")
            _hashes.Add("rliFXYx", "9337324408603998130")
            _hashes.Add("roJ9jrH", "8650056265516619701")
            _hashes.Add("RomlyrN", "7008110263546997896")
            _hashes.Add("rPL7ef6", "10164359236649529474")
            _hashes.Add("RQDDxmG", "15500272767305601414")
            _hashes.Add("RqiJRPf", "2866599877420904718")
            _hashes.Add("RxI40Yn", "15921450668988100634")
            _hashes.Add("rzOPM10", "462426811630915163")
            _hashes.Add("S01eP9t", "14992071440124427228")
            _hashes.Add("sGK1DW8", "9078659028028348646")
            _hashes.Add("Sh2e0xH", "3117480166758117934")
            _hashes.Add("si29ATu", "4154109259327698573")
            _hashes.Add("sIqDPC9", "4800942725562065071")
            _hashes.Add("sQdPyPT", "2260266869009171395")
            _hashes.Add("SSkuKa0", "16195879524853002395")
            _hashes.Add("swt2PYh", "720116056371545378")
            _hashes.Add("SzwtJuq", "12369635603637504553")
            _hashes.Add("T2d3i05", "8695737686705033584")
            _hashes.Add("T5t7RCO", "5363989220118197331")
            _hashes.Add("T6Nh7b5", "14630738000216634957")
            _hashes.Add("T8IciBE", "12945340266758553449")
            _hashes.Add("TaQpXja", "5712123342622174785")
            _hashes.Add("tATcGch", "6809849724455160774")
            _hashes.Add("tCjzBUu", "9889009557590195030")
            _hashes.Add("TCLGMM6", "16371090708900923115")
            _hashes.Add("TH9j5AE", "12468452267723550252")
            _hashes.Add("TltlDwF", "10215906661392059800")
            _hashes.Add("tPL79Bd", "12657171419000832430")
            _hashes.Add("Tr0oHSh", "10022968110708195043")
            _hashes.Add("TRRqUZ0", "9136643633649748208")
            _hashes.Add("TtNgF7D", "7236026358193753982")
            _hashes.Add("TXSMHq3", "5600527737665496505")
            _hashes.Add("tzfJw5L", "7330427414100742037")
            _hashes.Add("u2yF1hI", "484088110648628684")
            _hashes.Add("u4PQ64h", "4945918422233642124")
            _hashes.Add("U7pxKmH", "10176096006638984210")
            _hashes.Add("ue6gbY1", "17795076846473376429")
            _hashes.Add("uFfh2yr", "15817920634720875721")
            _hashes.Add("ufoT7nH", "9059532076988277957")
            _hashes.Add("uItYbeA", "11922019940181519953")
            _hashes.Add("ujMRWz0", "15038367221391521380")
            _hashes.Add("UM9TXmq", "2047938219027121672")
            _hashes.Add("UnO6chG", "14552542800725989918")
            _hashes.Add("uPf3wyd", "8371172410934942605")
            _hashes.Add("urQhS3r", "5816566946038245147")
            _hashes.Add("Uw5MrnB", "15575553833455326186")
            _hashes.Add("UwBNkgk", "16378336987643795953")
            _hashes.Add("w6f4m9E", "14335898331519392013")
            _hashes.Add("W6l40e0", "16746584179687449745")
            _hashes.Add("wAM5IYl", "16444173375481507624")
            _hashes.Add("wChUi23", "13063072476578572570")
            _hashes.Add("wCinLdR", "16204538667102717154")
            _hashes.Add("wCNNkwY", "12890373183519879183")
            _hashes.Add("wEhIWqA", "4509071607466117678")
            _hashes.Add("wf8pLjT", "5744098369030252368")
            _hashes.Add("wfrL6y3", "11029549327097654206")
            _hashes.Add("wH6x9yk", "15200524072044517505")
            _hashes.Add("wi6afcP", "8537949193432817280")
            _hashes.Add("Wqwaz0Z", "8341384896385716136")
            _hashes.Add("Ww8gNOX", "11911719358656205608")
            _hashes.Add("wXxM5ha", "10018382242282956367")
            _hashes.Add("x096LlP", "6697049923961017759")
            _hashes.Add("X3IwL8p", "4098916929825348604")
            _hashes.Add("x7kIMw2", "15781958964027552984")
            _hashes.Add("xc4xOAF", "10336280992313087617")
            _hashes.Add("XCegTXF", "14063846833904887706")
            _hashes.Add("xCtw1Ex", "5146572529594890662")
            _hashes.Add("XDukU9H", "15081348277075376609")
            _hashes.Add("xEnyse8", "14692397236498796198")
            _hashes.Add("XinDDsD", "17489050716673240069")
            _hashes.Add("xKamMt0", "17155410014122918118")
            _hashes.Add("XkYqZaQ", "18187946470703821768")
            _hashes.Add("Xn6GA4W", "7229171586723254645")
            _hashes.Add("XpApXQA", "2047752052273359714")
            _hashes.Add("XPLuCyQ", "16412718413654094182")
            _hashes.Add("XpzobTP", "10296760498877660335")
            _hashes.Add("XqRoISA", "964855054832053483")
            _hashes.Add("Xrexxt5", "1659356195093654680")
            _hashes.Add("XrsLUf3", "12551891398742017886")
            _hashes.Add("xTLTdsR", "7993071128759260256")
            _hashes.Add("xwNlwuZ", "12386032966232073140")
            _hashes.Add("XXpIePK", "5274890151935310700")
            _hashes.Add("XxpxpkH", "6555413596354695297")
            _hashes.Add("Xyg3kPk", "14900657243144091190")
            _hashes.Add("y0S8Tl8", "8346538595967600014")
            _hashes.Add("Y2aINtn", "17547612491194421510")
            _hashes.Add("y7qsz28", "1970964467440581641")
            _hashes.Add("yD3iuRE", "14525414315563012347")
            _hashes.Add("YGz5HBG", "11845939672374236261")
            _hashes.Add("yIbIEfb", "17611759914552688121")
            _hashes.Add("YJlYZ9s", "12833340686313358587")
            _hashes.Add("Yk30xu7", "6773937956319546138")
            _hashes.Add("ylYUGMc", "4102975673907653086")
            _hashes.Add("YPMGNxz", "12368316888022496704")
            _hashes.Add("yqdjJMp", "8867466103222670277")
            _hashes.Add("yqG9aru", "9523404143215390566")
            _hashes.Add("yqlaDJo", "12678848233323302752")
            _hashes.Add("yTmJU3G", "4305067847699202766")
            _hashes.Add("yWDYGZr", "2652579070227207401")
            _hashes.Add("yXKn2Bm", "7016328415026836410")
            _hashes.Add("z0Jqn1o", "3254847268307325539")
            _hashes.Add("Z0LDkZD", "16563203739606229724")
            _hashes.Add("Z53NHUF", "989682056770824177")
            _hashes.Add("z5g8Tro", "13589436411392799828")
            _hashes.Add("zachCQB", "9541260625221671070")
            _hashes.Add("ZBoZuzR", "2039877339678379637")
            _hashes.Add("zcGb0hG", "2039622463607664847")
            _hashes.Add("zhF4kl3", "5070686786958483808")
            _hashes.Add("ZK7BEo3", "15661718268138851934")
            _hashes.Add("zKErqSS", "6030799929316245052")
            _hashes.Add("zLfaXUj", "503525487815589648")
            _hashes.Add("zPx7h3T", "11952289276504773682")
            _hashes.Add("zQFjU14", "3158830082784549936")
            _hashes.Add("ZxYxoXx", "18072875697879921224")
            _hashes.Add("zZuBS8T", "10101951083996390708")
            _hashes.Add("THab0Dk", "18427890002005827862")
            _hashes.Add("YBSgHJe", "7127763102198204182")
            _hashes.Add("Z3EjURk", "8530564217631579192")
            _hashes.Add("9nyWJH5", "1944757627978110752")
            _hashes.Add("fgZZOZ1", "15680754444940006025")
            _hashes.Add("FrbtTTB", "1028221006607799948")
            _hashes.Add("rtFhm9q", "313969833771141975")
            _hashes.Add("7QB750T", "8334459266741183719")
            _hashes.Add("EyPJEEz", "6250331137937444979")
            _hashes.Add("jsqOLs8", "17690769586824416365")
            _hashes.Add("wczOw5W", "1052385717132733645")
            _hashes.Add("J4cHLEF", "11916557709050049311")
            _hashes.Add("HtpbR5L", "12933079491302208552")
            _hashes.Add("mAbwTrb", "3670841936385430642")
            _hashes.Add("wKaRNAx", "11707966693976925766")
            _hashes.Add("auiJplh", "7392899864975080096")
            _hashes.Add("2QMza3A", "6263277155928833088")
            _hashes.Add("SYb6ocs", "11719803012832088205")
            _hashes.Add("8uuu5ud", "17214917410260416176")
            _hashes.Add("IUAIgJi", "14420512983670592484")
            _hashes.Add("wWpnC3N", "2032563642568922251")
            _hashes.Add("DWdlKfi", "13944085212887573168")
            _hashes.Add("0iBZDWj", "2714217866168437013")
            _hashes.Add("zhm82NH", "1002260747449007424")
            _hashes.Add("8mQu86J", "2050221787736239124")
            _hashes.Add("A0m3Mqf", "1746209488674869204")
            _hashes.Add("nxodFP2", "16480273681070904296")
            _hashes.Add("9CczKox", "6693327082838307834")
            _hashes.Add("C25BfLX", "12804346504835690509")
            _hashes.Add("dIwEzJy", "14764433987047102736")

            ' Turns on the feature for this process only; the result is not checked.
            CoInternetSetFeatureEnabled(DISABLE_SOUNDS, SET_FEATURE_ON_PROCESS, True)
            ' Blocks files dragged onto the browser, so the hosted page is not replaced by a
            ' dropped document.
            Me.WebBrowser1.AllowWebBrowserDrop = False

            ' Turns off the browser's context menu and keyboard shortcuts, so the page cannot be
            ' navigated or refreshed by those means.
            Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
            Me.WebBrowser1.WebBrowserShortcutsEnabled = False

            ' This exposes the public methods of this form to page script, which is how the page
            ' reaches prescan, cardscan, savesettings, screenshot_take_window and the others.
            Me.WebBrowser1.ObjectForScripting = Me ' needs <System.Runtime.InteropServices.ComVisibleAttribute(True)> on the form
            ' Sends the stored client id and the version. WebBrowser1_DocumentCompleted may
            ' replace the id from the page, and a later navigation sends the new one.
            Me.WebBrowser1.Navigate("http://www.valdator.example/clientv3.php?clientid=" & My.Settings.clientid & "&v=" & My.Application.Info.Version.ToString)

            ' Every balloon shown by the replay and pick code uses this title.
            NotifyIcon1.BalloonTipTitle = "Valdator"

            ' Creates the replay folder tree that th_recordreplay, Timer1_Tick and Timer5_Tick
            ' read and write. CreateDirectory would not fail on an existing folder, but each path
            ' is checked first anyway.
            If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\replay") Then System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\replay")
            If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\replay\recorded") Then System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\replay\recorded")
            If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\replay\uploaded") Then System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\replay\uploaded")
            If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\replay\failed") Then System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\replay\failed")
            If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\replay\guest") Then System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\replay\guest")
            ' Timer4 starts log checks and Timer5 starts uploads. Each tick checks the upload key,
            ' drawtracking and its own option before doing any work.
            Timer4.Enabled = True
            Timer5.Enabled = True


        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Each time a page finishes loading from the client host, the upload key and client id are
    ''' copied from hidden page elements into settings and saved.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        Try
            Me.WebBrowser1.Document.Focus()

            ' Pages from other hosts are ignored, so only the client site can set these values.
            If WebBrowser1.Url.Host = "www.valdator.example" Then
                If Not Me.WebBrowser1.Document.GetElementById("uploadkey") Is Nothing Then
                    ' This key decides whether th_recordreplay stores games in recorded or guest,
                    ' and Timer5_Tick sends it with every upload.
                    My.Settings.uploadkey = Me.WebBrowser1.Document.GetElementById("uploadkey").GetAttribute("value")
                    My.Settings.Save()
                End If
                If Not Me.WebBrowser1.Document.GetElementById("clientid") Is Nothing Then
                    ' This id is sent back on the next startup navigation in Load.
                    My.Settings.clientid = Me.WebBrowser1.Document.GetElementById("clientid").GetAttribute("value")
                    My.Settings.Save()
                End If
            End If
        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Passes focus on to the document. Failures, such as no document being loaded yet, are
    ''' ignored.
    ''' </summary>
    Private Sub WebBrowser1_GotFocus(sender As Object, e As EventArgs) Handles WebBrowser1.GotFocus
        Try
            Me.WebBrowser1.Document.Focus()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub WebBrowser1_NewWindow(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow
        e.Cancel = True
        If Not WebBrowser1.StatusText = "" AndAlso (WebBrowser1.StatusText.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse WebBrowser1.StatusText.StartsWith("https://", StringComparison.OrdinalIgnoreCase)) Then System.Diagnostics.Process.Start(WebBrowser1.StatusText)
    End Sub

    ''' <summary>
    ''' Handles the F2 hotkey. A scan starts only when none is running, when the game or this client
    ''' is in front, and when the page is not showing the class selection. scanrunning is set before
    ''' prescan, so a second F2 press is ignored until webupdate or a failure branch clears it.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_HOTKEY Then
            Dim id = m.WParam.ToString
            ' WParam carries the id given to RegisterHotKey, here 100.
            If id = "100" Then
                If scanrunning = False Then
                    ' The caption test lets F2 work while this client window is in front, as well
                    ' as while the game is.
                    If GetForeground() = True Or Getcaption.StartsWith("ValdaTor.com Client") Then
                        ' The scan is skipped while the page shows its class select element.
                        If WebBrowser1.Document.GetElementById("classselect") Is Nothing Then
                            scanrunning = True
                            prescan()
                        End If
                    End If
                End If
            End If
        End If

        ' Every message, hotkey or not, still reaches the base form's handler.
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Public for the page. It restores the game window when it is visible, captures it, strips the
    ''' border and puts the JPEG result into the page's preview image as base64. It then enables the
    ''' imgur and save buttons. The stored data URI is the only copy that screenshot_preview,
    ''' screenshot_upload and SaveFileDialog1_FileOk read later.
    ''' </summary>
    Public Sub screenshot_take_window()
        Try
            Dim handle = CInt(getHShandle())
            Dim bmp As Image
            If handle > 0 Then

                ' ShowWindow with SW_NORMAL restores the window to normal size when it is visible
                ' but minimized or maximized.
                If IsWindowVisible(handle) = 1 Then
                    ShowWindow(handle, ShowWindowCommands.SW_NORMAL)
                End If

                If My.Settings.options_alternative_capture Then
                    bmp = TakeScreenshot()
                Else
                    Dim scrnCap As New ScreenShot.ScreenCapture
                    bmp = scrnCap.CaptureWindow(handle)

                End If
                ' removeborder runs before encoding, so the preview holds only what it returns.
                bmp = removeborder(bmp)

                ' The quality setting comes from the page's quality select, through savesettings.
                ' Element 0 of the returned array is the base64 text.
                Dim pic_arr As Array = ImageToBase64(bmp, My.Settings.options_screenshot_quality)

                WebBrowser1.Document.GetElementById("screenshot_imgur_link").SetAttribute("innerhtml", "")
                ' The prefix "data:image/gif;base64," is exactly 22 characters. That is why every
                ' reader of this attribute uses Substring(22) to get the base64 text back.
                WebBrowser1.Document.GetElementById("screenshot_preview").SetAttribute("src", "data:image/gif;base64," & pic_arr(0))
                WebBrowser1.Document.GetElementById("screenshot_preview").Style = "display: ; max-height: 300px; cursor: pointer;"
                ' Setting the attribute to "" enables the imgur and save buttons now that a
                ' preview exists.
                WebBrowser1.Document.GetElementById("screenshot_imgur").SetAttribute("disabled", "")
                WebBrowser1.Document.GetElementById("screenshot_save").SetAttribute("disabled", "")

                ' The bitmap can be disposed because the page now holds its own base64 copy.
                bmp.Dispose()
                ' After an alternative capture, briefly setting TopMost brings this form back in
                ' front of the game window.
                If My.Settings.options_alternative_capture Then
                    BringToFront()
                    Me.TopMost = True
                    Me.TopMost = False
                End If
            End If
        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' Captures and shrinks the game window, then copies a fixed 190 by 685 pixel strip starting at
    ''' (785, 5) into a new bitmap. img_add gets that strip plus the layout numbers below, and its
    ''' result becomes the preview, as in screenshot_take_window.
    ''' </summary>
    Public Sub screenshot_take_deck()
        Try
            Dim handle = CInt(getHShandle())
            Dim o As Image
            If handle > 0 Then

                If IsWindowVisible(handle) = 1 Then
                    ShowWindow(handle, ShowWindowCommands.SW_NORMAL)
                End If

                If My.Settings.options_alternative_capture Then
                    o = TakeScreenshot()
                Else
                    Dim scrnCap As New ScreenShot.ScreenCapture
                    o = scrnCap.CaptureWindow(handle)

                End If
                ' The crop numbers below apply to the shrunk image, so the shrunk width must reach
                ' 785 + 190 = 975 pixels for the strip to be fully covered.
                o = img_shrink(o, 0)


                ' Layout numbers passed unchanged to img_add; only width_x, height_y, width_x2 and
                ' height_y2 are also used for the crop here.
                Dim height_y As Integer = 5
                Dim width_x As Integer = 785

                Dim width_x2 As Integer = 190
                Dim height_y2 As Integer = 685
                Dim height_y3 As Integer = 580

                Dim class_height_y As Integer = 110
                Dim class_height_y2 As Integer = 60

                Dim class_width_x As Integer = 15
                Dim class_width_x2 As Integer = 14
                Dim class_rectangle_width As Integer = 6
                Dim class_rectangle_height As Integer = 100
                Dim class_rectangle_mid_width As Integer = 9

                ' The strip bitmap has the crop's size, so destination (0,0) to (190,685) receives
                ' the source rectangle pixel for pixel.
                Dim crop As New Bitmap(width_x2, height_y2)
                Using gcrop As Graphics = Graphics.FromImage(crop)
                    Dim gsource As New Rectangle(width_x, height_y, width_x2, height_y2)
                    Dim gdest As New Rectangle(0, 0, width_x2, height_y2)

                    gcrop.DrawImage(o, gdest, gsource, GraphicsUnit.Pixel)
                End Using

                ' img_add's result replaces the plain strip as the image that gets encoded.
                Dim o2 = img_add(crop, width_x, height_y, width_x2, height_y2, class_height_y, height_y3, class_height_y2, class_width_x, class_width_x2, class_rectangle_width, class_rectangle_height, class_rectangle_mid_width)

                Dim pic_arr As Array = ImageToBase64(o2, My.Settings.options_screenshot_quality)

                WebBrowser1.Document.GetElementById("screenshot_imgur_link").SetAttribute("innerhtml", "")
                WebBrowser1.Document.GetElementById("screenshot_preview").SetAttribute("src", "data:image/gif;base64," & pic_arr(0))
                WebBrowser1.Document.GetElementById("screenshot_preview").Style = "display: ; max-height: 300px; cursor: pointer;"
                WebBrowser1.Document.GetElementById("screenshot_imgur").SetAttribute("disabled", "")
                WebBrowser1.Document.GetElementById("screenshot_save").SetAttribute("disabled", "")


            End If
        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the bitmap from the preview's data URI, saves it as preview.jpg in the program
    ''' folder and opens it full screen in the Windows image viewer through rundll32. Nothing
    ''' happens while the preview has no data URI.
    ''' </summary>
    Public Sub screenshot_preview()
        Try
            If WebBrowser1.Document.GetElementById("screenshot_preview").GetAttribute("src").StartsWith("data:image/gif;base64,") Then
                Dim bmp As Bitmap = Base64ToImage(WebBrowser1.Document.GetElementById("screenshot_preview").GetAttribute("src").Substring(22))
                ' Each preview overwrites the same file.
                bmp.Save(My.Application.Info.DirectoryPath & "\preview.jpg", Imaging.ImageFormat.Jpeg)

                Shell("rundll32.exe shimgvw.dll,ImageView_Fullscreen " & My.Application.Info.DirectoryPath & "\preview.jpg", AppWinStyle.NormalFocus)
            End If
        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Only configures and opens the dialog. The image is written in SaveFileDialog1_FileOk, which
    ''' runs when the user confirms a file name.
    ''' </summary>
    Public Sub screenshot_save()
        Try
            SaveFileDialog1.RestoreDirectory = True
            SaveFileDialog1.Filter = "JPeg Image|*.jpg"
            SaveFileDialog1.Title = "Save an Image File"
            SaveFileDialog1.ShowDialog()

        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Uploads the current preview to imgur, asking first for an optional title. Only the target
    ''' "imgur" is handled. The upload runs asynchronously: UploadProgressCallback updates the
    ''' page's progress bar, and UploadValuesCompleted reads the returned id and opens the image
    ''' page.
    ''' </summary>
    Public Sub screenshot_upload(ByVal target As String)
        Try
            Dim input As String
            Dim Prompt As String
            Dim title As String
            Dim Defaultt As String
            Dim resultz As Object

            Dim pic_arr As String
            ' Removes the 22-character data URI prefix, leaving the base64 text that goes into the
            ' "image" field.
            pic_arr = WebBrowser1.Document.GetElementById("screenshot_preview").GetAttribute("src").Substring(22)

            If target = "imgur" Then
                Prompt = "Do you want to add a title ?"
                title = "imgur Upload"
                Defaultt = ""

                ' InputBox returns "" when the user cancels or leaves it empty; in that case no
                ' title field is sent.
                resultz = InputBox(Prompt, title, Defaultt)
                If resultz = "" Then resultz = Defaultt

                Using wc As New WebClient
                    AddHandler wc.UploadProgressChanged, AddressOf UploadProgressCallback
                    AddHandler wc.UploadValuesCompleted, AddressOf UploadValuesCompleted
                    wc.Headers.Add("Authorization", "Client-ID YOUR_IMGUR_CLIENT_ID")
                    Dim reqparm As New Specialized.NameValueCollection
                    reqparm.Add("image", pic_arr)
                    If Not resultz = "" Then reqparm.Add("title", resultz)

                    ' The .xml endpoint makes the response XML, which UploadValuesCompleted
                    ' parses.
                    Dim uri As New Uri("https://api.imgur.com/3/image.xml")
                    ' Returns at once; the request goes on in the background and reports through
                    ' the two handlers added above.
                    wc.UploadValuesAsync(uri, "POST", reqparm)

                End Using

            End If

        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Public for the page. It copies every option from the page's form controls into My.Settings,
    ''' switches Timer4 and Timer5 to match the two replay options, saves, and, when a replay option
    ''' is on, makes sure the game folder and its config are set up.
    ''' </summary>
    Public Sub savesettings()
        Try

            ' The checked attribute comes back as text such as "True" or "False", which Visual
            ' Basic converts to the Boolean setting.
            My.Settings.options_mc = Me.WebBrowser1.Document.GetElementById("options_mc").GetAttribute("checked")
            My.Settings.options_cc = Me.WebBrowser1.Document.GetElementById("options_cc").GetAttribute("checked")
            My.Settings.options_other = Me.WebBrowser1.Document.GetElementById("options_other").GetAttribute("checked")
            ' Val turns the selected value into a number and gives 0 for text without digits.
            My.Settings.options_screenshot_quality = Val(Me.WebBrowser1.Document.GetElementById("screenshot_quality").GetAttribute("value"))
            My.Settings.options_profile = Me.WebBrowser1.Document.GetElementById("options_profile").GetAttribute("value")
            My.Settings.options_alternative_capture = Me.WebBrowser1.Document.GetElementById("options_alternative_capture").GetAttribute("checked")
            My.Settings.options_select = Me.WebBrowser1.Document.GetElementById("options_select").GetAttribute("checked")

            My.Settings.options_rr = Me.WebBrowser1.Document.GetElementById("options_rr").GetAttribute("checked")
            ' Timer4 drives the log checks in th_recordreplay, so it follows options_rr directly.
            If My.Settings.options_rr Then
                Timer4.Enabled = True
            Else
                Timer4.Enabled = False
            End If

            My.Settings.options_ur = Me.WebBrowser1.Document.GetElementById("options_ur").GetAttribute("checked")
            ' Timer5 drives uploads, so it follows options_ur.
            If My.Settings.options_ur Then
                Timer5.Enabled = True
            Else
                Timer5.Enabled = False
            End If
            ' folder saved as it's changed
            My.Settings.Save()

            ' The folder step runs after Save, so setHSfolder sees the options just stored.
            If My.Settings.options_ur Or My.Settings.options_rr Then
                If My.Settings.folder = "" Then setHSfolder(False)
                setHSconfig()
            End If
        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Public for the page. It is the reverse of savesettings: it writes the stored options into
    ''' the page's controls and shows the replay server state from ru_online.
    ''' </summary>
    Public Sub setsettings()
        Try
            If My.Settings.options_mc Then Me.WebBrowser1.Document.GetElementById("options_mc").SetAttribute("checked", "checked")
            If My.Settings.options_cc Then Me.WebBrowser1.Document.GetElementById("options_cc").SetAttribute("checked", "checked")
            If My.Settings.options_other Then Me.WebBrowser1.Document.GetElementById("options_other").SetAttribute("checked", "checked")

            Dim quality_select As HtmlElement = Me.WebBrowser1.Document.GetElementById("screenshot_quality")

            Dim quality_options As HtmlElementCollection = quality_select.GetElementsByTagName("option")
            ' Get the potentially matching items
            Dim quality_option As HtmlElement
            Dim quality_default As HtmlElement
            Try
                ' First throws when no option matches the stored value; the inner Catch then
                ' selects the "85" option. If that option is missing too, the exception reaches
                ' the outer Catch and ErrorBox.
                quality_option = quality_options.Cast(Of HtmlElement).First( _
                    Function(el) el.GetAttribute("value") = My.Settings.options_screenshot_quality)
                quality_option.SetAttribute("selected", "true")

            Catch
                ' If nothing is selected, select something
                quality_default = quality_options.Cast(Of HtmlElement).First( _
                    Function(el) el.GetAttribute("value") = "85")
                quality_default.SetAttribute("selected", "true")
            End Try

            Dim profile_select As HtmlElement = Me.WebBrowser1.Document.GetElementById("options_profile")

            Dim profile_options As HtmlElementCollection = profile_select.GetElementsByTagName("option")
            ' Get the potentially matching items
            Dim profile_option As HtmlElement
            Dim profile_default As HtmlElement
            Try
                ' Same fallback as for quality, with "av" as the default profile.
                profile_option = profile_options.Cast(Of HtmlElement).First( _
                    Function(el) el.GetAttribute("value") = My.Settings.options_profile)
                profile_option.SetAttribute("selected", "true")

            Catch
                ' If nothing is selected, select something
                profile_default = profile_options.Cast(Of HtmlElement).First( _
                    Function(el) el.GetAttribute("value") = "av")
                profile_default.SetAttribute("selected", "true")
            End Try

            ' Shows the stored folder path, or an empty string when none is set.
            WebBrowser1.Document.GetElementById("options_folder").InnerHtml = My.Settings.folder
            If My.Settings.options_alternative_capture Then WebBrowser1.Document.GetElementById("options_alternative_capture").SetAttribute("checked", "checked")
            If My.Settings.options_select Then WebBrowser1.Document.GetElementById("options_select").SetAttribute("checked", "checked")
            If My.Settings.options_replay Then WebBrowser1.Document.GetElementById("options_replay").SetAttribute("checked", "checked")
            If My.Settings.options_rr Then WebBrowser1.Document.GetElementById("options_rr").SetAttribute("checked", "checked")
            If My.Settings.options_ur Then WebBrowser1.Document.GetElementById("options_ur").SetAttribute("checked", "checked")

            ' Timer5_Tick sets ru_online to 1 when the status check answers "1" and to 0
            ' otherwise. The value 2 shows no status text.
            If ru_online = 1 Then
                WebBrowser1.Document.GetElementById("ru_s").InnerHtml = "(online)"
            ElseIf ru_online = 2 Then
                WebBrowser1.Document.GetElementById("ru_s").InnerHtml = ""
            Else
                WebBrowser1.Document.GetElementById("ru_s").InnerHtml = "(offline)"
            End If
        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Click-to-pick. When the left button goes down while the game is in front of the cursor, it
    ''' captures the game and finds which card slot the cursor is over. It confirms with two
    ''' template checks that the arena pick screen is showing, then clicks the matching image in the
    ''' page and shows the picked card's name. Timer3 takes over until the button is released, so
    ''' each click is handled once.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Try

            ' The feature works only with the click-select option on and the alternative capture
            ' option off, since it captures by window handle.
            If (My.Settings.options_select = True) And (My.Settings.options_alternative_capture = False) Then
                If (Not GetAsyncKeyState(Keys.LButton) = 0) Then
                    ' Handing off to Timer3 stops the same held-down button from being read again
                    ' on the next Timer2 tick.
                    Timer2.Enabled = False
                    Timer3.Enabled = True

                    ' Without the page's card1 element there is nothing to pick from, so the click
                    ' is ignored.
                    If Not WebBrowser1.Document.GetElementById("card1") Is Nothing Then
                        Dim point As POINTAPI
                        GetCursorPos(point)

                        ' This client's own window is looked up by its caption, which includes the
                        ' version, for the coordinate check below.
                        Dim clienthandle As Integer = FindWindowEx(0, 0, vbNullString, "Valdator.com Client v" & My.Application.Info.Version.ToString)
                        Dim hshandle = CInt(getHShandle())

                        ScreenToClient(clienthandle, point)

                        ' foregroundhandle is the last non-zero foreground window recorded by
                        ' Timer1_Tick. The test requires either the game or this client to be in
                        ' front, and a non-zero game handle.
                        If (foregroundhandle = hshandle Or foregroundhandle = clienthandle) And hshandle Then

                            ' A click inside this client's own bounds is ignored. The y range
                            ' starts at -30 so clicks just above the client area, such as on the
                            ' title bar, are ignored too.
                            If (foregroundhandle = clienthandle) And (point.x > 0 And point.x < Me.Width And point.y > -30 And point.y < Me.Height) Then
                                Debug.Print("inside")
                            Else
                                Dim scrnCap As New ScreenShot.ScreenCapture
                                ' Only hsimageb is replaced here; the other two slot images are
                                ' left as the last scan set them.
                                hsimageb = scrnCap.CaptureWindow(hshandle)

                                If hsimageb.Width > 800 And hsimageb.Height > 600 Then
                                    GetCursorPos(point)
                                    ' Converts the cursor to the game window's client coordinates
                                    ' before g_pos maps it onto the capture.
                                    ScreenToClient(hshandle, point)

                                    ' If g_pos returns Nothing, pos becomes Point(0,0), which then
                                    ' counts only if a slot rectangle contains the origin.
                                    Dim pos = g_pos(hsimageb, New Point(point.x, point.y))
                                    If pos Is Nothing Then pos = New Point
                                    Dim pos2 As Point = pos

                                    ' Shrinking comes after g_pos, so g_pos works with the
                                    ' full-size capture while the crops below use the shrunk one.
                                    hsimageb = img_shrink(hsimageb, 0)

                                    ' pos_card1, pos_card2 and pos_card3 are tested in order, so a
                                    ' point inside more than one rectangle counts for the first.
                                    If pos_card1.Contains(pos2) Then
                                        Dim similarity As Double = 0.875
                                        Dim tm As New AForge.Imaging.ExhaustiveTemplateMatching(similarity)
                                        Dim img As Bitmap
                                        img = copypart(hsimageb, 150, 115, 540, 530, 0)

                                        Dim m As AForge.Imaging.TemplateMatch()

                                        ' The first check matches a fixed screen part against a
                                        ' stored template. The matcher's 0.875 threshold can
                                        ' return a score below the 0.88 required next, and that
                                        ' fails the check.
                                        m = tm.ProcessImage(img, My.Resources.ResourceManager.GetObject("_1408034607_530_540_150_115"))

                                        If m.Length > 0 Then

                                            ' Passing 0.88 moves on to a second, smaller crop
                                            ' checked against a second stored template.
                                            If m(0).Similarity > 0.88 Then
                                                img = copypart(hsimageb, 50, 30, 590, 430, 0)
                                                m = tm.ProcessImage(img, My.Resources.ResourceManager.GetObject("_1408042755_430_590_50_30"))
                                                If m.Length > 0 Then

                                                    ' The second check needs a score above 0.95,
                                                    ' stricter than the first.
                                                    If m(0).Similarity > 0.95 Then

                                                        ' The page's card1 value must be a known _cards key,
                                                        ' both for the balloon text and before the click is
                                                        ' simulated.
                                                        If _cards.ContainsKey(WebBrowser1.Document.GetElementById("card1").GetAttribute("value")) Then
                                                            NotifyIcon1.BalloonTipText = "Picked " & _cards(WebBrowser1.Document.GetElementById("card1").GetAttribute("value")) & "!"
                                                            NotifyIcon1.ShowBalloonTip(1000)
                                                            ' Clicking the page's img1 element lets the page
                                                            ' script handle the pick exactly as a user click
                                                            ' would.
                                                            WebBrowser1.Document.GetElementById("img1").InvokeMember("click")
                                                        Else
                                                            Debug.Print(WebBrowser1.Document.GetElementById("card1").GetAttribute("value") & " not found in card DB")
                                                        End If
                                                    Else
                                                        Debug.Print("similarity 3 too small")
                                                    End If
                                                Else
                                                    Debug.Print("similarity 2 too small")
                                                End If
                                            Else
                                                Debug.Print("similarity 1 too small")
                                            End If
                                        Else
                                            Debug.Print("not in arena select")
                                        End If

                                    ElseIf pos_card2.Contains(pos2) Then
                                        ' Slot 2 repeats the slot 1 checks with the same crops,
                                        ' templates and thresholds, and only the page elements
                                        ' differ.
                                        Dim similarity As Double = 0.875
                                        Dim tm As New AForge.Imaging.ExhaustiveTemplateMatching(similarity)
                                        Dim img As Bitmap
                                        img = copypart(hsimageb, 150, 115, 540, 530, 0)

                                        Dim m As AForge.Imaging.TemplateMatch()

                                        m = tm.ProcessImage(img, My.Resources.ResourceManager.GetObject("_1408034607_530_540_150_115"))

                                        If m.Length > 0 Then

                                            If m(0).Similarity > 0.88 Then
                                                img = copypart(hsimageb, 50, 30, 590, 430, 0)
                                                m = tm.ProcessImage(img, My.Resources.ResourceManager.GetObject("_1408042755_430_590_50_30"))
                                                If m.Length > 0 Then

                                                    If m(0).Similarity > 0.95 Then
                                                        ' Uses the card2 value and img2 element for slot 2.
                                                        If _cards.ContainsKey(WebBrowser1.Document.GetElementById("card2").GetAttribute("value")) Then
                                                            NotifyIcon1.BalloonTipText = "Picked " & _cards(WebBrowser1.Document.GetElementById("card2").GetAttribute("value")) & "!"
                                                            NotifyIcon1.ShowBalloonTip(1000)
                                                            WebBrowser1.Document.GetElementById("img2").InvokeMember("click")
                                                        Else
                                                            Debug.Print(WebBrowser1.Document.GetElementById("card2").GetAttribute("value") & " not found in card DB")
                                                        End If
                                                    Else
                                                        Debug.Print("similarity 3 too small")
                                                    End If
                                                Else
                                                    Debug.Print("similarity 2 too small")
                                                End If
                                            Else
                                                Debug.Print("similarity 1 too small")
                                            End If
                                        Else
                                            Debug.Print("not in arena select")
                                        End If

                                    ElseIf pos_card3.Contains(pos2) Then

                                        ' Slot 3 repeats the same two template checks for the
                                        ' third card position.
                                        Dim similarity As Double = 0.875
                                        Dim tm As New AForge.Imaging.ExhaustiveTemplateMatching(similarity)
                                        Dim img As Bitmap
                                        img = copypart(hsimageb, 150, 115, 540, 530, 0)

                                        Dim m As AForge.Imaging.TemplateMatch()

                                        m = tm.ProcessImage(img, My.Resources.ResourceManager.GetObject("_1408034607_530_540_150_115"))

                                        If m.Length > 0 Then

                                            If m(0).Similarity > 0.88 Then
                                                img = copypart(hsimageb, 50, 30, 590, 430, 0)
                                                m = tm.ProcessImage(img, My.Resources.ResourceManager.GetObject("_1408042755_430_590_50_30"))
                                                If m.Length > 0 Then

                                                    If m(0).Similarity > 0.95 Then

                                                        ' Uses the card3 value and img3 element for slot 3.
                                                        If _cards.ContainsKey(WebBrowser1.Document.GetElementById("card3").GetAttribute("value")) Then
                                                            NotifyIcon1.BalloonTipText = "Picked " & _cards(WebBrowser1.Document.GetElementById("card3").GetAttribute("value")) & "!"
                                                            NotifyIcon1.ShowBalloonTip(1000)
                                                            WebBrowser1.Document.GetElementById("img3").InvokeMember("click")
                                                        Else
                                                            Debug.Print(WebBrowser1.Document.GetElementById("card3").GetAttribute("value") & " not found in card DB")
                                                        End If
                                                    Else
                                                        Debug.Print("similarity 3 too small")
                                                    End If
                                                Else
                                                    Debug.Print("similarity 2 too small")
                                                End If
                                            Else
                                                Debug.Print("similarity 1 too small")
                                            End If
                                        Else
                                            Debug.Print("not in arena select")
                                        End If

                                    Else
                                        ' The cursor was in none of the three card rectangles, so
                                        ' nothing is clicked.
                                        Debug.Print("not within card pos")
                                    End If

                                Else
                                    ' The capture was too small, as with a minimized window, so no
                                    ' position is checked.
                                    Debug.Print(hsimageb.Width & " " & hsimageb.Height)
                                End If
                            End If
                        Else
                            Debug.Print("hs not topmost or no handle " & foregroundhandle & " " & hshandle & GetForeground() & " " & Getcaption() & " " & hshandle)
                        End If
                    Else
                        Debug.Print("card1 not found")
                    End If
                End If
            End If

        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally
            ' Runs on every tick, including ticks with no click, to release the capture bitmaps.
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Waits for the left button to be released, then hands control back to Timer2. This pairing is
    ''' what turns a held button into a single pick.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Try
            If GetAsyncKeyState(Keys.LButton) = 0 Then
                Timer3.Enabled = False
                Timer2.Enabled = True
            End If
        Catch ex As Exception

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Progress handler for the imgur upload. It hides the upload menu, shows the progress block
    ''' and sets the bar width and label. Page errors are swallowed so the upload itself is not
    ''' affected.
    ''' </summary>
    Private Sub UploadProgressCallback(ByVal sender As Object, ByVal e As UploadProgressChangedEventArgs)
        Try
            WebBrowser1.Document.GetElementById("screenshot_imgur_link").SetAttribute("innerhtml", "")
            Dim wcElement As HtmlElement = WebBrowser1.Document.GetElementById("screenshot_upload_menu")
            If Not wcElement Is Nothing Then
                wcElement.Style = "display:none;"
            End If
            wcElement = WebBrowser1.Document.GetElementById("screenshot_upload_progress")
            If Not wcElement Is Nothing Then
                wcElement.Style = "display:block;position: relative;"
            End If
            wcElement = WebBrowser1.Document.GetElementById("screenshot_upload_progress_bar")
            If Not wcElement Is Nothing Then
                ' WebClient reports the send phase of an upload as 0 to 50 percent, so doubling
                ' spreads it over the full bar. Example: 25 becomes a width of 50%.
                wcElement.Style = "width:" & CStr(e.ProgressPercentage * 2) & "%;"
            End If
            wcElement = WebBrowser1.Document.GetElementById("screenshot_upload_progress_text")
            If Not wcElement Is Nothing Then
                ' Byte counts are shown in rounded kilobytes. Example: 153600 bytes sent gives 150
                ' KB.
                wcElement.SetAttribute("innerhtml", "" & CStr(e.ProgressPercentage * 2) & "%, " & CStr(Math.Round(e.BytesSent / 1024)) & " KB / " & CStr(Math.Round(e.TotalBytesToSend / 1024)) & " KB")
            End If
        Catch ex As Exception

        Finally

        End Try
    End Sub


    ''' <summary>
    ''' Completion handler for the imgur upload. It decodes the UTF-8 XML response, reads the id
    ''' element under the root, puts a link into the page and opens it in the default browser. The
    ''' Finally block restores the upload menu whether this succeeds or fails.
    ''' </summary>
    Private Sub UploadValuesCompleted(ByVal sender As Object, ByVal e As UploadValuesCompletedEventArgs)
        Try
            ' Reading e.Result throws when the upload failed or was cancelled, which sends the
            ' error to ErrorBox.
            Dim response As Byte() = e.Result
            Dim responseString As String = (New UTF8Encoding()).GetString(response)
            Debug.Print(responseString)

            Dim doc As New XmlDocument
            ' With no resolver, the response's XML cannot pull in external entities or documents
            ' while it is loaded.
            doc.XmlResolver = Nothing
            doc.LoadXml(responseString)
            Dim rootNode As XmlNode
            rootNode = doc.DocumentElement

            ' The page link and the opened address are both built from the id element's text.
            WebBrowser1.Document.GetElementById("screenshot_imgur_link").SetAttribute("innerhtml", "<a target=""_blank"" href=""http://www.imgur.com/" & doc.DocumentElement("id").InnerText & """>http://www.imgur.com/" & doc.DocumentElement("id").InnerText & "</a>")

            System.Diagnostics.Process.Start("http://www.imgur.com/" & doc.DocumentElement("id").InnerText)

        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        Finally
            ' Always hides the progress block and shows the menu again, so a failed upload does
            ' not leave the progress display stuck.
            Dim wcElement As HtmlElement = WebBrowser1.Document.GetElementById("screenshot_upload_progress")
            If Not wcElement Is Nothing Then
                wcElement.Style = "display:none;position: relative;"
            End If
            wcElement = WebBrowser1.Document.GetElementById("screenshot_upload_menu")
            If Not wcElement Is Nothing Then
                wcElement.Style = "display:block;"
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the user confirms a name in the save dialog. It remembers the path in settings,
    ''' rebuilds the bitmap from the preview's data URI and writes it as JPEG.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        Try
            ' Stored in imgsaveto before the write, so the path is kept even if saving fails.
            My.Settings.imgsaveto = SaveFileDialog1.FileName
            My.Settings.Save()
            Dim bmp As Bitmap = Base64ToImage(WebBrowser1.Document.GetElementById("screenshot_preview").GetAttribute("src").Substring(22))
            bmp.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Jpeg)
        Catch ex As Exception
            ErrorBox.TextBox1.Text = ex.ToString
            ErrorBox.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Housekeeping tick. It records the foreground window for Timer2_Tick and, while the replays
    ''' page is shown and idle, writes the file counts of the failed, guest and recorded folders
    ''' into the page. Errors are swallowed.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Dim handle = CInt(GetForegroundWindow())

            If Not handle = 0 Then
                ' A zero handle, such as during a window switch, keeps the last known value, so
                ' foregroundhandle is never reset to 0 here.
                foregroundhandle = handle
            Else
            End If

            If drawtracking Then
                ' Counts are only written when replay tracking is on, the page URL contains
                ' "site=replays" and the browser has finished loading.
                If WebBrowser1.Url.ToString.ToLower.IndexOf("site=replays") > -1 And Not WebBrowser1.IsBusy Then

                    Dim di As New IO.DirectoryInfo(My.Application.Info.DirectoryPath & "\replay\failed")
                    Dim aryFi As IO.FileInfo() = di.GetFiles()

                    ' Counts every file in the folder, whatever its extension.
                    WebBrowser1.Document.GetElementById("r_uf").InnerHtml = aryFi.Length

                    di = New IO.DirectoryInfo(My.Application.Info.DirectoryPath & "\replay\guest")
                    aryFi = di.GetFiles()

                    WebBrowser1.Document.GetElementById("r_guest").InnerHtml = aryFi.Length

                    di = New IO.DirectoryInfo(My.Application.Info.DirectoryPath & "\replay\recorded")
                    aryFi = di.GetFiles()

                    WebBrowser1.Document.GetElementById("r_wfu").InnerHtml = aryFi.Length

                End If
            End If


        Catch ex As Exception

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Starts a log pass when an upload key exists, tracking is on and recording is enabled. The
    ''' timer disables itself first, and updatet4 re-enables it when the pass ends. With no key or
    ''' no folder, both replay options are switched off and saved, and both timers stop.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        Try
            If Not My.Settings.uploadkey = "" And drawtracking Then
                If My.Settings.options_rr Then
                    ' Disabling before starting the worker keeps later ticks from launching a
                    ' second pass while one is running.
                    Timer4.Enabled = False
                    th4 = New BackgroundWorker
                    AddHandler th4.DoWork, AddressOf th_recordreplay
                    If th4.IsBusy Then th4.CancelAsync()
                    th4.RunWorkerAsync()
                End If
            Else
                ' Here the options are cleared in settings and saved. Until savesettings or a
                ' folder change, both timers stay off.
                My.Settings.options_rr = False
                My.Settings.options_ur = False
                My.Settings.Save()
                Timer5.Enabled = False
                Timer4.Enabled = False

            End If
        Catch ex As Exception

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Upload tick. It takes the first file in replay\recorded and, if it is a .gz, checks the
    ''' server status and then uploads it. The file is then moved or kept according to the reply's
    ''' prefix. The timer is off while the tick runs, and Finally turns it back on, even after Exit
    ''' Sub or an exception.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        Try
            ' Switching off first stops a slow synchronous upload from starting another tick.
            Timer5.Enabled = False
            If Not My.Settings.uploadkey = "" And drawtracking Then

                If My.Settings.options_ur Then
                    If Directory.Exists(My.Application.Info.DirectoryPath & "\replay\recorded") Then

                        Dim di As New IO.DirectoryInfo(My.Application.Info.DirectoryPath & "\replay\recorded")
                        Dim aryFi As IO.FileInfo() = di.GetFiles()

                        If aryFi.Length > 0 Then

                            ' Only the first entry returned by GetFiles is handled per tick; any
                            ' other file waits for later ticks.
                            If aryFi(0).Extension = ".gz" Then

                                Dim ru_url As String = "http://www.valdator.example/replays/status.php?v=" & My.Application.Info.Version.ToString.Replace(".", "") & "&key=" & My.Settings.uploadkey

                                Dim client As New WebClient
                                Dim stream As IO.StreamReader = New StreamReader(client.OpenRead(ru_url))
                                ' Visual Basic compares the reply text to the number 1 by
                                ' converting it. "1" passes, any other number sets the offline
                                ' state, and text that is not a number throws into the Catch.
                                If Not stream.ReadToEnd() = 1 Then
                                    stream.Close()
                                    ' ru_online = 0 makes setsettings show "(offline)". Exit Sub
                                    ' still runs the Finally block that re-enables the timer.
                                    ru_online = 0
                                    Exit Sub
                                End If
                                stream.Close()
                                ' The value 1 makes setsettings show "(online)".
                                ru_online = 1

                                Debug.Print(aryFi(0).FullName)


                                Dim url As String = "http://www.valdator.example/replays/upload.php?v=" & My.Application.Info.Version.ToString.Replace(".", "") & "&key=" & My.Settings.uploadkey

                                Dim client2 As New WebClient
                                client2.Headers.Add("Content-Type", "binary/octet-stream")
                                ' Sends the file's bytes as the request body with the binary
                                ' content type set above. The reply is read as UTF-8 text, and its
                                ' prefix decides what happens to the file.
                                Dim result As Byte() = client2.UploadFile(New Uri(url), "POST", aryFi(0).FullName)
                                Dim responseAsString As String = Encoding.UTF8.GetString(result, 0, result.Length)

                                ' "[DONE]" copies the archive into uploaded and deletes it here.
                                ' th_recordreplay checks that folder too, so the game is not
                                ' stored again. "[SPAM]" leaves the file in place for a later
                                ' tick.
                                If responseAsString.StartsWith("[DONE]") Then
                                    FileCopy(aryFi(0).FullName, My.Application.Info.DirectoryPath & "\replay\uploaded\" & aryFi(0).Name)
                                    File.Delete(aryFi(0).FullName)
                                ElseIf responseAsString.StartsWith("[SPAM]") Then
                                Else
                                    ' An invalid key shows the server text and turns uploads off
                                    ' in settings; the file stays in recorded.
                                    If responseAsString.StartsWith("[ERROR]Invalid Key") Then
                                        MsgBox(responseAsString, , "Replay Upload")
                                        My.Settings.options_ur = False
                                        My.Settings.Save()
                                    ElseIf responseAsString.StartsWith("[ERROR]Not a replay") Then
                                        ' Files the server refuses, as not a replay or a
                                        ' duplicate, move to failed. Timer1_Tick counts them
                                        ' there, and th_recordreplay checks that folder too.
                                        FileCopy(aryFi(0).FullName, My.Application.Info.DirectoryPath & "\replay\failed\" & aryFi(0).Name)
                                        File.Delete(aryFi(0).FullName)
                                    ElseIf responseAsString.StartsWith("[ERROR]Duplicate File") Then
                                        FileCopy(aryFi(0).FullName, My.Application.Info.DirectoryPath & "\replay\failed\" & aryFi(0).Name)
                                        File.Delete(aryFi(0).FullName)
                                    ElseIf responseAsString.StartsWith("[DISABLE]Upload") Then
                                        ' The server can switch uploads off; the file stays in
                                        ' recorded.
                                        My.Settings.options_ur = False
                                        My.Settings.Save()
                                    Else

                                    End If
                                End If
                                ' Reloads the replays page so its counts and lists reflect the
                                ' changed folders.
                                If WebBrowser1.Url.ToString.ToLower.IndexOf("site=replays") > -1 Then WebBrowser1.Refresh()

                            Else
                                ' A first file without the .gz extension is deleted from recorded.
                                File.Delete(My.Application.Info.DirectoryPath & "\replay\recorded\" & aryFi(0).Name)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Debug.Print(ex.ToString)
        Finally
            ' Runs on every way out of the tick, so uploads keep being checked. Whether a tick
            ' does any work still depends on the key, drawtracking and options_ur.
            Timer5.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Two 32-bit fields in Win32 POINT order, passed ByRef to GetCursorPos and ScreenToClient,
    ''' which write through them. Reordering or widening the fields would break those calls.
    ''' </summary>
    Public Structure POINTAPI
        Public x As Integer
        Public y As Integer
    End Structure
End Class
