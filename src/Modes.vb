''' <summary>
''' Detects which screen a game window is showing by capturing it and comparing fixed rectangles
''' against stored reference images. SetMode clears the shared state, captures the window, records
''' the capture width and runs ModeCheck for each region of interest. ModeCheck takes the rectangle
''' and tolerance from Mode(name) and the reference bytes from Binary(name), both chosen by that
''' width, and passes them to WindowCapture.CheckBitmap. The results stay in shared properties until
''' the next SetMode or Clera, and JSON serialises them together with click rectangles for the
''' current width. Only capture widths 500 and 900 have tables, so any other width makes every check
''' fail.
''' </summary>
Public Class Modes

    ''' <summary>
    ''' One region of the capture: its top-left corner and size in capture pixels, plus the
    ''' tolerance handed to CheckBitmap. Type is a label only; Main1 and Main2 both carry "Main",
    ''' and unknown lookups carry "Nothing".
    ''' </summary>
    Public Class Setting

        Public Type As String
        Public X As Integer
        Public Y As Integer
        Public Width As Integer
        Public Height As Integer
        ''' <summary>
        ''' Passed unchanged as the third argument of WindowCapture.CheckBitmap. Entries with 0 here
        ''' (MapCompleteButton and the Mining areas) have no reference image in Binary and only
        ''' appear as rectangles in JSON.
        ''' </summary>
        Public Diff As Integer
        Public Sub New(type As String, x As Integer, y As Integer, width As Integer, height As Integer, diff As Integer)
            Me.Type = type
            Me.X = x
            Me.Y = y
            Me.Width = width
            Me.Height = height
            Me.Diff = diff
        End Sub

    End Class

    ''' <summary>
    ''' Name of the detected screen: "none" after Clera, otherwise "Main", "Inventory",
    ''' "ConnectWallet" or "ConnectMetamask" as set by SetMode. It shares its name with the indexed
    ''' property below; a bare assignment such as Mode = "Main" resolves to this parameterless one.
    ''' </summary>
    Public Shared Property Mode As String = "none"

    ''' <summary>
    ''' Returns the rectangle for a region name at the current Width. Many 500 entries are the 900
    ''' entry scaled by 500/900, e.g. MapComplete X 261 becomes 145 and width 377 becomes 209
    ''' (377×500/900≈209.4). An unknown name gives a zero-sized "Nothing" setting, which ModeCheck
    ''' treats as no match.
    ''' </summary>
    Public Shared ReadOnly Property Mode(name As String) As Setting
        Get
            ' Width is the capture width stored by SetMode, so a lookup made before any SetMode,
            ' or after a capture of another width, skips both tables and reaches the zero setting
            ' at the end.
            Select Case Width
                Case 900
                    Select Case name
                        ' Main1 and Main2 share the same area and differ only in the reference
                        ' image Binary returns for them.
                        Case "Main1"
                            Return New Setting("Main", 705, 3, 28, 28, 16 'main2のほうが小さい
                                )
                        Case "Main2"
                            Return New Setting("Main", 705, 3, 28, 28, 16 'main2のほうが小さい
                                )
                        Case "ToolButton"
                            Return New Setting("ToolButton", 29, 14, 40, 29, 16)
                        Case "MapComplete"
                            Return New Setting("MapComplete", 261, 111, 377, 302, 16)
                        Case "MapCompleteButton"
                            Return New Setting("MapCompleteButton", 400, 358, 100, 30, 0)
                        Case "InventoryButton"
                            Return New Setting("InventoryButton", 33, 132, 30, 27, 16)
                        Case "Inventory1"
                            Return New Setting("Inventory", 109, 16, 126, 20, 16)
                        Case "Inventory2"
                            Return New Setting("Inventory", 109, 16, 126, 20, 16)

                        Case "nomeButton"
                            Return New Setting("nomeButton", 578, 52, 27, 27, 16)
                        Case "InventoryBack"
                            Return New Setting("InventoryBack", 348, 449, 29, 35, 16)
                        Case "InventoryFeed"
                            Return New Setting("InventoryFeed", 523, 449, 29, 35, 16)
                        Case "InventoryPage"
                            Return New Setting("InventoryPage", 407, 449, 51, 33, 16)

                        ' The five nome slots sit about 169 px apart horizontally (110, 279, 447,
                        ' 616, 785) at one shared Y; the Rest and Mining areas below repeat that
                        ' spacing from their own starting X.
                        Case "nome1LifeFull"
                            Return New Setting("nome1LifeFull", 110, 135, 28, 11, 16)
                        Case "nome2LifeFull"
                            Return New Setting("nome2LifeFull", 279, 135, 28, 11, 16)
                        Case "nome3LifeFull"
                            Return New Setting("nome3LifeFull", 447, 135, 28, 11, 16)
                        Case "nome4LifeFull"
                            Return New Setting("nome4LifeFull", 616, 135, 28, 11, 16)
                        Case "nome5LifeFull"
                            Return New Setting("nome5LifeFull", 785, 135, 28, 11, 16)
                        Case "nome1Rest"
                            Return New Setting("nome1Rest", 59, 366, 4, 48, 16)
                        Case "nome2Rest"
                            Return New Setting("nome2Rest", 228, 366, 4, 48, 16)
                        Case "nome3Rest"
                            Return New Setting("nome3Rest", 397, 366, 4, 48, 16)
                        Case "nome4Rest"
                            Return New Setting("nome4Rest", 566, 366, 4, 48, 16)
                        Case "nome5Rest"
                            Return New Setting("nome5Rest", 735, 366, 4, 48, 16)
                        Case "nome1Mining"
                            Return New Setting("nome1Mining", 22, 392, 152, 20, 0)
                        Case "nome2Mining"
                            Return New Setting("nome2Mining", 191, 392, 152, 20, 0)
                        Case "nome3Mining"
                            Return New Setting("nome3Mining", 360, 392, 152, 20, 0)
                        Case "nome4Mining"
                            Return New Setting("nome4Mining", 529, 392, 152, 20, 0)
                        Case "nome5Mining"
                            Return New Setting("nome5Mining", 698, 392, 152, 20, 0)

                        Case "ConnectWallet"
                            Return New Setting("ConnectWallet", 399, 416, 74, 30, 16)

                        Case "ConnectMetamask"
                            Return New Setting("ConnectMetamask", 296, 273, 80, 13, 16)
                        ' ServerError and Something Went Wrong use the same rectangle, so which
                        ' flag becomes True depends only on the reference image.
                        Case "ServerError"
                            Return New Setting("ServerError", 261, 111, 377, 46, 16)
                        Case "Something Went Wrong"
                            Return New Setting("Something Went Wrong", 261, 111, 377, 46, 16)
                        Case Else
                            Return New Setting("Nothing", 0, 0, 0, 0, 0)
                    End Select
                Case 500
                    Select Case name
                        Case "Main1"
                            Return New Setting("Main", 391, 2, 16, 16, 16 'main2のほうが小さい
                                )
                        Case "Main2"
                            Return New Setting("Main", 391, 2, 16, 16, 16 'main2のほうが小さい
                                )
                        Case "ToolButton"
                            Return New Setting("ToolButton", 17, 7, 20, 17, 16)
                        Case "MapComplete"
                            Return New Setting("MapComplete", 145, 63, 209, 167, 16)
                        Case "MapCompleteButton"
                            Return New Setting("MapCompleteButton", 223, 199, 54, 18, 0)
                        Case "InventoryButton"
                            Return New Setting("InventoryButton", 18, 73, 18, 17, 16)
                        Case "Inventory1"
                            Return New Setting("Inventory", 61, 10, 69, 9, 16)
                        Case "Inventory2"
                            Return New Setting("Inventory", 61, 10, 69, 9, 16)

                        Case "nomeButton"
                            Return New Setting("nomeButton", 321, 28, 15, 16, 16)
                        Case "InventoryBack"
                            Return New Setting("InventoryBack", 193, 250, 16, 19, 16)
                        Case "InventoryFeed"
                            Return New Setting("InventoryFeed", 291, 250, 16, 19, 16)
                        Case "InventoryPage"
                            Return New Setting("InventoryPage", 226, 250, 28, 18, 16)

                        ' At width 500 the slot spacing shrinks to about 94 px (60, 154, 248, 342,
                        ' 436).
                        Case "nome1LifeFull"
                            Return New Setting("nome1LifeFull", 60, 75, 17, 6, 16)
                        Case "nome2LifeFull"
                            Return New Setting("nome2LifeFull", 154, 75, 17, 6, 16)
                        Case "nome3LifeFull"
                            Return New Setting("nome3LifeFull", 248, 75, 17, 6, 16)
                        Case "nome4LifeFull"
                            Return New Setting("nome4LifeFull", 342, 75, 17, 6, 16)
                        Case "nome5LifeFull"
                            Return New Setting("nome5LifeFull", 436, 75, 17, 6, 16)
                        Case "nome1Rest"
                            Return New Setting("nome1Rest", 40, 202, 2, 29, 16)
                        Case "nome2Rest"
                            Return New Setting("nome2Rest", 134, 202, 2, 29, 16)
                        Case "nome3Rest"
                            Return New Setting("nome3Rest", 228, 202, 2, 29, 16)
                        Case "nome4Rest"
                            Return New Setting("nome4Rest", 322, 202, 2, 29, 16)
                        Case "nome5Rest"
                            Return New Setting("nome5Rest", 415, 202, 2, 29, 16)
                        Case "nome1Mining"
                            Return New Setting("nome1Mining", 14, 219, 83, 10, 0)
                        Case "nome2Mining"
                            Return New Setting("nome2Mining", 108, 219, 83, 10, 0)
                        Case "nome3Mining"
                            Return New Setting("nome3Mining", 202, 219, 83, 10, 0)
                        Case "nome4Mining"
                            Return New Setting("nome4Mining", 296, 219, 83, 10, 0)
                        Case "nome5Mining"
                            Return New Setting("nome5Mining", 390, 219, 83, 10, 0)

                        Case "ConnectWallet"
                            Return New Setting("ConnectWallet", 212, 231, 60, 17, 16)

                        Case "ConnectMetamask"
                            Return New Setting("ConnectMetamask", 100, 174, 78, 12, 16)
                        Case "ServerError"
                            Return New Setting("ServerError", 145, 63, 209, 24, 16)
                        Case "Something Went Wrong"
                            Return New Setting("Something Went Wrong", 145, 63, 209, 24, 16)
                        Case Else
                            Return New Setting("Nothing", 0, 0, 0, 0, 0)
                    End Select

            End Select
            ' Reached only when Width is neither 900 nor 500; the zero width makes ModeCheck
            ' return False for every name.
            Return New Setting("Nothing", 0, 0, 0, 0, 0) 'なくなった
        End Get
    End Property
    ''' <summary>
    ''' SetMode sets this from the captured bitmap's width. Clera does not reset it, so JSON keeps
    ''' reporting rectangles for the last captured size.
    ''' </summary>
    Public Shared Property Width As Integer = 0
    ''' <summary>
    ''' Returns the embedded reference image bytes for a region at the current Width. Names without
    ''' an image, such as MapCompleteButton or the Mining areas, and any width other than 500 or
    ''' 900, yield an empty array.
    ''' </summary>
    Public Shared ReadOnly Property Binary(name As String) As Byte()
        Get
            Select Case Width
                Case 500
                    Select Case name
                        Case "Main1"
                            Return My.Resources._500wCoin1
                        Case "Main2"
                            Return My.Resources._500wCoin2
                        Case "ToolButton"
                            Return My.Resources._500wTool

                        Case "MapComplete"
                            Return My.Resources._500wMapComplete

                        Case "InventoryButton"
                            Return My.Resources._500wInventoryButton


                        Case "InventoryBack"
                            Return My.Resources._500wInventoryBack
                        Case "InventoryFeed"
                            Return My.Resources._500wInventoryFeed

                        Case "InventoryPage"
                            Return My.Resources._500wInventoryPage

                        Case "Inventory1"
                            Return My.Resources._500wInventory1

                        Case "Inventory2"
                            Return My.Resources._500wInventory2

                        Case "nomeButton"
                            Return My.Resources._500wNomeButton


                        Case "nome1LifeFull"
                            Return My.Resources._500wNome1LifeFull
                        Case "nome2LifeFull"
                            Return My.Resources._500wNome2LifeFull
                        Case "nome3LifeFull"
                            Return My.Resources._500wNome3LifeFull
                        Case "nome4LifeFull"
                            Return My.Resources._500wNome4LifeFull
                        Case "nome5LifeFull"
                            Return My.Resources._500wNome5LifeFull

                        Case "nome1Rest"
                            ' All five Rest slots compare against one shared image; only the
                            ' rectangle from Mode differs between them.
                            Return My.Resources._500wInventoryNomeRest
                        Case "nome2Rest"
                            Return My.Resources._500wInventoryNomeRest
                        Case "nome3Rest"
                            Return My.Resources._500wInventoryNomeRest
                        Case "nome4Rest"
                            Return My.Resources._500wInventoryNomeRest
                        Case "nome5Rest"
                            Return My.Resources._500wInventoryNomeRest


                        Case "ConnectWallet"
                            Return My.Resources._500wConnectWallet

                        Case "ConnectMetamask"
                            Return My.Resources._500wConnectMetamask


                        Case "ServerError"
                            Return My.Resources._500wServerError

                        Case "Something Went Wrong"
                            Return My.Resources._500wSomethingWentWrong

                    End Select
                    ' Reached for names that have no image at width 500; a ModeCheck on such a
                    ' name with a nonzero area hands CheckBitmap this empty buffer.
                    Return New Byte() {}
                Case 900
                    Select Case name
                        Case "Main1"
                            Return My.Resources._900wCoin1
                        Case "Main2"
                            Return My.Resources._900wCoin2
                        Case "ToolButton"
                            Return My.Resources._900wTool

                        Case "MapComplete"
                            Return My.Resources._900wMapComplete

                        Case "InventoryButton"
                            Return My.Resources._900wInventoryButton


                        Case "Inventory1"
                            Return My.Resources._900wInventory1

                        Case "Inventory2"
                            Return My.Resources._900wInventory2

                        Case "nomeButton"
                            Return My.Resources._900wNomeButton

                        Case "InventoryBack"
                            Return My.Resources._900wInventoryBack
                        Case "InventoryFeed"
                            Return My.Resources._900wInventoryFeed

                        Case "InventoryPage"
                            Return My.Resources._900wInventoryPage

                        Case "nome1LifeFull"
                            Return My.Resources._900wNome1LifeFull
                        Case "nome2LifeFull"
                            Return My.Resources._900wNome2LifeFull
                        Case "nome3LifeFull"
                            Return My.Resources._900wNome3LifeFull
                        Case "nome4LifeFull"
                            Return My.Resources._900wNome4LifeFull
                        Case "nome5LifeFull"
                            Return My.Resources._900wNome5LifeFull
                        Case "nome1Rest"
                            Return My.Resources._900wInventoryNomeRest
                        Case "nome2Rest"
                            Return My.Resources._900wInventoryNomeRest
                        Case "nome3Rest"
                            Return My.Resources._900wInventoryNomeRest
                        Case "nome4Rest"
                            Return My.Resources._900wInventoryNomeRest
                        Case "nome5Rest"
                            Return My.Resources._900wInventoryNomeRest

                        Case "ConnectWallet"
                            Return My.Resources._900wConnectWallet

                        Case "ConnectMetamask"
                            Return My.Resources._900wConnectMetamask


                        Case "ServerError"
                            Return My.Resources._900wServerError

                        Case "Something Went Wrong"
                            Return My.Resources._900wSomethingWentWrong

                    End Select
                    Return New Byte() {}

            End Select
            Return New Byte() {}
        End Get
    End Property
    ''' <summary>
    ''' Detection results filled by SetMode; each stays False unless its region was checked and
    ''' CheckBitmap returned True.
    ''' </summary>
    Public Shared Property IsTool As Boolean = False
    Public Shared Property IsMapComplete As Boolean = False
    Public Shared Property IsNomeInfo As Boolean = False
    Public Shared Property IsBack As Boolean = False
    Public Shared Property IsFeed As Boolean = False
    Public Shared Property Nome1full As Boolean = False
    Public Shared Property Nome1IsRest As Boolean = False
    Public Shared Property Nome2full As Boolean = False
    Public Shared Property Nome2IsRest As Boolean = False
    Public Shared Property Nome3full As Boolean = False
    Public Shared Property Nome3IsRest As Boolean = False
    Public Shared Property Nome4full As Boolean = False
    Public Shared Property Nome4IsRest As Boolean = False
    Public Shared Property Nome5full As Boolean = False
    Public Shared Property Nome5IsRest As Boolean = False
    Public Shared Property IsServerError As Boolean = False
    Public Shared Property IsSomethingWentWrong As Boolean = False
    ''' <summary>
    ''' Window handle given to the last SetMode; JSON reports 'not window' while it is IntPtr.Zero.
    ''' </summary>
    Public Shared Property HWnd As IntPtr = IntPtr.Zero
    Public Shared Property MetaMaskTitle As String = ""

    ''' <summary>
    ''' Puts every detection result back to its default before a new capture so no flag from an
    ''' earlier screen survives. Width is left alone because SetMode overwrites it straight after
    ''' capturing.
    ''' </summary>
    Public Shared Sub Clera()
        Mode = "none"
        IsTool = False
        IsMapComplete = False
        IsNomeInfo = False
        IsBack = False
        IsFeed = False
        Nome1full = False
        Nome1IsRest = False
        Nome2full = False
        Nome2IsRest = False
        Nome3full = False
        Nome3IsRest = False
        Nome4full = False
        Nome4IsRest = False
        Nome5full = False
        Nome5IsRest = False
        IsServerError = False
        IsSomethingWentWrong = False
        HWnd = IntPtr.Zero
        MetaMaskTitle = ""
    End Sub

    Public Shared Sub SetMode(hwnd As IntPtr)
        Clera()
        ' Stored before capturing, so JSON shows the handle even when no screen matched.
        Modes.HWnd = hwnd
        Dim bmp = WindowCapture.CaptureIsGnomeMines(hwnd)
        ' The capture's own width picks the table, so the window must be captured at exactly 500
        ' or 900 pixels wide for any region to match.
        Width = bmp.Width

        ' Screens are tested in a fixed priority: Main, then Inventory, then ConnectWallet, then
        ' ConnectMetamask. The first match wins and later ones are not checked; either of the two
        ' Main images is enough.
        If ModeCheck(bmp, "Main1") OrElse ModeCheck(bmp, "Main2") Then
            Mode = "Main"
            ' The tool flag comes from the InventoryButton region and is only read on the main
            ' screen.
            IsTool = ModeCheck(bmp, "InventoryButton")
        ElseIf ModeCheck(bmp, "Inventory1") OrElse ModeCheck(bmp, "Inventory2") Then
            Mode = "Inventory"
            ' The slot and paging flags are only read on the Inventory screen; on every other
            ' screen they keep the False set by Clera.
            IsNomeInfo = ModeCheck(bmp, "nomeButton")
            IsBack = ModeCheck(bmp, "InventoryBack")
            IsFeed = ModeCheck(bmp, "InventoryFeed")
            Nome1full = ModeCheck(bmp, "nome1LifeFull")
            Nome1IsRest = ModeCheck(bmp, "nome1Rest")
            Nome2full = ModeCheck(bmp, "nome2LifeFull")
            Nome2IsRest = ModeCheck(bmp, "nome2Rest")
            Nome3full = ModeCheck(bmp, "nome3LifeFull")
            Nome3IsRest = ModeCheck(bmp, "nome3Rest")
            Nome4full = ModeCheck(bmp, "nome4LifeFull")
            Nome4IsRest = ModeCheck(bmp, "nome4Rest")
            Nome5full = ModeCheck(bmp, "nome5LifeFull")
            Nome5IsRest = ModeCheck(bmp, "nome5Rest")
        ElseIf ModeCheck(bmp, "ConnectWallet") Then
            Mode = "ConnectWallet"
        ElseIf ModeCheck(bmp, "ConnectMetamask") Then
            Mode = "ConnectMetamask"
        End If

        ' Checked whatever Mode was found, including "none", so these three flags are independent
        ' of the screen detection above.
        IsMapComplete = ModeCheck(bmp, "MapComplete")
        IsServerError = ModeCheck(bmp, "ServerError")
        IsSomethingWentWrong = ModeCheck(bmp, "Something Went Wrong")
        ' Disposed only after the last check because every ModeCheck clones its region from this
        ' bitmap.
        bmp.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True when a region's pixels match its reference image within its tolerance. For
    ''' example, at width 900 "nome1Rest" clones the 4×48 rectangle at (59, 366) and compares it
    ''' with the shared Rest image using Diff 16.
    ''' </summary>
    Public Shared Function ModeCheck(bmpImage As Bitmap, modeName As String) As Boolean
        Dim area = Modes.Mode(modeName)
        ' Zero width means the name or the current Width has no table entry; returning early skips
        ' the clone and the comparison.
        If area.Width = 0 Then Return False
        ' The clone keeps the source pixel format, so the comparison sees the captured pixels
        ' unchanged. The rectangle must lie inside the capture or Bitmap.Clone throws; Using
        ' disposes the clone after the check.
        Using cloneImage = bmpImage.Clone(New Rectangle(area.X, area.Y, area.Width, area.Height), bmpImage.PixelFormat)
            Dim buf = Modes.Binary(modeName)
            Return WindowCapture.CheckBitmap(cloneImage, buf, area.Diff)
        End Using
    End Function

    ''' <summary>
    ''' Builds a status text in JSON layout with single-quoted keys and strings, holding the handle,
    ''' Mode, every flag and a RECT object of click rectangles for the current Width.
    ''' </summary>
    Public Shared ReadOnly Property JSON As String
        Get
            Dim jsonText = "{" & vbCrLf
            jsonText &= "'Type': 'GetGnomeMinesMode', "
            ' HWnd.ToString writes the handle as a plain decimal number, so it appears unquoted.
            jsonText &= $"'hwnd': {HWnd.ToString}, "
            If HWnd = IntPtr.Zero Then
                jsonText &= $"'result': 'not window', "
            Else
                jsonText &= $"'result': 'getting', "
            End If

            ' Mode is written inside single quotes as a string; the Boolean flags below are
            ' lowered to true/false and left unquoted.
            jsonText &= $"'Mode': '{Mode}', "
            jsonText &= $"'IsTool': {IsTool.ToString.ToLower}, " 'IsTool
            jsonText &= $"'IsMapComplete': {IsMapComplete.ToString.ToLower}, "
            jsonText &= $"'IsNomeInfo': {IsNomeInfo.ToString.ToLower}, " 'IsNomeInfo
            jsonText &= $"'IsBack': {IsBack.ToString.ToLower}, "
            jsonText &= $"'IsFeed': {IsFeed.ToString.ToLower}, "
            jsonText &= $"'Nome1full': {Nome1full.ToString.ToLower}, "
            jsonText &= $"'Nome1IsRest': {Nome1IsRest.ToString.ToLower}, "
            jsonText &= $"'Nome2full': {Nome2full.ToString.ToLower}, "
            jsonText &= $"'Nome2IsRest': {Nome2IsRest.ToString.ToLower}, "
            jsonText &= $"'Nome3full': {Nome3full.ToString.ToLower}, "
            jsonText &= $"'Nome3IsRest': {Nome3IsRest.ToString.ToLower}, "
            jsonText &= $"'Nome4full': {Nome4full.ToString.ToLower}, "
            jsonText &= $"'Nome4IsRest': {Nome4IsRest.ToString.ToLower}, "
            jsonText &= $"'Nome5full': {Nome5full.ToString.ToLower}, "
            jsonText &= $"'Nome5IsRest': {Nome5IsRest.ToString.ToLower}, "

            jsonText &= $"'IsServerError': {IsServerError.ToString.ToLower}, "
            ' The comma and line break after the last flag separate it from the RECT object that
            ' follows.
            jsonText &= $"'IsSomethingWentWrong': {IsSomethingWentWrong.ToString.ToLower}, " & vbCrLf

            jsonText &= "'RECT': {"
            ' Only these twelve regions are reported. They include the Diff 0 areas that SetMode
            ' never checks, so callers get click targets at the current scale. With Width 900 the
            ' first entry reads 'ToolButton': {'x':29,'y':14,'width':40,'height':29}, and the
            ' doubled braces in the template produce those literal braces.
            For Each name In {"ToolButton", "MapCompleteButton", "InventoryButton", "nomeButton", "InventoryPage", "nome1Mining", "nome2Mining", "nome3Mining", "nome4Mining", "nome5Mining", "ConnectWallet", "ConnectMetamask"}
                Dim area = Modes.Mode(name)
                jsonText &= $"'{name}': {{'x':{area.X},'y':{area.Y},'width':{area.Width},'height':{area.Height}}},"
            Next
            ' Drops the comma after the last entry; the name list is fixed and non-empty, so there
            ' is always one to remove.
            jsonText = Left(jsonText, jsonText.Length - 1)

            ' Closes the RECT object; the next brace closes the outer object.
            jsonText &= "}"

            jsonText &= "}"

            Return jsonText
        End Get
    End Property

End Class
