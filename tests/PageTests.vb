Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports NUnit.Framework
Imports ValdaTor

' The page's jobs, with the stand-in engine and server: each test makes the page's
' window.external call itself, as the page would.
<TestFixture>
Public Class PageTests

    Const Page As String = "http://www.valdator.example/clientv3.php"

    Private Function Count(ByVal calls As StringWriter, ByVal line As String) As Integer
        Return Regex.Matches(calls.ToString, Regex.Escape(line)).Count
    End Function

    ' F2 scans the draft screen into the page; a second F2 during the scan does nothing, and
    ' with cards already in the page F2 asks first.
    <Test>
    Public Sub F2ScansTheDraftIntoThePage()
        LoadPage(Page)
        Using game = OpenGame(DraftPicture(True, "0ibKApG", "0ibKApG", "0ibKApG"))
            ShowWindow(CInt(getHShandle()), ShowWindowCommands.SW_NORMAL)
            Dim calls = PageCalls()
            F2()
            F2()
            Assert.IsTrue(Pump(Function() Not scanrunning, 30))
            Assert.AreEqual(1, Count(calls, "Form1 startwait()"))
            StringAssert.Contains("Form1 webupdate()", calls.ToString)
            For Each slot In {1, 2, 3}
                Assert.AreEqual("0ibKApG", PageElement("card" & slot).GetAttribute("value"))
            Next
            Assert.AreEqual({"Bluegill Warrior", "Bluegill Warrior", "Bluegill Warrior"}, {Main.Label1.Text, Main.Label2.Text, Main.Label3.Text})

            Answer(DialogResult.Cancel)
            F2()
            Assert.IsFalse(scanrunning)
            Answer(DialogResult.OK)
            F2()
            Assert.IsTrue(Pump(Function() Not scanrunning, 30))
            Assert.AreEqual(2, Count(calls, "Form1 startwait()"))
        End Using
    End Sub

    ' With options_select on, a left press on a card of the draft screen picks it in the page;
    ' a press on a screen that is not the draft picks nothing.
    <Test>
    Public Sub LeftPressOnADraftCardPicksIt()
        LoadPage(Page)
        PageElement("card1").SetAttribute("value", "1a9tJoW")
        ValdaTor.My.Settings.options_select = True
        ValdaTor.My.Settings.options_alternative_capture = False
        Dim calls = PageCalls()
        Try
            For Each draft In {False, True}
                Using game = OpenGame(DraftPicture(draft))
                    ShowWindow(CInt(getHShandle()), ShowWindowCommands.SW_NORMAL)
                    Pump(Function() foregroundhandle = CInt(getHShandle()), 3)
                    Process.Start("xdotool", "mousemove 200 300 mousedown 1").WaitForExit()
                    Pump(Function() calls.ToString.Contains("Form1 img1.click()"), 5)
                    Process.Start("xdotool", "mouseup 1").WaitForExit()
                    Pump(Function() Main.Timer2.Enabled, 5)
                    Assert.AreEqual(draft, calls.ToString.Contains("Form1 img1.click()"))
                End Using
            Next
            Assert.AreEqual("Picked Chillwind Yeti!", Main.NotifyIcon1.BalloonTipText)
        Finally
            ValdaTor.My.Settings.options_select = False
        End Try
    End Sub

    ' deckreset asks; Cancel keeps the page, OK starts a new draft, where F2 does nothing
    ' while a class is to be chosen.
    <Test>
    Public Sub DeckResetAsksThenStartsANewDraft()
        LoadPage(Page)
        Answer(DialogResult.Cancel)
        Main.deckreset()
        Pump(Function() False, 1)
        Assert.AreEqual(Page, Main.WebBrowser1.Url.GetLeftPart(UriPartial.Path))
        Assert.IsNull(PageElement("classselect"))

        Dim completed As Boolean = False
        AddHandler Main.WebBrowser1.DocumentCompleted, Sub() completed = True
        Answer(DialogResult.OK)
        Main.deckreset()
        Assert.IsTrue(Pump(Function() completed, 15))
        Assert.AreEqual(Page & "?reset=1", Main.WebBrowser1.Url.ToString)
        Assert.IsNotNull(PageElement("classselect"))
        Dim calls = PageCalls()
        F2()
        Assert.IsFalse(scanrunning)
        Assert.AreEqual("", calls.ToString)
    End Sub

    ' changefolder keeps a game folder; another folder is asked about again, then cleared.
    <Test>
    Public Sub ChangeFolderKeepsOnlyAGameFolder()
        LoadPage(Page)
        Dim folder As String = GameFolder("")
        Main.FolderBrowserDialog1.SelectedPath = folder
        Answer(DialogResult.OK)
        Main.changefolder()
        Assert.AreEqual(folder, ValdaTor.My.Settings.folder)
        Assert.AreEqual(folder, PageElement("options_folder").InnerHtml)
        Assert.IsTrue(drawtracking)

        Main.FolderBrowserDialog1.SelectedPath = Path.GetTempPath()
        Answer(DialogResult.OK, DialogResult.Yes, DialogResult.Cancel)
        Main.changefolder()
        Assert.AreEqual("", ValdaTor.My.Settings.folder)
        Assert.AreEqual("-", PageElement("options_folder").InnerHtml)
        Assert.IsFalse(drawtracking)
    End Sub

    ' setsettings shows ValdaTor.My.Settings in the page's options; savesettings reads them back,
    ' switches the replay timers and writes the game's log config.
    <Test>
    Public Sub SettingsGoIntoThePageAndBack()
        LoadPage(Page)
        ValdaTor.My.Settings.options_mc = True
        ValdaTor.My.Settings.options_cc = False
        ValdaTor.My.Settings.options_screenshot_quality = 70
        ValdaTor.My.Settings.options_profile = "fast"
        ValdaTor.My.Settings.folder = GameFolder("")
        ValdaTor.My.Settings.options_rr = True
        ValdaTor.My.Settings.options_ur = False
        ru_online = 0
        Main.setsettings()
        Assert.AreEqual({"True", "False", "70", "fast", ValdaTor.My.Settings.folder, "(offline)"},
                        {PageElement("options_mc").GetAttribute("checked"), PageElement("options_cc").GetAttribute("checked"),
                         PageElement("screenshot_quality").GetAttribute("value"), PageElement("options_profile").GetAttribute("value"),
                         PageElement("options_folder").InnerHtml, PageElement("ru_s").InnerHtml})

        Dim config As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Blizzard", "Hearthstone", "log.config")
        If File.Exists(config) Then File.Delete(config)
        PageElement("options_mc").SetAttribute("checked", "")
        PageElement("options_rr").SetAttribute("checked", "")
        PageElement("options_ur").SetAttribute("checked", "checked")
        Main.savesettings()
        Assert.IsFalse(ValdaTor.My.Settings.options_mc Or ValdaTor.My.Settings.options_rr)
        Assert.IsTrue(ValdaTor.My.Settings.options_ur)
        Assert.AreEqual(70, ValdaTor.My.Settings.options_screenshot_quality)
        Assert.IsFalse(Main.Timer4.Enabled)
        Assert.IsTrue(Main.Timer5.Enabled)
        Assert.IsTrue(File.Exists(config))
        Main.Timer5.Enabled = False
    End Sub

    ' Screenshots of the game window and of its deck list go into the page's preview, and
    ' from there through preview.jpg to the image viewer, and through the save dialog to a file.
    <Test>
    Public Sub ScreenshotsGoIntoThePreview()
        LoadPage(Page)
        Using game = OpenGame(DraftPicture(True))
            Main.screenshot_take_window()
            StringAssert.StartsWith("data:image/gif;base64,", PageElement("screenshot_preview").GetAttribute("src"))
            Assert.AreEqual(New Drawing.Size(1024, 768), Base64ToImage(PageElement("screenshot_preview").GetAttribute("src").Substring(22)).Size)
            Assert.AreEqual("False", PageElement("screenshot_save").GetAttribute("disabled"))
            Main.screenshot_take_deck()
            Assert.AreEqual(New Drawing.Size(190, 640), Base64ToImage(PageElement("screenshot_preview").GetAttribute("src").Substring(22)).Size)
            Main.screenshot_preview()
            Assert.IsFalse(Application.OpenForms.OfType(Of ErrorBox).Any)
        End Using
        Dim saveTo As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".jpg")
        Main.SaveFileDialog1.FileName = saveTo
        Dim clicker As New Timer With {.Interval = 300}
        AddHandler clicker.Tick, Sub()
                                     Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal And f.Visible)
                                     If dialog Is Nothing Then Return
                                     clicker.Dispose()
                                     CType(dialog.AcceptButton, Button).PerformClick()
                                 End Sub
        clicker.Start()
        Main.screenshot_save()
        Assert.AreEqual(New Drawing.Size(190, 640), Drawing.Image.FromFile(saveTo).Size)
        Assert.AreEqual(saveTo, ValdaTor.My.Settings.imgsaveto)
    End Sub

    ' The preview goes to imgur (the stand-in server, through the https tunnel under the
    ' certificate Mono was made to trust) and the link of the id that comes back goes into the page.
    <Test>
    Public Sub PreviewIsUploadedToImgur()
        LoadPage(Page)
        Using game = OpenGame(DraftPicture(True))
            Main.screenshot_take_window()
        End Using
        Dim sent As Byte() = Convert.FromBase64String(PageElement("screenshot_preview").GetAttribute("src").Substring(22))
        Dim id As String = BitConverter.ToString(Security.Cryptography.MD5.Create().ComputeHash(sent)).Replace("-", "").ToLower.Substring(0, 7)
        Answer(DialogResult.OK)
        Main.screenshot_upload("imgur")
        Assert.IsTrue(Pump(Function() PageElement("screenshot_imgur_link").GetAttribute("innerhtml").Contains("http://www.imgur.com/" & id), 30))
        Assert.AreEqual("display:block;", PageElement("screenshot_upload_menu").Style)
        For Each box In Application.OpenForms.OfType(Of ErrorBox).ToArray ' the link's desktop browser (see README)
            box.Close()
        Next
    End Sub

End Class
