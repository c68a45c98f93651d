' Stand-in for ServiceControllerExtended, outside code that can't be had: a ServiceController whose
' StartupType sets the service's start type where Windows keeps it, the Start value of the
' service's key in the registry. Only the members the program uses are here.
Imports Microsoft.Win32

Namespace ServiceControllerExtended

    Public Class ServiceControllerEx
        Inherits System.ServiceProcess.ServiceController

        Private Shared ReadOnly StartTypes As String() = {"automatic", "manual", "disabled"}
        ' Kept here, as the service's ServiceName can't be read on every platform.
        Private ReadOnly _name As String

        Public Sub New(ByVal name As String)
            MyBase.New(name)
            _name = name
        End Sub

        ''' <summary>
        ''' "automatic", "manual" or "disabled", stored as Start 2, 3 or 4 under
        ''' HKLM\SYSTEM\CurrentControlSet\Services\name. A service that is not installed has no key,
        ''' and setting it throws.
        ''' </summary>
        Public WriteOnly Property StartupType As String
            Set(ByVal value As String)
                Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\" & _name, True).SetValue("Start", Array.IndexOf(StartTypes, value.ToLower()) + 2, RegistryValueKind.DWord)
            End Set
        End Property
    End Class

End Namespace
