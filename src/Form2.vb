''' <summary>
''' Shows a deck page in WebBrowser1 and keeps it in step with Hearthstone's output_log.txt, so
''' drawn cards disappear from the list and returned cards come back. Loading the page turns on
''' Timer1, and each tick while drawtracking is set reads the log, hands the unread text to
''' check_log, and saves the read length in hslog_last. check_log finds card moves and calls the
''' page's removecard, addcard and builddeck scripts. cardrawlist holds the entity ids already
''' removed and persists between ticks. ComVisible and ObjectForScripting expose public members such
''' as resizeform to the page's script.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)>
Public Class Form2

    Dim th As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Entity ids, not card codes, so two copies of one card count separately; a rescan can meet a
    ''' move already handled, and this list stops it being removed twice.
    ''' </summary>
    Dim cardrawlist As New List(Of Integer)
    Dim matchdata(100, 20) As String

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
        Else
            ' Stops ticks against the old page; DocumentCompleted turns the timer back on once the
            ' new deck has loaded.
            Timer1.Enabled = False
            ' Zero makes the next read rescan from the last CREATE_GAME marker rather than only
            ' appended text, and the rescan removes every card drawn so far from the new page.
            hslog_last = 0
            ' Emptied so the rescan's moves are not skipped as already handled.
            cardrawlist.Clear()
            WebBrowser1.Navigate("http://www.deckstats.example/deckpopout.php?id=" & TextBox1.Text)
        End If
    End Sub
    Private Sub check_log(data As String)
        Dim Delimiters() As String = {vbCrLf}
        Dim DataAr() As String = data.Split(Delimiters, StringSplitOptions.None)

        ' Each line has its own Try, so a line that fails to parse is skipped and the rest are
        ' still read.
        For Each line In DataAr
            Try
                'first play through a game
                If line.IndexOf("zone from  -> FRIENDLY HAND") > 0 And data.IndexOf("ChoiceType=MULLIGAN") > -1 Then
                    ' For a line holding "id=45 cardId=ABC_1 player=1", scind points past
                    ' "cardId=", ecind at the next space, giving cardid "ABC_1", while the last
                    ' "id=" gives idnum "45".
                    Dim scind As Integer = line.IndexOf("cardId=") + 7
                    Dim ecind As Integer = line.IndexOf(" ", scind)
                    Dim cardid As String = ""
                    Dim s2 As Integer = line.LastIndexOf("id=") + 3
                    Dim e2 As Integer = line.IndexOf(" ", s2)
                    Dim idnum As String = ""
                    If scind > 0 And ecind > 0 And ecind > scind Then

                        ' If no space follows the id, e2 is -1 and Substring throws, dropping the
                        ' line through the Catch.
                        idnum = line.Substring(s2, e2 - s2)
                        cardid = line.Substring(scind, ecind - scind)
                        ' idnum is converted to Integer to search the list, so a non-numeric id
                        ' also ends in the Catch.
                        If cardrawlist.Contains(idnum) = False And cardid <> "" Then
                            cardrawlist.Add(idnum)
                            Debug.Print("removed " & cardid)
                            WebBrowser1.Document.InvokeScript("removecard", New Object() {cardid})
                        End If
                    End If


                ElseIf line.IndexOf("zone from FRIENDLY DECK ->") > 0 Then
                    Dim scind As Integer = line.IndexOf("cardId=") + 7
                    Dim ecind As Integer = line.IndexOf(" ", scind)
                    Dim cardid As String = ""
                    Dim s2 As Integer = line.LastIndexOf("id=") + 3
                    Dim e2 As Integer = line.IndexOf(" ", s2)
                    Dim idnum As String = ""
                    If scind > 0 And ecind > 0 And ecind > scind Then

                        idnum = line.Substring(s2, e2 - s2)
                        cardid = line.Substring(scind, ecind - scind)
                        If cardrawlist.Contains(idnum) = False And cardid <> "" Then
                            cardrawlist.Add(idnum)
                            Debug.Print("removed " & cardid)
                            WebBrowser1.Document.InvokeScript("removecard", New Object() {cardid})
                        End If
                    End If

                ElseIf line.IndexOf("zone from FRIENDLY HAND -> FRIENDLY DECK") > 0 Then
                    Dim scind As Integer = line.IndexOf("cardId=") + 7
                    Dim ecind As Integer = line.IndexOf(" ", scind)
                    Dim cardid As String = ""
                    Dim s2 As Integer = line.LastIndexOf("id=") + 3
                    Dim e2 As Integer = line.IndexOf(" ", s2)
                    Dim idnum As String = ""
                    If scind > 0 And ecind > 0 And ecind > scind Then

                        idnum = line.Substring(s2, e2 - s2)
                        cardid = line.Substring(scind, ecind - scind)

                        If cardid <> "" Then
                            ' Forgetting the id lets the card be removed again when it is drawn
                            ' later.
                            cardrawlist.Remove(idnum)
                            Debug.Print("added " & cardid)
                            WebBrowser1.Document.InvokeScript("addcard", New Object() {cardid})
                        End If
                    End If

                ElseIf line.IndexOf("tag=STEP value=FINAL_GAMEOVER") > 0 Then
                    ' At game end the list is forgotten and builddeck rebuilds the full deck.
                    cardrawlist.Clear()
                    WebBrowser1.Document.InvokeScript("builddeck")
                    Debug.Print("deck reset")
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub
    Private Sub log()
        If drawtracking = True Then

            Try
                ' ReadWrite sharing lets the game keep writing while the file is read.
                Using fs As IO.FileStream = New System.IO.FileStream(My.Settings.folder & "\Hearthstone_Data\output_log.txt", System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
                    Dim sr As IO.StreamReader = New System.IO.StreamReader(fs)
                    ' The whole file is read on every tick; only the part beyond hslog_last is
                    ' parsed.
                    Dim data As String = sr.ReadToEnd
                    Dim scind As Integer = 0
                    Dim ecind As Integer = 0
                    Dim line As Integer = 0
                    ' Equal lengths mean nothing new was written, so the tick does nothing.
                    If data.Length <> hslog_last Then

                        If hslog_last = 0 Then
                            Dim si_0 As Integer = data.LastIndexOf("[Power] GameState.DebugPrintPower() - CREATE_GAME")
                            ' With no marker, or one at index 0, nothing is parsed, but the length
                            ' is still saved, so later ticks read only new text.
                            If si_0 > 0 Then

                                Dim NewData As String = data.Substring(si_0, data.Length - si_0)
                                check_log(NewData)
                            End If
                        ElseIf hslog_last > 0 And hslog_last < data.Length Then

                            ' For example, with hslog_last 1000 and a 1200-character log, only the
                            ' last 200 characters are parsed and 1200 is saved.
                            Dim NewData As String = data.Substring(hslog_last)
                            check_log(NewData)
                        ElseIf hslog_last > data.Length Then
                            ' A shorter log is a new one: the next tick reads it from its last
                            ' CREATE_GAME marker.
                            hslog_last = 0
                            Return
                        End If


                        ' The other branches record the current length, so the next tick reads only
                        ' text appended after it.
                        hslog_last = data.Length

                    End If
                End Using

            Catch ex As Exception
                ' Any read failure ends polling for good until a new page load turns the timer on
                ' again.
                Timer1.Enabled = False
                MsgBox("Uh Oh, there was a problem! Automatic draw-tracking stopped.", MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        If drawtracking = True Then
            log()
            Return
        End If


    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Public so the page's script can call it; the form is kept 70 pixels taller than the browser.
    ''' </summary>
    Public Sub resizeform(size As Integer)
        WebBrowser1.Height = size
        Me.Height = size + 70
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If My.Settings.folder = "" Then
                ' Runs only with no saved folder; the second test then sees any folder it stored.
                setHSfolder(True)
            End If
            If My.Settings.folder <> "" Then
                'set manual hs folder
                Call setHSconfig()

            End If
        Catch ex As Exception
            ' The deck page still opens after this message, so the deck can be tracked by hand.
            MsgBox("There was an error! Automatic draw-tracking is not working. You can ignore this and track it manually or contact me with details. Details:" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation)
        End Try

        WebBrowser1.AllowWebBrowserDrop = False
        WebBrowser1.IsWebBrowserContextMenuEnabled = False
        WebBrowser1.WebBrowserShortcutsEnabled = False
        WebBrowser1.ObjectForScripting = Me
        WebBrowser1.ScriptErrorsSuppressed = True

        ' Takes the deck id from the "link" variable in Form1's page; an empty value leaves the
        ' text box as it is.
        If Trim(Form1.WebBrowser1.Document.InvokeScript("eval", New Object() {"link"})) <> "" Then
            TextBox1.Text = Trim(Form1.WebBrowser1.Document.InvokeScript("eval", New Object() {"link"}))

        End If
        If TextBox1.Text <> "" Then
            ' Completing this navigation starts the timer through DocumentCompleted.
            WebBrowser1.Navigate("http://www.deckstats.example/deckpopout.php?id=" & TextBox1.Text)

        End If

    End Sub

End Class
