Namespace RepairCenter
Module Module_IE
    Public Property IEVersion() As String
        Get
            Try
                ' A missing key makes OpenSubKey return Nothing; the resulting exception is
                ' swallowed and "" is returned.
                Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer")
                    Return CType(key.GetValue("Version", ""), String)
                End Using
            Catch ex As Exception

            End Try

            Return ""
        End Get
        Set(ByVal Value As String)
            Try
                ' Both values get the same string, in a key created if missing; if the first write
                ' fails, the second is skipped silently.
                Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Internet Explorer")
                    key.SetValue("Version", Value)
                    key.SetValue("W2kVersion", Value)
                End Using
            Catch ex As Exception

            End Try
        End Set
    End Property
    Public Property IENotInstalled() As Boolean
        Get
            Try

                Using rs As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Active Setup\Installed Components\{89820200-ECBD-11cf-8B85-00AA005B4383}")
                    ' Inverted flag: only IsInstalled equal to 1 gives False, and a missing value
                    ' counts as 0. A missing or unreadable key counts as not installed too.
                    If rs.GetValue("IsInstalled", 0) = 1 Then
                        Return False
                    Else
                        Return True
                    End If
                End Using
            Catch ex As Exception

            End Try
            Return True
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' True writes 0 and False writes 1, mirroring the getter, in a key created if
                ' missing.
                Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Active Setup\Installed Components\{89820200-ECBD-11cf-8B85-00AA005B4383}")
                    If Value Then
                        key.SetValue("IsInstalled", 0)
                    Else
                        key.SetValue("IsInstalled", 1)
                    End If
                End Using
            Catch ex As Exception

            End Try
        End Set
    End Property
End Module
End Namespace
