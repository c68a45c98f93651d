Namespace My.Resources

    ''' <summary>
    ''' The program's own resources, from My Project\Resources.resx.
    ''' </summary>
    Friend Module Resources
        Private ReadOnly ResourceManager As New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property startmenu() As Byte()
            Get
                Return CType(ResourceManager.GetObject("startmenu"), Byte())
            End Get
        End Property
    End Module

End Namespace
