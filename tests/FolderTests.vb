Imports System.IO
Imports NUnit.Framework

<TestFixture>
Public Class FolderTests

    ' setHSconfig writes the game's log config; draw tracking runs for a game folder only.
    <Test>
    Public Sub LogConfigIsWrittenAndTrackingFollowsTheFolder()
        Dim config As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Blizzard", "Hearthstone", "log.config")
        ValdaTor.drawtracking = False
        ' The temp folder is no game folder, so setHSconfig must leave drawtracking off.
        ValdaTor.My.Settings.folder = Path.GetTempPath()
        ValdaTor.setHSconfig()
        Assert.IsFalse(ValdaTor.drawtracking)

        ' Deleting the config first makes the later check see lines this call wrote rather than a
        ' leftover file.
        File.Delete(config)
        ValdaTor.My.Settings.folder = GameFolder("")
        ValdaTor.setHSconfig()
        Assert.IsTrue(ValdaTor.drawtracking)
        ' These lines only need to be present; the config may hold others in any order.
        CollectionAssert.IsSubsetOf({"[Power]", "[Zone]", "LogLevel=1", "ConsolePrinting=true"}, File.ReadAllLines(config))
    End Sub

End Class
