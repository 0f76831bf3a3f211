''' <summary>
''' Draws white pictures with black blocks at the rectangles Modes gives for a width, shows each
''' picture borderless at the screen origin as the game's window, and checks what Modes.SetMode then
''' reports through Mode, its flags and JSON. Modes holds shared state, so each test first sets the
''' width through Picture.
''' </summary>
Public Class ModesTests

    ' A white picture of the given width, black where the named regions of Modes.Mode are.
    Private Shared Function Picture(width As Integer, ParamArray names As String()) As Bitmap
        ' Set before the lookups below, so the blocks use that width's rectangles.
        Modes.Width = width
        ' Width 500 gets a 280-pixel-high picture, any other width 500.
        Dim bmp As New Bitmap(width, If(width = 500, 280, 500))
        Using g = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            For Each name In names
                Dim area = Modes.Mode(name)
                g.FillRectangle(Brushes.Black, area.X, area.Y, area.Width, area.Height)
            Next
        End Using
        Return bmp
    End Function

    ' Shows the picture in a borderless window, as the game's window, and reads its mode.
    Private Shared Sub SetModeOn(bmp As Bitmap)
        Using form As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                                     .Location = Point.Empty, .ClientSize = bmp.Size, .BackgroundImage = bmp}
            form.Show()
            ' Repaints and pumps messages for about half a second, so the picture is on screen
            ' before SetMode reads the window.
            For i = 1 To 10
                form.Refresh()
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Next
            Modes.SetMode(form.Handle)
        End Using
    End Sub

    <Fact>
    Public Sub SetModeReadsTheMainScreenOfAWindow()
        SetModeOn(Picture(500, "Main1", "InventoryButton"))
        Assert.Equal("Main", Modes.Mode)
        Assert.True(Modes.IsTool)
        Assert.False(Modes.IsMapComplete)
        Assert.False(Modes.IsServerError)
        ' The same Main1 block, drawn at width 700, gives no mode.
        SetModeOn(Picture(700, "Main1"))
        Assert.Equal("none", Modes.Mode)
    End Sub

    <Fact>
    Public Sub ModeCheckMatchesARegionWithinDiffOfItsArt()
        Dim bmp = Picture(500, "ToolButton", "MapCompleteButton")
        ' Looked up after Picture, so this is the width-500 rectangle.
        Dim area = Modes.Mode("ToolButton")
        ' A pixel 16 away from black in each colour still matches.
        bmp.SetPixel(area.X, area.Y, Color.FromArgb(16, 16, 16))
        Assert.True(Modes.ModeCheck(bmp, "ToolButton"))
        ' A green value of 17 exceeds the allowed distance, so the region no longer matches.
        bmp.SetPixel(area.X + 1, area.Y, Color.FromArgb(0, 17, 0))
        Assert.False(Modes.ModeCheck(bmp, "ToolButton"))
        Assert.False(Modes.ModeCheck(bmp, "MapCompleteButton"))
    End Sub

    <Fact>
    Public Sub JSONReportsTheModeAndTheRectanglesOfTheWindowsWidth()
        ' After Clera, with no window read, the report shows 'not window' and mode 'none'.
        Modes.Clera()
        Assert.Contains("'result': 'not window', 'Mode': 'none',", Modes.JSON)
        SetModeOn(Picture(900, "ConnectWallet"))
        Dim json = Modes.JSON
        Assert.Contains("'result': 'getting', 'Mode': 'ConnectWallet',", json)
        ' At width 900 the RECT list opens with ToolButton and ends with ConnectMetamask.
        Assert.Contains("'RECT': {'ToolButton': {'x':29,'y':14,'width':40,'height':29},", json)
        Assert.EndsWith("'ConnectMetamask': {'x':296,'y':273,'width':80,'height':13}}}", json)
    End Sub

    <Fact>
    Public Sub SetModeTellsTheInventoryAndTheConnectMetamaskScreens()
        SetModeOn(Picture(900, "Inventory2", "nomeButton", "InventoryFeed", "nome2LifeFull", "nome4Rest"))
        Assert.Equal("Inventory", Modes.Mode)
        ' Of these blocks, nomeButton and InventoryFeed are expected to show as set, and nothing
        ' is drawn for the back check.
        Assert.Equal({True, False, True}, {Modes.IsNomeInfo, Modes.IsBack, Modes.IsFeed})
        ' Only nome2LifeFull and nome4Rest are drawn, so only Nome2full and Nome4IsRest are
        ' expected true.
        Assert.Equal({False, False, True, False, False, False, False, True, False, False},
                     {Modes.Nome1full, Modes.Nome1IsRest, Modes.Nome2full, Modes.Nome2IsRest, Modes.Nome3full,
                      Modes.Nome3IsRest, Modes.Nome4full, Modes.Nome4IsRest, Modes.Nome5full, Modes.Nome5IsRest})
        SetModeOn(Picture(500, "ConnectMetamask"))
        Assert.Equal("ConnectMetamask", Modes.Mode)
        ' The nome info flag is expected to be false on the ConnectMetamask screen, after it was
        ' true on the Inventory screen.
        Assert.False(Modes.IsNomeInfo)
    End Sub

End Class
