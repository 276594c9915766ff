Imports System.IO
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

    ' A 1024 x 768 draft screen: dark, with the picture of the named card in each slot that
    ' names one.
    Public Function DraftPicture(ParamArray cards As String()) As Drawing.Bitmap
        Dim pic As New Drawing.Bitmap(1024, 768)
        Using g As Drawing.Graphics = Drawing.Graphics.FromImage(pic)
            g.Clear(Drawing.Color.FromArgb(40, 60, 90))
            For slot As Integer = 0 To cards.Length - 1
                If cards(slot) IsNot Nothing Then g.DrawImageUnscaled(ValdaTor.My.Resources.ResourceManager.GetObject("card_" & cards(slot)), 175 + 198 * slot, 190)
            Next
        End Using
        Return pic
    End Function

    ' A game folder with Hearthstone.exe and Hearthstone_Data\output_log.txt holding the log.
    Public Function GameFolder(ByVal log As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "hs" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "Hearthstone_Data"))
        File.WriteAllText(Path.Combine(folder, "Hearthstone.exe"), "")
        File.WriteAllText(Path.Combine(folder, "Hearthstone_Data", "output_log.txt"), log)
        Return folder
    End Function

End Module
