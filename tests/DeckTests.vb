Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports NUnit.Framework

' The deck pop-out (Form2) and its draw tracking, and the links that leave the page.
<TestFixture>
Public Class DeckTests

    Const Zone As String = "[Zone] ZoneChangeList.ProcessChanges() - id=1 local=True [name=Card "

    Private Function Move(ByVal id As Integer, ByVal card As String, ByVal change As String) As String
        Return Zone & "id=" & id & " zone=HAND zonePos=1 cardId=" & card & " player=1] zone from " & change & vbCrLf
    End Function

    ' deckpopout opens the deck page of the page's link; the game's log turns into
    ' removecard, addcard and builddeck, each drawn card once however often its line is read.
    <Test>
    Public Sub DeckPopoutFollowsTheGameLog()
        LoadPage("http://www.valdator.example/clientv3.php")
        Dim link As String = PageElement("deck_link").InnerHtml
        Dim log As String = GameFolder("[Power] GameState.DebugPrintPower() - CREATE_GAME" & vbCrLf & "old game" & vbCrLf &
            "[Power] GameState.DebugPrintPower() - CREATE_GAME" & vbCrLf & "[Power] GameState.SendChoices() - id=1 ChoiceType=MULLIGAN" & vbCrLf &
            Move(4, "CS2_231", " -> FRIENDLY HAND") & Move(5, "EX1_029", " -> FRIENDLY HAND"))
        ValdaTor.My.Settings.folder = log
        log = Path.Combine(log, "Hearthstone_Data", "output_log.txt")
        ValdaTor.hslog_last = 0
        Dim calls = PageCalls()
        Main.deckpopout()
        Dim deck = ValdaTor.My.Forms.Form2
        Try
            Assert.IsTrue(Pump(Function() deck.WebBrowser1.Document IsNot Nothing AndAlso Not deck.WebBrowser1.IsBusy, 15))
            Assert.AreEqual(link, deck.TextBox1.Text)
            Assert.AreEqual("http://www.deckstats.example/deckpopout.php?id=" & link, deck.WebBrowser1.Url.ToString)

            Assert.IsTrue(Pump(Function() calls.ToString.Contains("Form2 removecard(""EX1_029"")"), 5))
            File.AppendAllText(log, Move(5, "EX1_029", "FRIENDLY HAND -> FRIENDLY DECK") & Move(6, "CS2_023", "FRIENDLY DECK -> FRIENDLY HAND"))
            Assert.IsTrue(Pump(Function() calls.ToString.Contains("Form2 removecard(""CS2_023"")"), 5))
            StringAssert.Contains("Form2 addcard(""EX1_029"")", calls.ToString)
            ' Loading the deck again mid-game removes the cards drawn so far from the new page.
            calls.GetStringBuilder.Clear()
            deck.Button1.PerformClick()
            Assert.IsTrue(Pump(Function() calls.ToString.Contains("Form2 removecard(""CS2_023"")"), 15))
            ValdaTor.hslog_last = 0
            File.AppendAllText(log, "[Power] GameState.DebugPrintPower() - TAG_CHANGE Entity=GameEntity tag=STEP value=FINAL_GAMEOVER" & vbCrLf)
            Assert.IsTrue(Pump(Function() calls.ToString.Contains("Form2 builddeck()"), 5))
            For Each card In {"CS2_231", "CS2_023"}
                Assert.AreEqual(1, Regex.Matches(calls.ToString, "removecard\(""" & card & """\)").Count, card)
            Next

            deck.resizeform(500)
            Assert.AreEqual(570, deck.Height)
            deck.TextBox1.Text = ""
            deck.Button1.PerformClick()
            Assert.IsFalse(deck.WebBrowser1.IsBusy)
            deck.TextBox1.Text = "other"
            deck.Button1.PerformClick()
            Assert.IsTrue(Pump(Function() Not deck.WebBrowser1.IsBusy, 15))
            Assert.AreEqual("http://www.deckstats.example/deckpopout.php?id=other", deck.WebBrowser1.Url.ToString)

            ' A log that vanishes stops the tracking, with its message.
            Assert.IsTrue(Pump(Function() deck.Timer1.Enabled, 5))
            File.Delete(log)
            Answer(DialogResult.OK)
            Assert.IsTrue(Pump(Function() Not deck.Timer1.Enabled, 5))
        Finally
            deck.Close()
        End Try
    End Sub

    ' A saved deck's link goes into the deck window; an empty one does nothing.
    <Test>
    Public Sub SavedDeckLinkGoesIntoTheDeckWindow()
        ValdaTor.My.Forms.Form2.TextBox1.Text = "old"
        Main.clientsaved("")
        Assert.AreEqual("old", ValdaTor.My.Forms.Form2.TextBox1.Text)
        Main.clientsaved("abc")
        Assert.AreEqual("abc", ValdaTor.My.Forms.Form2.TextBox1.Text)
        For Each box In Application.OpenForms.OfType(Of ValdaTor.ErrorBox).ToArray
            box.Close()
        Next
    End Sub

    ' A link that would open a new window of the page is cancelled.
    <Test>
    Public Sub LinksDoNotOpenWindowsOfThePage()
        LoadPage("http://www.valdator.example/clientv3.php")
        Dim calls = PageCalls()
        Mono.WebKit.WebBrowser.Command("Form1 :newwindow about:blank")
        Assert.AreEqual("about:blank", Main.WebBrowser1.StatusText)
        Assert.AreEqual("", calls.ToString)
    End Sub

End Class
