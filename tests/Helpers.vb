Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports NUnit.Framework

' What the tests share: the program's main form, loaded once as the program loads it, a stand-in
' game window, a game folder, and a message pump.
Module Helpers

    Public ReadOnly Property Main As ValdaTor.Form1
        Get
            Dim form = ValdaTor.My.Forms.Form1
            If Not form.Visible Then
                form.Show()
                form.Location = New Drawing.Point(1100, 0)
                Pump(Function() form.Visible, 5)
            End If
            Return form
        End Get
    End Property

    Public ReadOnly Property AppFolder As String
        Get
            Return ValdaTor.My.Application.Info.DirectoryPath
        End Get
    End Property

    ' Runs the message loop until the condition holds or the time is up; answers the condition.
    Public Function Pump(ByVal condition As Func(Of Boolean), ByVal seconds As Double) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(20)
        Loop While Now < until
        Return condition()
    End Function

    ' A window titled Hearthstone at the screen's corner showing the picture.
    Public Function OpenGame(ByVal picture As Drawing.Bitmap) As Form
        Dim game As New Form With {.Text = "Hearthstone", .FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                                   .Location = New Drawing.Point(0, 0), .ClientSize = picture.Size, .BackgroundImage = picture}
        game.Show()
        Pump(Function() False, 1)
        Return game
    End Function

    ' A 1024 x 768 draft screen: dark, with the marks the program looks for on the draft screen
    ' (unless marks is False) and the picture of the named card in each slot that names one.
    Public Function DraftPicture(ByVal marks As Boolean, ParamArray cards As String()) As Drawing.Bitmap
        Dim pic As New Drawing.Bitmap(1024, 768)
        Using g As Drawing.Graphics = Drawing.Graphics.FromImage(pic)
            g.Clear(Drawing.Color.FromArgb(40, 60, 90))
            If marks Then
                g.DrawImageUnscaled(ValdaTor.My.Resources._1408034607_530_540_150_115, 540, 530)
                g.DrawImageUnscaled(ValdaTor.My.Resources._1408042755_430_590_50_30, 590, 430)
            End If
            For slot As Integer = 0 To cards.Length - 1
                If cards(slot) IsNot Nothing Then g.DrawImageUnscaled(ValdaTor.My.Resources.ResourceManager.GetObject("card_" & cards(slot)), 175 + 198 * slot, 190)
            Next
        End Using
        Return pic
    End Function

    ' Loads a page into Form1's browser and waits for DocumentCompleted.
    Public Sub LoadPage(ByVal url As String)
        Dim done As Boolean = False
        Dim completed As WebBrowserDocumentCompletedEventHandler = Sub(s, e) done = True
        Pump(Function() Not Main.WebBrowser1.IsBusy, 15)
        AddHandler Main.WebBrowser1.DocumentCompleted, completed
        Main.WebBrowser1.Navigate(url)
        Pump(Function() done And Not Main.WebBrowser1.IsBusy, 15)
        RemoveHandler Main.WebBrowser1.DocumentCompleted, completed
    End Sub

    Public Function PageElement(ByVal id As String) As HtmlElement
        Return Main.WebBrowser1.Document.GetElementById(id)
    End Function

    ' The calls the program makes into its pages from now on, as the stand-in engine prints them.
    Public Function PageCalls() As StringWriter
        Dim calls As New StringWriter
        Console.SetOut(calls)
        Return calls
    End Function

    ' F2 as Windows hands it to Form1: WM_HOTKEY with the id Form1 registered.
    Public Sub F2()
        Dim hotkey As Message = Message.Create(Main.Handle, ValdaTor.Form1.WM_HOTKEY, New IntPtr(100), IntPtr.Zero)
        GetType(ValdaTor.Form1).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, New Object() {hotkey})
    End Sub

    ' Answers the next modal dialogs (message boxes, the folder dialog) in turn, as a user would.
    Public Sub Answer(ParamArray results As DialogResult())
        Dim pending As New Queue(Of DialogResult)(results)
        Dim clicker As New Timer With {.Interval = 300}
        AddHandler clicker.Tick, Sub()
                                     Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal And f.Visible)
                                     If dialog Is Nothing Then Return
                                     dialog.DialogResult = pending.Dequeue()
                                     If pending.Count = 0 Then clicker.Dispose()
                                 End Sub
        clicker.Start()
    End Sub

    ' A game folder with Hearthstone.exe and Hearthstone_Data\output_log.txt holding the log.
    Public Function GameFolder(ByVal log As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "hs" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "Hearthstone_Data"))
        File.WriteAllText(Path.Combine(folder, "Hearthstone.exe"), "")
        File.WriteAllText(Path.Combine(folder, "Hearthstone_Data", "output_log.txt"), log)
        Return folder
    End Function

End Module

' A fixture whose tests make replays in the program's own replay folders: each test removes those it made.
Public MustInherit Class ReplayFixture

    Private before As String()

    Private Shared Function ReplayFiles() As String()
        Return Directory.GetFiles(Path.Combine(AppFolder, "replay"), "*", SearchOption.AllDirectories)
    End Function

    <SetUp>
    Public Sub NoteReplays()
        before = ReplayFiles()
    End Sub

    <TearDown>
    Public Sub RemoveReplaysMade()
        For Each made As String In ReplayFiles().Except(before)
            File.Delete(made)
        Next
    End Sub

End Class
