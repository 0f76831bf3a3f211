Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ChromeExtFuncGnomeMines.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _500wCoin1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wCoin1"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wCoin2() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wCoin2"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wConnectMetamask() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wConnectMetamask"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wConnectWallet() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wConnectWallet"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wInventory1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wInventory1"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wInventory2() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wInventory2"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wInventoryBack() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wInventoryBack"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wInventoryButton() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wInventoryButton"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wInventoryFeed() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wInventoryFeed"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wInventoryNomeRest() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wInventoryNomeRest"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wInventoryPage() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wInventoryPage"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wMapComplete() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wMapComplete"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wNome1LifeFull() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wNome1LifeFull"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wNome2LifeFull() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wNome2LifeFull"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wNome3LifeFull() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wNome3LifeFull"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wNome4LifeFull() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wNome4LifeFull"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wNome5LifeFull() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wNome5LifeFull"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wNomeButton() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wNomeButton"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wServerError() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wServerError"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wSomethingWentWrong() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wSomethingWentWrong"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _500wTool() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_500wTool"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wCoin1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wCoin1"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wCoin2() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wCoin2"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wConnectMetamask() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wConnectMetamask"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wConnectWallet() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wConnectWallet"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wInventory1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wInventory1"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wInventory2() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wInventory2"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wInventoryBack() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wInventoryBack"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wInventoryButton() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wInventoryButton"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wInventoryFeed() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wInventoryFeed"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wInventoryNomeRest() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wInventoryNomeRest"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wInventoryPage() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wInventoryPage"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wMapComplete() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wMapComplete"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wNome1LifeFull() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wNome1LifeFull"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wNome2LifeFull() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wNome2LifeFull"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wNome3LifeFull() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wNome3LifeFull"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wNome4LifeFull() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wNome4LifeFull"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wNome5LifeFull() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wNome5LifeFull"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wNomeButton() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wNomeButton"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wServerError() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wServerError"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wSomethingWentWrong() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wSomethingWentWrong"), Byte())
            End Get
        End Property

        Friend ReadOnly Property _900wTool() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_900wTool"), Byte())
            End Get
        End Property

    End Module
End Namespace
