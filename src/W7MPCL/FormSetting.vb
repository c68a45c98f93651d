Imports DevComponents.DotNetBar

Namespace W7MPCL

    Public Module FormSetting
        ''' <summary>
        ''' The MDI area of form takes the window colour, flat beside the menu.
        ''' </summary>
        Public Sub SetMDIClientFlat(ByVal form As Form)
            For Each client In form.Controls.OfType(Of MdiClient)()
                client.BackColor = SystemColors.Window
            Next
        End Sub

        ''' <summary>
        ''' Shows child inside the MDI area of parent, filling it.
        ''' </summary>
        Public Sub ShowMDIForm(ByVal child As Form, ByVal parent As Form)
            child.MdiParent = parent
            child.Dock = DockStyle.Fill
            child.Show()
        End Sub
    End Module

    Public Module DotNetBarColorSchemeType
        Public Sub SetDotNetBarColorSchemeStyle(ByVal manager As StyleManager)
            manager.ManagerStyle = eStyle.Windows7Blue
        End Sub
    End Module

    Public Module DPI
        ''' <summary>
        ''' The image size of each button in panel, set for 96 DPI, scaled to the screen's DPI.
        ''' </summary>
        Public Sub SetItemPanelImageFixedSize(ByVal panel As ItemPanel)
            Using graphics = panel.CreateGraphics()
                For Each item In panel.Items.OfType(Of ButtonItem)()
                    item.ImageFixedSize = New Size(CInt(item.ImageFixedSize.Width * graphics.DpiX / 96), CInt(item.ImageFixedSize.Height * graphics.DpiY / 96))
                Next
            End Using
        End Sub
    End Module

End Namespace
