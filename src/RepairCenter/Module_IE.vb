Namespace RepairCenter
Module Module_IE
    Public Property IEVersion() As String
        Get
            Try
                ' A missing key makes OpenSubKey return Nothing; the resulting exception is
                ' swallowed and "" is returned.
                Return CType(Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer").GetValue("Version", ""), String)
            Catch ex As Exception

            End Try

            Return ""
        End Get
        Set(ByVal Value As String)
            Try
                ' Both values get the same string; if the first write fails, the second is skipped
                ' silently.
                Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer", True).SetValue("Version", Value)
                Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer", True).SetValue("W2kVersion", Value)
            Catch ex As Exception

            End Try
        End Set
    End Property
    Public Property IENotIsInstalled() As Boolean
        Get
            Try

                Dim rs As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Active Setup\Installed Components\{89820200-ECBD-11cf-8B85-00AA005B4383}")
                ' Inverted flag: only IsInstalled equal to 1 gives False, and a missing value
                ' counts as 0. An unreadable key leaves the getter returning False.
                If rs.GetValue("IsInstalled", 0) = 1 Then
                    Return False
                Else
                    Return True
                End If
            Catch ex As Exception

            End Try
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' True writes 0 and False writes 1, mirroring the getter.
                If Value Then
                    Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Active Setup\Installed Components\{89820200-ECBD-11cf-8B85-00AA005B4383}", True).SetValue("IsInstalled", 0)
                Else
                    Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Active Setup\Installed Components\{89820200-ECBD-11cf-8B85-00AA005B4383}", True).SetValue("IsInstalled", 1)
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property
End Module
End Namespace
