Imports System.Windows.Forms
Imports NUnit.Framework

<TestFixture>
Public Class DialogTests

    ' The import-failed dialog names only the cards that were recognised.
    <Test>
    Public Sub ImportFailedNamesTheCardsThatAreNotDefaultGrey()
        Dim form = Main
        ' Card2 holds default-grey, so only card1 and card3 are expected in the label, in that
        ' order.
        ValdaTor.card1 = "0ibKApG"
        ValdaTor.card2 = "default-grey"
        ValdaTor.card3 = "1a9tJoW"
        ' Dialog4 closes itself as soon as it is shown; its label is read afterwards.
        AddHandler ValdaTor.My.Forms.Dialog4.Shown, Sub(s, e) CType(s, Form).Close()
        form.webupdatefailed()
        Assert.AreEqual("Import failed! At least 1 card doesn't belong to this class. Cards: Bluegill Warrior Chillwind Yeti ", ValdaTor.My.Forms.Dialog4.Label1.Text)
    End Sub

End Class
