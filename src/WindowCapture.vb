''' <summary>
''' Copies a window's client area from the screen and compares a bitmap's raw pixels with stored
''' bytes, which must follow the 32bpp ARGB LockBits layout, row by row.
''' </summary>
Public Class WindowCapture

    Public Shared Function CaptureIsGnomeMines(hwnd As IntPtr) As Bitmap
        Dim rect As NativeMethods.RECT
        NativeMethods.GetClientRect(hwnd, rect)
        Dim origin As Point
        ' Origin starts at (0,0), so it becomes the screen position of the client area's corner.
        NativeMethods.ClientToScreen(hwnd, origin)
        Dim bmp As New Bitmap(rect.Right - rect.Left, rect.Bottom - rect.Top)
        Using g = Graphics.FromImage(bmp)
            g.CopyFromScreen(origin, Point.Empty, bmp.Size)
        End Using
        Return bmp
    End Function

    Public Shared Function CheckBitmap(bmp As Bitmap, buf As Byte(), diff As Integer) As Boolean
        Dim data = bmp.LockBits(New Rectangle(Point.Empty, bmp.Size), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        Dim bytes(data.Stride * data.Height - 1) As Byte
        Marshal.Copy(data.Scan0, bytes, 0, bytes.Length)
        bmp.UnlockBits(data)
        If bytes.Length <> buf.Length Then Return False
        For i = 0 To bytes.Length - 1
            ' Subtracts in Integer, so no byte wraps: with diff 16, 16 against 0 matches and 17
            ' does not.
            If Math.Abs(CInt(bytes(i)) - buf(i)) > diff Then Return False
        Next
        Return True
    End Function

End Class
