' Stand-in for AForge.Imaging (served by no package registry): the exhaustive template
' matching that ValdaTor calls, written from its callers. Images of any pixel format are
' compared as 24 bpp RGB.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace AForge.Imaging

    Public Class TemplateMatch
        Public ReadOnly Rectangle As Rectangle
        Public ReadOnly Similarity As Single

        Public Sub New(ByVal rect As Rectangle, ByVal similarity As Single)
            Me.Rectangle = rect
            Me.Similarity = similarity
        End Sub
    End Class

    Public Class ExhaustiveTemplateMatching
        Private ReadOnly threshold As Single

        Public Sub New(ByVal similarityThreshold As Single)
            threshold = similarityThreshold
        End Sub

        ''' <summary>
        ''' Every position of the template inside the image whose similarity (one less the sum of
        ''' absolute channel differences over its largest possible value) reaches the threshold,
        ''' best first.
        ''' </summary>
        Public Function ProcessImage(ByVal image As Bitmap, ByVal template As Bitmap) As TemplateMatch()
            If template.Width > image.Width Or template.Height > image.Height Then
                Throw New ArgumentException("Template is bigger than the source image.")
            End If
            Dim iStride As Integer, tStride As Integer
            Dim img As Byte() = Pixels(image, iStride)
            Dim tpl As Byte() = Pixels(template, tStride)
            Dim rowBytes As Integer = template.Width * 3
            Dim maxDiff As Long = CLng(rowBytes) * template.Height * 255
            ' A position is dropped as soon as its difference passes what the threshold allows.
            Dim limit As Long = CLng(Math.Floor(maxDiff * (1.0 - threshold)))
            Dim found As New List(Of TemplateMatch)

            For y As Integer = 0 To image.Height - template.Height
                For x As Integer = 0 To image.Width - template.Width
                    Dim diff As Long = 0
                    For ty As Integer = 0 To template.Height - 1
                        Dim i As Integer = (y + ty) * iStride + x * 3
                        Dim t As Integer = ty * tStride
                        For k As Integer = 0 To rowBytes - 1
                            diff += Math.Abs(CInt(img(i + k)) - CInt(tpl(t + k)))
                        Next
                        If diff > limit Then Exit For
                    Next
                    If diff <= limit Then
                        found.Add(New TemplateMatch(New Rectangle(x, y, template.Width, template.Height), CSng(1.0 - diff / maxDiff)))
                    End If
                Next
            Next

            found.Sort(Function(a, b) b.Similarity.CompareTo(a.Similarity))
            Return found.ToArray()
        End Function

        Private Shared Function Pixels(ByVal bmp As Bitmap, ByRef stride As Integer) As Byte()
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            Try
                stride = data.Stride
                Dim buf(stride * bmp.Height - 1) As Byte
                Marshal.Copy(data.Scan0, buf, 0, buf.Length)
                Return buf
            Finally
                bmp.UnlockBits(data)
            End Try
        End Function
    End Class
End Namespace
