Imports System.IO
Imports System.IO.Compression
Imports NUnit.Framework

<TestFixture>
Public Class ReplayTests
    Inherits ReplayFixture

    Const FilenameLine As String = "(Filename: C:/buildslave/unity/build/artifacts/generated/common/runtime/UnityEngineDebugBindings.gen.cpp Line: 10042)"

    ' The first turn stands at an index that shares no bit with local=True's: the two are looked
    ' for one by one, not And-ed.
    Public Const Game As String =
        "[Power] GameState.DebugPrintPower() - CREATE_GAME" & vbCrLf &
        "[Zone] ZoneChangeList.ProcessChanges() - id=1 local=True [name=Wisp id=4 zone=HAND zonePos=0 cardId=CS2_231 player=1] zone from  -> FRIENDLY HAND" & vbCrLf &
        FilenameLine & vbCrLf &
        "[Power] GameState.DebugPrintPower() - TAG_CHANGE Entity=GameEntity tag=TURN_START value=1408034607" & vbCrLf &
        "[Power] GameState.DebugPrintPower() - TAG_CHANGE Entity=GameEntity tag=STEP value=FINAL_GAMEOVER" & vbCrLf

    Private ReadOnly Property Recorded As String
        Get
            Return Path.Combine(AppFolder, "replay", "recorded")
        End Get
    End Property

    ' Timer4 as the program runs it, on a game folder holding the log.
    Private Sub Record(ByVal log As String)
        ValdaTor.My.Settings.folder = GameFolder(log)
        ValdaTor.My.Settings.uploadkey = "key"
        ValdaTor.My.Settings.options_rr = True
        ValdaTor.drawtracking = True
        For Each old In Directory.GetFiles(Recorded)
            File.Delete(old)
        Next
        Main.Timer4.Interval = 50
        Main.Timer4.Enabled = True
        ' Timer4 stops while th_recordreplay runs and is started again when it has finished.
        Pump(Function() Not Main.Timer4.Enabled, 5)
        Pump(Function() Main.Timer4.Enabled, 10)
        Main.Timer4.Enabled = False
    End Sub

    ' The newest finished game lands gzipped in replay\recorded, named by the MD5 of its
    ' first turn's time, without its Filename: lines.
    <Test>
    Public Sub FinishedGameIsRecordedWithoutFilenameLines()
        Record("[Power] GameState.DebugPrintPower() - CREATE_GAME" & vbCrLf & "older game" & vbCrLf & Game)
        Dim replay As String = Path.Combine(Recorded, ValdaTor.MD5StringHash("1408034607") & ".gz")
        Assert.AreEqual({replay}, Directory.GetFiles(Recorded))
        Using reader As New StreamReader(New GZipStream(File.OpenRead(replay), CompressionMode.Decompress))
            Assert.AreEqual(Game.Replace(FilenameLine & vbCrLf, "") & vbCrLf, reader.ReadToEnd)
        End Using
    End Sub

    <Test>
    Public Sub GameWithoutGameOverIsNotRecorded()
        Record(Game & "[Power] GameState.DebugPrintPower() - CREATE_GAME" & vbCrLf & Game.Substring(Game.IndexOf("[Zone]")).Replace("FINAL_GAMEOVER", "MAIN_READY"))
        Assert.IsEmpty(Directory.GetFiles(Recorded))
    End Sub

End Class
