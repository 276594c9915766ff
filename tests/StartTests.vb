Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports NUnit.Framework

''' <summary>
''' NUnit runs fixtures that have an Order before those that don't, lowest first, so these checks
''' see the form as the start left it, before other tests change it.
''' </summary>
<TestFixture, Order(0)>
Public Class StartTests

    ' The main form as the program starts it.
    <Test, Order(0)>
    Public Sub MainFormStartsWithCardTableReplayFoldersAndTimers()
        ' The first read of Main shows the form, and the asserts below check what showing it set
        ' up.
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

    ' The page loads at start and its client id and upload key are kept in ValdaTor.My.Settings.
    <Test, Order(1)>
    Public Sub StartKeepsTheClientIdAndKeyOfThePage()
        ' The page loads by itself at start; this allows up to 15 seconds for a document with no
        ' navigation still running.
        Assert.IsTrue(Pump(Function() Main.WebBrowser1.Document IsNot Nothing AndAlso Not Main.WebBrowser1.IsBusy, 15))
        StringAssert.StartsWith("http://www.valdator.example/clientv3.php?clientid=", Main.WebBrowser1.Url.ToString)
        Assert.AreNotEqual("", ValdaTor.My.Settings.clientid)
        Assert.AreEqual(PageElement("clientid").GetAttribute("value"), ValdaTor.My.Settings.clientid)
        Assert.AreEqual(PageElement("uploadkey").GetAttribute("value"), ValdaTor.My.Settings.uploadkey)
    End Sub

    ' The next start sends the kept client id, so the server answers the same one.
    <Test, Order(2)>
    Public Sub NextStartSendsTheKeptClientId()
        ' A fresh HOME folder, where the user.config search below looks, keeps the two runs'
        ' settings apart from this process's own.
        Dim home As String = Path.Combine(Path.GetTempPath(), "home" & Guid.NewGuid.ToString("N"))
        Dim ids As New List(Of String)
        For start As Integer = 1 To 2
            Dim program As New ProcessStartInfo("mono", """" & GetType(ValdaTor.Form1).Assembly.Location & """") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
            program.EnvironmentVariables("HOME") = home
            Using running As Process = Process.Start(program)
                Dim id As String = Nothing
                Pump(Function()
                         Dim config = If(Directory.Exists(home), Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).FirstOrDefault, Nothing)
                         Dim found = If(config Is Nothing, Nothing, Regex.Match(File.ReadAllText(config), "name=""clientid""[^<]*<value>(\w+)</value>"))
                         id = If(found IsNot Nothing AndAlso found.Success, found.Groups(1).Value, Nothing)
                         ' The first start stops at the first id found. The second start finds the
                         ' first run's id in the file at once, so it keeps checking until the id
                         ' changes, the program exits, or 30 seconds pass; each WaitForExit call
                         ' blocks for up to 2 seconds.
                         Return id IsNot Nothing AndAlso (start = 1 OrElse id <> ids(0) OrElse running.WaitForExit(2000))
                     End Function, 30)
                ' Kill ends the run either way, so the second start begins with the settings the
                ' first one left in HOME.
                running.Kill()
                ids.Add(id)
            End Using
        Next
        Assert.IsNotNull(ids(0))
        Assert.AreEqual(ids(0), ids(1))
    End Sub

End Class
