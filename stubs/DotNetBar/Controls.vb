' Stand-in for DevComponents.DotNetBar, a commercial control suite that NuGet does not serve: the
' controls the program's forms place (menu panel, status bar, caption panel, tab controls, button),
' each built on a plain Windows Forms control. Only the members the forms use are here.
Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' A row or column of items, each shown by its view.
    ''' </summary>
    Public MustInherit Class ItemContainer
        Inherits FlowLayoutPanel
        Implements IItemHost

        Protected Sub New()
            Items = New SubItemsCollection(Me)
            WrapContents = False
        End Sub

        Public ReadOnly Property Items As SubItemsCollection
        Public Property Style As eDotNetBarStyle

        Private ReadOnly Property ItemArea As Control Implements IItemHost.ItemArea
            Get
                Return Me
            End Get
        End Property

        Friend Overridable Sub ItemClicked(ByVal item As BaseItem) Implements IItemHost.ItemClicked
        End Sub
    End Class

    ''' <summary>
    ''' The menu: its items in a column when LayoutOrientation is Vertical, else in a row. A click on
    ''' an item raises the item's Click, then ItemClick with the item as sender.
    ''' </summary>
    Public Class ItemPanel
        Inherits ItemContainer

        Private _layoutOrientation As eOrientation

        Public Event ItemClick As EventHandler

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property ItemSpacing As Integer

        Public Property LayoutOrientation As eOrientation
            Get
                Return _layoutOrientation
            End Get
            Set(ByVal value As eOrientation)
                _layoutOrientation = value
                FlowDirection = If(value = eOrientation.Vertical, FlowDirection.TopDown, FlowDirection.LeftToRight)
            End Set
        End Property

        Friend Overrides Sub ItemClicked(ByVal item As BaseItem)
            RaiseEvent ItemClick(item, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' A bar of items; as a status bar it shows a label and a progress bar.
    ''' </summary>
    Public Class Bar
        Inherits ItemContainer
        Implements ISupportInitialize

        Public Property BarType As eBarType
        Public Property Stretch As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A panel that shows its Text centred.
    ''' </summary>
    Public Class PanelEx
        Inherits Panel

        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ElementStyle

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' Tabs in a strip along the top; only the panel attached to the selected tab is shown, and a
    ''' click on a tab selects it.
    ''' </summary>
    Public Class TabControl
        Inherits Control
        Implements IItemHost, ISupportInitialize

        Private ReadOnly _strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 28}
        Private _selectedTabIndex As Integer

        Public Sub New()
            Tabs = New SubItemsCollection(Me)
            Controls.Add(_strip)
        End Sub

        Public ReadOnly Property Tabs As SubItemsCollection
        Public Property CanReorderTabs As Boolean
        Public Property SelectedTabFont As Font
        Public Property Style As eTabStripStyle
        Public Property TabLayoutType As eTabLayoutType

        Public Property SelectedTabIndex As Integer
            Get
                Return _selectedTabIndex
            End Get
            Set(ByVal value As Integer)
                _selectedTabIndex = value
                ShowSelectedTab()
            End Set
        End Property

        Private Sub ShowSelectedTab()
            For index = 0 To Tabs.Count - 1
                Dim tab = DirectCast(Tabs(index), TabItem)
                DirectCast(tab.View, RadioButton).Checked = (index = _selectedTabIndex)
                If tab.AttachedControl IsNot Nothing Then tab.AttachedControl.Visible = (index = _selectedTabIndex)
            Next
        End Sub

        ' The strip stays last in Controls, so it is docked first and the panels fill the rest.
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            _strip.SendToBack()
        End Sub

        Private ReadOnly Property ItemArea As Control Implements IItemHost.ItemArea
            Get
                Return _strip
            End Get
        End Property

        Private Sub ItemClicked(ByVal item As BaseItem) Implements IItemHost.ItemClicked
            SelectedTabIndex = Tabs.IndexOf(item)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowSelectedTab()
        End Sub
    End Class

    Public Class TabControlPanel
        Inherits Panel

        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ElementStyle
        Public Property TabItem As TabItem
    End Class

    Public Class SuperTabControl
        Inherits TabControl

        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property ReorderTabsEnabled As Boolean
        Public Shadows Property TabLayoutType As eSuperTabLayoutType
        Public Property TabVerticalSpacing As Integer
    End Class

    Public Class SuperTabControlBox
        Inherits BaseItem

        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property MenuBox As New BaseItem
    End Class

    Public Class SuperTabControlPanel
        Inherits TabControlPanel
    End Class

    Public Class ButtonX
        Inherits Button

        Public Property ColorTable As eButtonColor
        Public Shadows Property Style As eDotNetBarStyle
    End Class

End Namespace
