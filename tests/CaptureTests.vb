Imports System.Drawing
Imports NUnit.Framework

<TestFixture>
Public Class CaptureTests

    ' The capture that the card scan, the auto-pick and the screenshots rest on.
    <Test>
    Public Sub GameWindowIsFoundAndCapturedBothWays()
        ' No game window is open yet, so the handle lookup must answer zero before the test opens
        ' one.
        Assert.AreEqual(0, CInt(ValdaTor.getHShandle()))
        Dim picture As Bitmap = DraftPicture(True, Nothing, "0ibKApG")
        Using game = OpenGame(picture)
            Dim handle As IntPtr = ValdaTor.getHShandle()
            Assert.AreNotEqual(0, CInt(handle))
            Dim captured As Bitmap = New ValdaTor.ScreenShot.ScreenCapture().CaptureWindow(handle)
            ' The direct window capture and TakeScreenshot must each match the drawn picture in
            ' size and in ARGB at three sample points, the point naming any failure.
            For Each shot As Bitmap In {captured, ValdaTor.TakeScreenshot()}
                Assert.AreEqual(picture.Size, shot.Size)
                For Each p In {New Point(5, 5), New Point(380, 200), New Point(1000, 700)}
                    Assert.AreEqual(picture.GetPixel(p.X, p.Y).ToArgb, shot.GetPixel(p.X, p.Y).ToArgb, p.ToString)
                Next
            Next
        End Using
        ' End Using disposes the game; Pump then polls, with a limit of 5, until the lookup
        ' answers zero again.
        Assert.IsTrue(Pump(Function() CInt(ValdaTor.getHShandle()) = 0, 5))
    End Sub

End Class
