''' <summary>
''' Declares the two user32 calls that locate a window's client area on screen; RECT is laid out
''' sequentially to match the native structure.
''' </summary>
Friend Class NativeMethods

    <StructLayout(LayoutKind.Sequential)>
    Friend Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    <DllImport("user32.dll")>
    Friend Shared Function GetClientRect(hWnd As IntPtr, ByRef lpRect As RECT) As Boolean
    End Function

    <DllImport("user32.dll")>
    Friend Shared Function ClientToScreen(hWnd As IntPtr, ByRef lpPoint As Point) As Boolean
    End Function

End Class
