Namespace EmbeddedAssemblies.AppMeta

    Public Module AppInfo
        ''' <summary>
        ''' The program's own application info.
        ''' </summary>
        Public ReadOnly Property Info As ApplicationServices.AssemblyInfo
            Get
                Return My.Application.Info
            End Get
        End Property
    End Module

End Namespace
