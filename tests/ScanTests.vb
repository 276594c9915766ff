Imports System.Reflection
Imports NUnit.Framework

<TestFixture>
Public Class ScanTests

    ' The card scan's matching: th_scancard1 reads slot 1 of the capture against every card picture.
    <Test>
    Public Sub SlotMatchesItsCardOrIsUnknown()
        Dim form = Main
        ' th_scancard1 is not public, so reflection reaches it; Invoke runs it on this thread, so
        ' its results can be read right after.
        Dim scan As MethodInfo = GetType(ValdaTor.Form1).GetMethod("th_scancard1", BindingFlags.NonPublic Or BindingFlags.Instance)

        ValdaTor.hsimage = DraftPicture(False, "1a9tJoW")
        scan.Invoke(form, Nothing)
        Assert.AreEqual(ValdaTor._cards(ValdaTor.card1), form.Label1.Text)
        ' With a 0.99 threshold, another id whose picture equals card_1a9tJoW also passes.
        Assert.IsTrue(New AForge.Imaging.ExhaustiveTemplateMatching(0.99).ProcessImage(
            ValdaTor.My.Resources.ResourceManager.GetObject("card_" & ValdaTor.card1),
            ValdaTor.My.Resources.ResourceManager.GetObject("card_1a9tJoW")).Length > 0)

        ' No cards are drawn, so slot 1 shows only the dark background.
        ValdaTor.hsimage = DraftPicture(False)
        scan.Invoke(form, Nothing)
        Assert.AreEqual("default-grey", ValdaTor.card1)
        Assert.AreEqual("Unknown", form.Label1.Text)
    End Sub

End Class
