Namespace EmbeddedAssemblies

    Public Module EmbeddedStrings
        ''' <summary>
        ''' Stands for the program's hidden strings, kept encoded in a table and read by position.
        ''' That table is not part of this project, so no string can be read: every position gives
        ''' an empty string.
        ''' </summary>
        Public Function ReadString(ByVal position As Integer) As String
            Return String.Empty
        End Function
    End Module

End Namespace
