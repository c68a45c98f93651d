' Stand-in for DevComponents.DotNetBar, a commercial control suite that NuGet does not serve: the
' items (menu buttons, status-bar label and progress bar, tabs) and the style objects the program's
' forms set. Each item is shown by a plain Windows Forms control, its view, which the control that
' holds the item lays out. Only the members the forms use are here.
Imports System.Collections.ObjectModel

Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' A control that holds items: it shows their views and hears their clicks.
    ''' </summary>
    Friend Interface IItemHost
        ReadOnly Property ItemArea As Control
        Sub ItemClicked(ByVal item As BaseItem)
    End Interface

    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)

        Private ReadOnly _host As IItemHost

        Friend Sub New(ByVal host As IItemHost)
            _host = host
        End Sub

        Public Sub AddRange(ByVal items As BaseItem())
            For Each baseItem As BaseItem In items
                Add(baseItem)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseItem)
            MyBase.InsertItem(index, item)
            item.Host = _host
            If _host IsNot Nothing Then _host.ItemArea.Controls.Add(item.View)
        End Sub
    End Class

    Public Class BaseItem
        Inherits Component

        Friend ReadOnly View As Control
        Friend Host As IItemHost
        Private _visible As Boolean = True

        Public Event Click As EventHandler

        Public Sub New()
            Me.New(New Label)
        End Sub

        Friend Sub New(ByVal view As Control)
            Me.View = view
            AddHandler view.Click, Sub() RaiseClick()
        End Sub

        Public Property Name As String
        Public Property BeginGroup As Boolean
        Public Property Stretch As Boolean
        ''' <summary>
        ''' Items added here are only stored. No host is set and no view is placed, so sub-items
        ''' never appear on screen in this stub, unlike DotNetBar, where an item's sub-items are
        ''' shown as its drop-down menu.
        ''' </summary>
        Public ReadOnly Property SubItems As New SubItemsCollection(Nothing)

        Public Property Text As String
            Get
                Return View.Text
            End Get
            Set(ByVal value As String)
                View.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                View.Visible = value
            End Set
        End Property

        ''' <summary>
        ''' What a mouse click on the item does: its Click, then its host's answer.
        ''' </summary>
        Public Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
            If Host IsNot Nothing Then Host.ItemClicked(Me)
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem

        Private _image As Image
        Private _imageFixedSize As Size

        Public Sub New()
            MyBase.New(New CheckBox With {.Appearance = Appearance.Button, .AutoCheck = False, .AutoSize = True,
                       .TextImageRelation = TextImageRelation.ImageBeforeText})
        End Sub

        Public Property ButtonStyle As eButtonStyle

        Public Property Checked As Boolean
            Get
                Return DirectCast(View, CheckBox).Checked
            End Get
            Set(ByVal value As Boolean)
                DirectCast(View, CheckBox).Checked = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
                ShowImage()
            End Set
        End Property

        Public Property ImageFixedSize As Size
            Get
                Return _imageFixedSize
            End Get
            Set(ByVal value As Size)
                _imageFixedSize = value
                ShowImage()
            End Set
        End Property

        Private Sub ShowImage()
            If _image Is Nothing OrElse _imageFixedSize.IsEmpty Then
                DirectCast(View, CheckBox).Image = _image
            Else
                DirectCast(View, CheckBox).Image = New Bitmap(_image, _imageFixedSize)
            End If
        End Sub
    End Class

    Public Class LabelItem
        Inherits BaseItem

        Public Property SingleLineColor As Color

        Public Property Width As Integer
            Get
                Return View.Width
            End Get
            Set(ByVal value As Integer)
                View.Width = value
            End Set
        End Property
    End Class

    Public Class ProgressBarItem
        Inherits BaseItem

        Public Sub New()
            MyBase.New(New ProgressBar)
        End Sub

        Public ReadOnly Property BackStyle As New ElementStyle
        Public Property ChunkColor As Color
        Public Property ChunkColor2 As Color
        Public Property ChunkGradientAngle As Single
        Public Property MenuVisibility As eMenuVisibility
        Public Property RecentlyUsed As Boolean

        Public Property Value As Integer
            Get
                Return DirectCast(View, ProgressBar).Value
            End Get
            Set(ByVal value As Integer)
                DirectCast(View, ProgressBar).Value = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return DirectCast(View, ProgressBar).Maximum
            End Get
            Set(ByVal value As Integer)
                DirectCast(View, ProgressBar).Maximum = value
            End Set
        End Property
    End Class

    Public Class TabItem
        Inherits BaseItem

        Protected Sub New()
            MyBase.New(New RadioButton With {.Appearance = Appearance.Button, .AutoCheck = False, .AutoSize = True, .MinimumSize = New Size(0, 25)})
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property AttachedControl As Control
    End Class

    Public Class SuperTabItem
        Inherits TabItem

        Public Property GlobalItem As Boolean
        ''' <summary>
        ''' Symbol, SymbolSet and SymbolColor are only kept, and nothing draws them, so the tab
        ''' shows just its text in this stub, unlike DotNetBar, which draws the symbol on the tab in
        ''' SymbolColor.
        ''' </summary>
        Public Property Symbol As String
        Public Property SymbolSet As eSymbolSet
        Public Property SymbolColor As Color
    End Class

    ''' <summary>
    ''' The colours, borders and class of a panel or item: kept, and drawn as plain WinForms does.
    ''' </summary>
    Public Class ElementStyle
        Public Property Alignment As StringAlignment
        Public ReadOnly Property BackColor1 As New ColorEx
        Public ReadOnly Property BackColor2 As New ColorEx
        Public ReadOnly Property BorderColor As New ColorEx
        Public ReadOnly Property ForeColor As New ColorEx
        Public Property Border As eBorderType
        Public Property BorderSide As eBorderSide
        Public Property GradientAngle As Integer
        Public Property [Class] As String
        Public Property CornerType As eCornerType
    End Class

    Public Class ColorEx
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    Public Class StyleManager
        Inherits Component

        Public Property ManagerStyle As eStyle
    End Class

End Namespace
