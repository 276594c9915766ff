Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Windows.Forms
Imports NUnit.Framework

' Replay upload (Timer5) and the replay counters, with the stand-in server.
<TestFixture>
Public Class UploadTests
    Inherits ReplayFixture

    Private Function Folder(ByVal name As String) As String
        Return Path.Combine(AppFolder, "replay", name)
    End Function

    ''' <summary>
    ''' The inner Using closes the GZipStream before ToArray, which writes its last block and footer
    ''' into ms; reading ms inside it would give a cut-off stream.
    ''' </summary>
    Private Shared Function Gzip(ByVal text As String) As Byte()
        Using ms As New MemoryStream
            Using gz As New GZipStream(ms, CompressionMode.Compress)
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(text)
                gz.Write(bytes, 0, bytes.Length)
            End Using
            Return ms.ToArray
        End Using
    End Function

    Private Shared Function GameLog() As String
        ' Mod binds before +, so the value is 100000000 plus the ticks mod 900000000, a nine-digit
        ' number such as 100000005 for a remainder of 5, which varies with the clock from call to
        ' call.
        Return ReplayTests.Game.Replace("1408034607", CStr(100000000 + Now.Ticks Mod 900000000))
    End Function

    ''' <summary>
    ''' Timer4 is stopped and recording is off, so only Timer5 moves files, and replay\recorded is
    ''' emptied so it holds just the test's own file.
    ''' </summary>
    <SetUp>
    Public Sub UploadsOn()
        LoadPage("http://www.valdator.example/clientv3.php")
        Main.Timer4.Enabled = False
        ValdaTor.My.Settings.options_rr = False
        ValdaTor.My.Settings.options_ur = True
        ValdaTor.drawtracking = True
        For Each old In Directory.GetFiles(Folder("recorded"))
            File.Delete(old)
        Next
    End Sub

    ' One file in replay\recorded, then Timer5 until the condition holds.
    Private Function Upload(ByVal name As String, ByVal content As Byte(), ByVal condition As Func(Of Boolean)) As Boolean
        File.WriteAllBytes(Path.Combine(Folder("recorded"), name), content)
        Main.Timer5.Interval = 100
        Main.Timer5.Enabled = True
        ' Finally stops Timer5 even when Pump gives up after 10 seconds and answers False, so no
        ' upload runs on into the next step.
        Try
            Return Pump(condition, 10)
        Finally
            Main.Timer5.Enabled = False
        End Try
    End Function

    ''' <summary>
    ''' A function rather than a value, so Pump can poll it; the tests call it with () for a check
    ''' at that moment.
    ''' </summary>
    Private Function Gone(ByVal name As String) As Func(Of Boolean)
        Return Function() Not File.Exists(Path.Combine(Folder("recorded"), name))
    End Function

    ' The server's answer decides where a replay goes; a file that is not .gz is deleted.
    <Test>
    Public Sub UploadedReplaysGoWhereTheServerSays()
        Dim game As Byte() = Gzip(GameLog())
        Assert.IsTrue(Upload("a.gz", game, Gone("a.gz")))
        Assert.IsTrue(File.Exists(Path.Combine(Folder("uploaded"), "a.gz")))
        Assert.AreEqual(1, ValdaTor.ru_online)
        ' Sending the same bytes again under another name puts the second file in failed.
        Assert.IsTrue(Upload("b.gz", game, Gone("b.gz")))
        Assert.IsTrue(File.Exists(Path.Combine(Folder("failed"), "b.gz")), "duplicate")
        Assert.IsTrue(Upload("c.gz", Gzip("no game here"), Gone("c.gz")))
        Assert.IsTrue(File.Exists(Path.Combine(Folder("failed"), "c.gz")), "not a replay")
        ' A file that is not .gz leaves recorded but lands in neither uploaded nor failed.
        Assert.IsTrue(Upload("d.txt", game, Gone("d.txt")))
        Assert.IsFalse(File.Exists(Path.Combine(Folder("failed"), "d.txt")) Or File.Exists(Path.Combine(Folder("uploaded"), "d.txt")))
    End Sub

    ' An invalid key or disabled uploads turn upload off; the replay stays.
    <Test>
    Public Sub InvalidKeyOrDisabledUploadsTurnUploadOff()
        ValdaTor.My.Settings.uploadkey = "not-a-key"
        ' OK is queued for the message box the upload can show here.
        Answer(DialogResult.OK)
        Assert.IsTrue(Upload("e.gz", Gzip(GameLog()), Function() Not ValdaTor.My.Settings.options_ur))
        Assert.IsFalse(Gone("e.gz")())

        ' The page is loaded again and options_ur switched back on, since the first half left
        ' upload off.
        LoadPage("http://www.valdator.example/clientv3.php")
        ValdaTor.My.Settings.options_ur = True
        ' The server's console takes "disable"; Finally sends "enable" so that later tests can
        ' upload again.
        Session.Tell("disable")
        Try
            Assert.IsTrue(Upload("e.gz", Gzip(GameLog()), Function() Not ValdaTor.My.Settings.options_ur))
            Assert.IsFalse(Gone("e.gz")())
        Finally
            Session.Tell("enable")
        End Try
    End Sub

    ' While the server is offline the replay stays and the options say so.
    <Test>
    Public Sub OfflineServerLeavesTheReplay()
        Session.Tell("offline")
        Try
            ' ru_online reads 0 once Timer5 has met the server offline, and setsettings then shows
            ' (offline).
            Assert.IsTrue(Upload("f.gz", Gzip(GameLog()), Function() ValdaTor.ru_online = 0))
            Assert.IsFalse(Gone("f.gz")())
            Main.setsettings()
            Assert.AreEqual("(offline)", PageElement("ru_s").InnerHtml)
        Finally
            Session.Tell("online")
        End Try
    End Sub

    ' On the replays page Timer1 writes the counts of the replay folders.
    <Test>
    Public Sub ReplaysPageShowsTheFolderCounts()
        File.WriteAllText(Path.Combine(Folder("recorded"), "g.gz"), "")
        File.WriteAllText(Path.Combine(Folder("guest"), "h.gz"), "")
        LoadPage("http://www.valdator.example/clientv3.php?site=replays")
        ' The counts are read after LoadPage, in the order failed, guest, recorded, which matches
        ' r_uf, r_guest, r_wfu below.
        Dim counts As String() = {"failed", "guest", "recorded"}.Select(Function(f) CStr(Directory.GetFiles(Folder(f)).Length)).ToArray
        ' Timer1 writes the counts some time after the page loads, so the test waits on r_wfu
        ' before comparing all three.
        Assert.IsTrue(Pump(Function() PageElement("r_wfu").InnerHtml = counts(2), 5))
        Assert.AreEqual(counts, {PageElement("r_uf").InnerHtml, PageElement("r_guest").InnerHtml, PageElement("r_wfu").InnerHtml})
    End Sub

    ' End to end: with recording and upload on, Timer4 records a finished game of the log
    ' and Timer5 uploads it.
    <Test>
    Public Sub FinishedGameIsRecordedThenUploaded()
        Dim log As String = GameLog()
        ' "TURN_START value=" is 17 characters long, so the slice starts at the value and Split on
        ' CR keeps the rest of that line; for 100000005 the name is MD5StringHash("100000005") &
        ' ".gz".
        Dim replay As String = ValdaTor.MD5StringHash(log.Substring(log.IndexOf("TURN_START value=") + 17).Split(CChar(vbCr))(0)) & ".gz"
        ValdaTor.My.Settings.folder = GameFolder(log)
        ValdaTor.My.Settings.options_rr = True
        Main.Timer4.Interval = 100
        Main.Timer5.Interval = 100
        ' Timer4 records into replay\recorded while Timer5 moves the file on to uploaded; Finally
        ' stops both and turns recording off for later tests.
        Main.Timer4.Enabled = True
        Main.Timer5.Enabled = True
        Try
            Assert.IsTrue(Pump(Function() File.Exists(Path.Combine(Folder("uploaded"), replay)), 15))
        Finally
            Main.Timer4.Enabled = False
            Main.Timer5.Enabled = False
            ValdaTor.My.Settings.options_rr = False
        End Try
    End Sub

End Class
