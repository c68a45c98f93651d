Imports DevComponents.DotNetBar

Namespace W10MPCL

    Public Module FormSetting
        ''' <summary>
        ''' Every control on form takes the form's font size, whatever font its designer gave it.
        ''' </summary>
        Public Sub SetFormAllControlsFontSize(ByVal form As Form)
            For Each control In AllControls(form)
                control.Font = New Font(control.Font.FontFamily, form.Font.Size, control.Font.Style)
            Next
        End Sub

        Friend Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
            For Each child As Control In parent.Controls
                Yield child
                For Each grandChild In AllControls(child)
                    Yield grandChild
                Next
            Next
        End Function
    End Module

    Public Module SetDotNetBar
        ''' <summary>
        ''' The symbols of the form's tabs take the form's text colour.
        ''' </summary>
        Public Sub SetSymbolIconColor(ByVal form As Form)
            For Each superTabs In AllControls(form).OfType(Of SuperTabControl)()
                For Each superTab In superTabs.Tabs.OfType(Of SuperTabItem)()
                    superTab.SymbolColor = form.ForeColor
                Next
            Next
        End Sub
    End Module

    Public Module ExcutePowershellScript
        ''' <summary>
        ''' Runs the commands, one after the other, in a hidden powershell.exe. With waitForExit
        ''' the form shows the wait cursor until PowerShell ends.
        ''' </summary>
        Public Sub StartScript(ByVal form As Form, ByVal commands As ArrayList, ByVal waitForExit As Boolean)
            Dim script = String.Join("; ", commands.ToArray()).Replace("""", "\""")
            Dim startInfo As New ProcessStartInfo("powershell.exe", "-NoProfile -ExecutionPolicy Bypass -Command """ & script & """") With {
                .UseShellExecute = False, .CreateNoWindow = True, .WindowStyle = ProcessWindowStyle.Hidden}
            Using powershell = Process.Start(startInfo)
                If waitForExit Then
                    form.Cursor = Cursors.WaitCursor
                    powershell.WaitForExit()
                    form.Cursor = Cursors.Default
                End If
            End Using
        End Sub
    End Module

    Public Module KnownFolder
        ''' <summary>
        ''' The user's temp folder, without a closing separator.
        ''' </summary>
        Public ReadOnly Property Folder_UserTemp As String
            Get
                Return IO.Path.GetTempPath().TrimEnd(IO.Path.DirectorySeparatorChar)
            End Get
        End Property
    End Module

End Namespace
