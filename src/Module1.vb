Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text

Module Module1

    Public _cards As New Dictionary(Of String, String)
    Public _hashes As New Dictionary(Of String, String)

    ' The three cards of the draft screen as last scanned; "default-grey" when a slot was not
    ' recognised.
    Public card1 As String = ""
    Public card2 As String = ""
    Public card3 As String = ""
    Public hsimage As Bitmap
    Public hsimageb As Bitmap
    Public hsimagec As Bitmap
    Public scanrunning As Boolean = False
    Public drawtracking As Boolean = False
    Public hslog_last As Integer = 0
    Public d4msg As String = ""
    ' Replay server: 1 online, 0 offline, 2 not asked yet.
    Public ru_online As Integer = 2
    Public foregroundhandle As Integer = 0

    ' Form1's fixed coordinates assume the game's screens at this size.
    Public Const hs_width As Integer = 1024
    Public Const hs_height As Integer = 768
    ' The three cards of the draft screen, around the slots that th_scancard1 to th_scancard3 read.
    Public pos_card1 As New Rectangle(95, 120, 200, 290)
    Public pos_card2 As New Rectangle(293, 120, 200, 290)
    Public pos_card3 As New Rectangle(491, 120, 200, 290)

    Public Enum ShowWindowCommands As Integer
        SW_NORMAL = 1
    End Enum

    Public Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Public Declare Function IsWindowVisible Lib "user32" (ByVal hwnd As Integer) As Integer
    Public Declare Function ShowWindow Lib "user32" (ByVal hwnd As Integer, ByVal nCmdShow As ShowWindowCommands) As Integer
    Private Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hwnd As IntPtr, ByVal lpString As StringBuilder, ByVal cch As Integer) As Integer

    ' DllImport rather than Declare: the class name may be vbNullString.
    <DllImport("user32.dll", CharSet:=CharSet.Ansi)> _
    Public Function FindWindowEx(ByVal hwndParent As Integer, ByVal hwndChildAfter As Integer, ByVal className As String, ByVal caption As String) As Integer
    End Function

    ''' <summary>
    ''' The part of width x height at x, y; border is the width of a frame around the picture
    ''' that the coordinates leave out.
    ''' </summary>
    Public Function copypart(ByVal img As Bitmap, ByVal width As Integer, ByVal height As Integer, ByVal x As Integer, ByVal y As Integer, ByVal border As Integer) As Bitmap
        Dim part As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(part)
            g.DrawImage(img, New Rectangle(0, 0, width, height), New Rectangle(x + border, y + border, width, height), GraphicsUnit.Pixel)
        End Using
        Return part
    End Function

    ' The game draws its screens in a 4:3 area centred in its window.
    Private Function game_area(ByVal width As Integer, ByVal height As Integer) As Rectangle
        If width * 3 > height * 4 Then
            Dim w As Integer = height * 4 \ 3
            Return New Rectangle((width - w) \ 2, 0, w, height)
        End If
        Dim h As Integer = width * 3 \ 4
        Return New Rectangle(0, (height - h) \ 2, width, h)
    End Function

    ''' <summary>
    ''' A capture brought to hs_width x hs_height, the size Form1's fixed coordinates assume;
    ''' border is the width of a frame around the capture that is left out.
    ''' </summary>
    Public Function img_shrink(ByVal img As Image, ByVal border As Integer) As Bitmap
        Dim area As Rectangle = game_area(img.Width - 2 * border, img.Height - 2 * border)
        area.Offset(border, border)
        Dim shrunk As New Bitmap(hs_width, hs_height)
        Using g As Graphics = Graphics.FromImage(shrunk)
            g.DrawImage(img, New Rectangle(0, 0, hs_width, hs_height), area, GraphicsUnit.Pixel)
        End Using
        Return shrunk
    End Function

    ''' <summary>
    ''' A point of the window mapped as img_shrink maps the capture; Nothing outside the game's area.
    ''' </summary>
    Public Function g_pos(ByVal img As Image, ByVal p As Point) As Point?
        Dim area As Rectangle = game_area(img.Width, img.Height)
        If Not area.Contains(p) Then Return Nothing
        Return New Point((p.X - area.X) * hs_width \ area.Width, (p.Y - area.Y) * hs_height \ area.Height)
    End Function

    ''' <summary>
    ''' The game window's capture without the frame that GetWindowDC includes: the client area
    ''' starts where ScreenToClient puts the window's corner, and the frame is as wide on the
    ''' other sides.
    ''' </summary>
    Public Function removeborder(ByVal img As Image) As Bitmap
        Dim handle As Integer = CInt(getHShandle())
        Dim rc As New ScreenShot.ScreenCapture.User32.RECT
        ScreenShot.ScreenCapture.User32.GetWindowRect(handle, rc)
        Dim corner As New Form1.POINTAPI With {.x = rc.left, .y = rc.top}
        Form1.ScreenToClient(handle, corner)
        Dim side As Integer = -corner.x
        Dim top As Integer = -corner.y
        Return CType(img, Bitmap).Clone(New Rectangle(side, top, img.Width - 2 * side, img.Height - top - side), img.PixelFormat)
    End Function

    ''' <summary>
    ''' The alternative capture: the game window's rectangle taken from the screen.
    ''' </summary>
    Public Function TakeScreenshot() As Bitmap
        Dim rc As New ScreenShot.ScreenCapture.User32.RECT
        ScreenShot.ScreenCapture.User32.GetWindowRect(getHShandle(), rc)
        Dim bmp As New Bitmap(rc.right - rc.left, rc.bottom - rc.top)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(rc.left, rc.top, 0, 0, bmp.Size)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' The deck picture: the deck list cut at x, y (width x height) shown as its class banner
    ''' (the top class_height_y2 rows, the class emblem that the class_* arguments place included)
    ''' above its card list (list_height rows from class_height_y of the window on).
    ''' </summary>
    Public Function img_add(ByVal img As Image, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal class_height_y As Integer, ByVal list_height As Integer, ByVal class_height_y2 As Integer, ByVal class_width_x As Integer, ByVal class_width_x2 As Integer, ByVal class_rectangle_width As Integer, ByVal class_rectangle_height As Integer, ByVal class_rectangle_mid_width As Integer) As Bitmap
        Dim deck As New Bitmap(width, class_height_y2 + list_height)
        Using g As Graphics = Graphics.FromImage(deck)
            g.DrawImage(img, New Rectangle(0, 0, width, class_height_y2), New Rectangle(0, 0, width, class_height_y2), GraphicsUnit.Pixel)
            g.DrawImage(img, New Rectangle(0, class_height_y2, width, list_height), New Rectangle(0, class_height_y - y, width, list_height), GraphicsUnit.Pixel)
        End Using
        Return deck
    End Function

    ''' <summary>
    ''' (0) is the picture as a base64 JPEG of the given quality.
    ''' </summary>
    Public Function ImageToBase64(ByVal img As Image, ByVal quality As Integer) As String()
        Dim jpeg As ImageCodecInfo = ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = ImageFormat.Jpeg.Guid)
        Dim params As New EncoderParameters(1)
        params.Param(0) = New EncoderParameter(Imaging.Encoder.Quality, CLng(quality))
        Using ms As New MemoryStream
            img.Save(ms, jpeg, params)
            Return New String() {Convert.ToBase64String(ms.ToArray)}
        End Using
    End Function

    Public Function Base64ToImage(ByVal base64 As String) As Bitmap
        Using ms As New MemoryStream(Convert.FromBase64String(base64))
            Return New Bitmap(Image.FromStream(ms))
        End Using
    End Function

    ''' <summary>
    ''' The hex MD5 of the text, which names replay files.
    ''' </summary>
    Public Function MD5StringHash(ByVal text As String) As String
        Using md5 As MD5 = MD5.Create()
            Return BitConverter.ToString(md5.ComputeHash(Encoding.UTF8.GetBytes(text))).Replace("-", "").ToLower
        End Using
    End Function

    ''' <summary>
    ''' The game window, 0 when there is none.
    ''' </summary>
    Public Function getHShandle() As IntPtr
        Return Form1.FindWindow(Nothing, "Hearthstone")
    End Function

    ''' <summary>
    ''' True while the game window is the foreground window.
    ''' </summary>
    Public Function GetForeground() As Boolean
        Dim handle As Integer = CInt(getHShandle())
        Return handle <> 0 AndAlso CInt(GetForegroundWindow()) = handle
    End Function

    ''' <summary>
    ''' The title of the foreground window.
    ''' </summary>
    Public Function Getcaption() As String
        Dim caption As New StringBuilder(256)
        GetWindowText(GetForegroundWindow(), caption, caption.Capacity)
        Return caption.ToString
    End Function

    Private Function isHSfolder(ByVal folder As String) As Boolean
        Return folder <> "" AndAlso File.Exists(folder & "\Hearthstone.exe") AndAlso Directory.Exists(folder & "\Hearthstone_Data")
    End Function

    ''' <summary>
    ''' Finds the game folder where it is usually installed and saves it; when it is not there
    ''' and message is True, tells the user how to set it.
    ''' </summary>
    Public Sub setHSfolder(ByVal message As Boolean)
        For Each programs In {Environment.SpecialFolder.ProgramFilesX86, Environment.SpecialFolder.ProgramFiles}
            Dim folder As String = Environment.GetFolderPath(programs) & "\Hearthstone"
            If isHSfolder(folder) Then
                My.Settings.folder = folder
                My.Settings.Save()
                Return
            End If
        Next
        If message Then MsgBox("Couldn't find your Hearthstone folder. Please set it in the options.", MsgBoxStyle.Information, "Valdator")
    End Sub

    ''' <summary>
    ''' Writes the game's log config so that output_log.txt gets the [Power] and Zone lines that
    ''' draw tracking and replays read; draw tracking runs for a valid game folder.
    ''' </summary>
    Public Sub setHSconfig()
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Blizzard\Hearthstone"
        Directory.CreateDirectory(folder)
        Dim config As New StringBuilder
        For Each section In {"Power", "Zone"}
            config.AppendLine("[" & section & "]").AppendLine("LogLevel=1").AppendLine("FilePrinting=false").AppendLine("ConsolePrinting=true").AppendLine("ScreenPrinting=false")
        Next
        File.WriteAllText(folder & "\log.config", config.ToString)
        If isHSfolder(My.Settings.folder) Then drawtracking = True
    End Sub

End Module
