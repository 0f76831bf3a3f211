' Stand-in for user32.dll, which Mono does not have: the same two calls as src/NativeMethods.vb,
' answered for the windows of this process through Windows Forms.
Friend Class NativeMethods

    Friend Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    Friend Shared Function GetClientRect(hWnd As IntPtr, ByRef lpRect As RECT) As Boolean
        Dim window = Control.FromHandle(hWnd)
        If window Is Nothing Then Return False
        lpRect = New RECT With {.Right = window.ClientSize.Width, .Bottom = window.ClientSize.Height}
        Return True
    End Function

    Friend Shared Function ClientToScreen(hWnd As IntPtr, ByRef lpPoint As Point) As Boolean
        Dim window = Control.FromHandle(hWnd)
        If window Is Nothing Then Return False
        lpPoint = window.PointToScreen(lpPoint)
        Return True
    End Function

End Class
