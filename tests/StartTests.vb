Imports System.IO
Imports System.Windows.Forms
Imports NUnit.Framework

<TestFixture, Order(0)>
Public Class StartTests

    ' J1: the main form as the program starts it.
    <Test>
    Public Sub MainFormStartsWithCardTableReplayFoldersAndTimers()
        Dim form = Main
        Assert.AreEqual("ValdaTor.com Client v" & ValdaTor.My.Application.Info.Version.ToString, form.Text)
        Assert.IsFalse(Application.OpenForms.OfType(Of ValdaTor.ErrorBox).Any, "no ErrorBox")
        Assert.AreEqual(566, ValdaTor._cards.Count)
        Assert.AreEqual("Chillwind Yeti", ValdaTor._cards("1a9tJoW"))
        For Each folder In {"recorded", "uploaded", "failed", "guest"}
            Assert.IsTrue(Directory.Exists(Path.Combine(AppFolder, "replay", folder)), folder)
        Next
        Assert.IsTrue(form.Timer4.Enabled And form.Timer5.Enabled)
    End Sub

End Class
