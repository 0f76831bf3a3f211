' Shows a screenshot of the game's client area in a window, in place of the game's own window,
' reads that window's mode and prints the report.
Module Example

    Sub Main(args As String())
        Dim picture As New Bitmap(args(0))
        Dim form As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                                   .Location = Point.Empty, .ClientSize = picture.Size, .BackgroundImage = picture}
        AddHandler form.Shown, Sub()
                                   form.Refresh()
                                   Modes.SetMode(form.Handle)
                                   Console.WriteLine(Modes.JSON)
                                   form.Close()
                               End Sub
        Application.Run(form)
    End Sub

End Module
