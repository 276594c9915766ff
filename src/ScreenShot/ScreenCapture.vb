' Copies the on-screen pixels of a window into a managed Image using Win32 GDI. CaptureWindow gets
' the window's device context and bounding rectangle, copies the pixels with BitBlt into a
' compatible bitmap selected into a memory DC, and then wraps that bitmap as an Image. The nested
' User32 and GDI32 classes declare the native functions and structures this path calls. Handles
' are released in a set order: the original object is reselected before the memory DC is deleted,
' the window DC is released, and the GDI bitmap is deleted only after Image.FromHbitmap has read
' it.
Namespace ScreenShot
Public Class ScreenCapture

    Public Class User32

        Public Enum RedrawWindowFlags As UInteger
            Invalidate = &H1
            InternalPaint = &H2
            [Erase] = &H4
            Validate = &H8
            NoInternalPaint = &H10
            NoErase = &H20
            NoChildren = &H40
            AllChildren = &H80
            UpdateNow = &H100
            EraseNow = &H200
            Frame = &H400
            NoFrame = &H800
        End Enum

        ''' <summary>
        ''' Sequential layout keeps the fields in the native order left, top, right, bottom, so
        ''' GetWindowRect can fill this structure by reference with screen coordinates.
        ''' </summary>
        <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential)> _
        Public Structure RECT
            Public left As Integer
            Public top As Integer
            Public right As Integer
            Public bottom As Integer
        End Structure

        <Runtime.InteropServices.DllImport("user32.dll", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Public Shared Function GetDesktopWindow() As IntPtr
        End Function

        ''' <summary>
        ''' The DC covers the whole window, frame included, so copying from 0,0 matches the outer
        ''' size that GetWindowRect reports.
        ''' </summary>
        <Runtime.InteropServices.DllImport("user32.dll", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Public Shared Function GetWindowDC(ByVal hwnd As IntPtr) As IntPtr
        End Function


        <Runtime.InteropServices.DllImport("user32.dll", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Public Shared Function ReleaseDC(ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As Integer
        End Function

        <Runtime.InteropServices.DllImport("user32.dll", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Public Shared Function GetWindowRect(ByVal hwnd As IntPtr, ByRef lpRect As RECT) As Integer
        End Function

    End Class
    Private Class GDI32
        <Runtime.InteropServices.DllImport("gdi32.dll", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Public Shared Function BitBlt(ByVal hDestDC As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As IntPtr, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer
        End Function

        <Runtime.InteropServices.DllImport("gdi32.dll", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Public Shared Function CreateCompatibleBitmap(ByVal hdc As IntPtr, ByVal nWidth As Integer, ByVal nHeight As Integer) As IntPtr
        End Function


        <Runtime.InteropServices.DllImport("gdi32.dll", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Public Shared Function CreateCompatibleDC(ByVal hdc As IntPtr) As IntPtr
        End Function

        <Runtime.InteropServices.DllImport("gdi32.dll", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Public Shared Function DeleteDC(ByVal hdc As IntPtr) As Integer
        End Function


        <Runtime.InteropServices.DllImport("gdi32.dll", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Public Shared Function DeleteObject(ByVal hObject As IntPtr) As Integer
        End Function

        <Runtime.InteropServices.DllImport("gdi32.dll", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
        Public Shared Function SelectObject(ByVal hdc As IntPtr, ByVal hObject As IntPtr) As IntPtr
        End Function

        ''' <summary>
        ''' A raster operation that copies source pixels unchanged into the destination.
        ''' </summary>
        Public Const SRCCOPY As Integer = &HCC0020

    End Class

    ''' <summary>
    ''' Returns the captured window as an Image, or Nothing if any step throws.
    ''' </summary>
    Function CaptureWindow(ByVal handle As IntPtr) As Image
        Try
            Dim hdcSrc As IntPtr, hdcDest As IntPtr, hBitmap As IntPtr, hOld As IntPtr
            Dim width As Integer, height As Integer
            Dim rc As User32.RECT
            hdcSrc = User32.GetWindowDC(handle)
            rc = New User32.RECT()
            User32.GetWindowRect(handle, rc)
            ' Converting the difference to text and parsing it as UInteger means a negative extent
            ' fails the parse and throws, which the Catch turns into Nothing. For example, left
            ' 100 and right 740 give a width of 640.
            width = CInt(UInteger.Parse(CStr(rc.right - rc.left)))
            height = CInt(UInteger.Parse(CStr(rc.bottom - rc.top)))

            hdcDest = GDI32.CreateCompatibleDC(hdcSrc)
            hBitmap = GDI32.CreateCompatibleBitmap(hdcSrc, width, height)
            ' Selecting the bitmap into the memory DC makes BitBlt draw into it. hOld keeps the
            ' DC's previous object so it can be put back before DeleteDC.
            hOld = GDI32.SelectObject(hdcDest, hBitmap)
            GDI32.BitBlt(hdcDest, 0, 0, width, height, hdcSrc, 0, 0, GDI32.SRCCOPY)
            GDI32.SelectObject(hdcDest, hOld)
            GDI32.DeleteDC(hdcDest)
            User32.ReleaseDC(handle, hdcSrc)

            ' FromHbitmap builds a GDI+ image from the GDI bitmap, so the native bitmap can be
            ' deleted on the next line.
            Dim bit As Image = Image.FromHbitmap(hBitmap)
            GDI32.DeleteObject(hBitmap)

            Return bit
        Catch ex As Exception

        End Try

        ' Reached only after an exception.
        Return Nothing
    End Function
End Class
End Namespace
