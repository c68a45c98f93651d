' Stand-in for the maker's licence service, which checks a registration (user name and code) on
' the maker's server and can't be reached here: it refuses every registration.
Namespace W7MPCL

    Friend Module LicenceService
        Public Function Validate(ByVal userName As String, ByVal code As String) As Boolean
            Return False
        End Function
    End Module

End Namespace
