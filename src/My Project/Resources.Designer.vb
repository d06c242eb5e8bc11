Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Eco_Game_StackSize.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  The food template of the Bakery Oven.
        '''</summary>
        Friend ReadOnly Property BakeryOvenTemplate() As String
            Get
                Return ResourceManager.GetString("BakeryOvenTemplate")
            End Get
        End Property

        '''<summary>
        '''  The food template of the Campfire.
        '''</summary>
        Friend ReadOnly Property campfireTemplate() As String
            Get
                Return ResourceManager.GetString("campfireTemplate")
            End Get
        End Property

        '''<summary>
        '''  The food template of the Cast Iron Stove.
        '''</summary>
        Friend ReadOnly Property CastIronStoveTemplate() As String
            Get
                Return ResourceManager.GetString("CastIronStoveTemplate")
            End Get
        End Property

        '''<summary>
        '''  The food template of the Kitchen.
        '''</summary>
        Friend ReadOnly Property KitchenTemplate() As String
            Get
                Return ResourceManager.GetString("KitchenTemplate")
            End Get
        End Property

        '''<summary>
        '''  The food template of the Mill.
        '''</summary>
        Friend ReadOnly Property MillTemplate() As String
            Get
                Return ResourceManager.GetString("MillTemplate")
            End Get
        End Property

        '''<summary>
        '''  The food template of the Stove.
        '''</summary>
        Friend ReadOnly Property StoveTemplate() As String
            Get
                Return ResourceManager.GetString("StoveTemplate")
            End Get
        End Property

        '''<summary>
        '''  The default durability divisors of the tools, each followed by ";".
        '''</summary>
        Friend ReadOnly Property ToolDurability() As String
            Get
                Return ResourceManager.GetString("ToolDurability")
            End Get
        End Property
    End Module
End Namespace
