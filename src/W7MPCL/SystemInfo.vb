Imports System.Security.Cryptography.X509Certificates

Namespace W7MPCL

    Public Module Detect_x86orx64
        Public Function Detect_x86x64() As String
            Return If(Environment.Is64BitOperatingSystem, "64bit", "32bit")
        End Function
    End Module

    Public Module GetDigitalSigner
        ''' <summary>
        ''' The name of the file's Authenticode signer; a file that is not signed throws.
        ''' </summary>
        Public Function GetSigner(ByVal path As String) As String
            Return New X509Certificate2(X509Certificate.CreateFromSignedFile(path)).GetNameInfo(X509NameType.SimpleName, False)
        End Function
    End Module

    Public Module Messages
        Public Const VarMsgBoxRebootComputer As String = "Please restart your computer for the changes to take effect."
    End Module

End Namespace
