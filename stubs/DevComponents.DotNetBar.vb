' Stand-in for DevComponents DotNetBar (SuperTabControl, ListBoxAdv, ElementStyle and the style
' enumerations), written from its callers in src/.

Namespace DevComponents.DotNetBar

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eShortcut
        F2
        AltDown
    End Enum

    Public Enum eDotNetBarStyle
        StyleManagerControlled
    End Enum

    Public Enum eColorSchemePart
        BarBackground
        BarBackground2
        BarDockedBorder
        PanelBackground
        PanelBackground2
    End Enum

    Public Enum eStyleBorderType
        Solid
        [Single]
    End Enum

    ''' <summary>Style settings as the designers set them; kept, not drawn.</summary>
    Public Class ElementStyle
        Public Property Name As String
        Public Property [Class] As String
        Public Property CornerType As eCornerType
        Public Property TextColor As Color
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderTop As eStyleBorderType
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property BorderTopWidth As Integer
    End Class

    Public Class BaseItem
        Private _enabled As Boolean = True
        Friend Owner As SuperTabControl

        Public Property Name As String

        ''' <summary>A disabled tab cannot be selected.</summary>
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                If Owner IsNot Nothing Then Owner.RefreshTabs()
            End Set
        End Property
    End Class

    Public Class SuperTabItem
        Inherits BaseItem
        Private _text As String

        Public Property AttachedControl As Control
        Public Property GlobalItem As Boolean

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Owner IsNot Nothing Then Owner.RefreshTabs()
            End Set
        End Property
    End Class

    Public Class SubItemsCollection
        Inherits ObjectModel.Collection(Of BaseItem)
        Private ReadOnly _owner As SuperTabControl

        Friend Sub New(owner As SuperTabControl)
            _owner = owner
        End Sub

        Public Sub AddRange(items As BaseItem())
            For Each item As BaseItem In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            If _owner IsNot Nothing Then
                item.Owner = _owner
                _owner.RefreshTabs()
            End If
        End Sub
    End Class

    Public Class SuperTabControlBox
        Inherits BaseItem
        Public ReadOnly Property MenuBox As New BaseItem
        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property SubItems As New SubItemsCollection(Nothing)
    End Class

    Public Class SuperTabStripSelectedTabChangedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>A tab header per item in Tabs; only the selected item's AttachedControl shows.</summary>
    Public Class SuperTabControl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>
        ''' Tab headers here are plain Buttons rebuilt on every change, and TabFont and
        ''' SelectedTabFont are the only styling applied. SuperTabControl draws its own styled tab
        ''' strip.
        ''' </summary>
        Private ReadOnly _strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 25}
        Private _selectedIndex As Integer

        Public Event SelectedTabChanged As EventHandler(Of SuperTabStripSelectedTabChangedEventArgs)

        Public Sub New()
            Tabs = New SubItemsCollection(Me)
            Controls.Add(_strip)
        End Sub

        Public ReadOnly Property Tabs As SubItemsCollection
        ''' <summary>
        ''' ControlBox is only stored, and no menu or close box is shown. SuperTabControl draws
        ''' these in its strip. Its SubItems has no owner, so adding to it refreshes nothing.
        ''' </summary>
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        ''' <summary>
        ''' Only stored: these buttons cannot be dragged. SuperTabControl lets the user reorder tabs
        ''' by dragging when this is true.
        ''' </summary>
        Public Property ReorderTabsEnabled As Boolean
        Public Property TabFont As Font
        Public Property SelectedTabFont As Font

        Public Property SelectedTabIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(value As Integer)
                If value = _selectedIndex Then Return
                If value < Tabs.Count AndAlso Not Tabs(value).Enabled Then Return
                _selectedIndex = value
                RefreshTabs()
                If value < Tabs.Count Then RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs())
            End Set
        End Property

        Public Property SelectedTab As SuperTabItem
            Get
                If _selectedIndex < 0 OrElse _selectedIndex >= Tabs.Count Then Return Nothing
                Return TryCast(Tabs(_selectedIndex), SuperTabItem)
            End Get
            Set(value As SuperTabItem)
                SelectedTabIndex = Tabs.IndexOf(value)
            End Set
        End Property

        Friend Sub RefreshTabs()
            For Each b As Control In _strip.Controls
                b.Dispose()
            Next
            _strip.Controls.Clear()
            For i As Integer = 0 To Tabs.Count - 1
                Dim item As SuperTabItem = TryCast(Tabs(i), SuperTabItem)
                If item Is Nothing Then Continue For
                Dim b As New Button With {.Text = item.Text, .Enabled = item.Enabled, .AutoSize = True, .Tag = i, .Margin = New Padding(0)}
                If i = _selectedIndex Then b.Font = SelectedTabFont Else b.Font = TabFont
                AddHandler b.Click, AddressOf Header_Click
                _strip.Controls.Add(b)
            Next
            Dim selected As SuperTabItem = SelectedTab
            For Each c As Control In Controls
                If c IsNot _strip Then c.Visible = selected IsNot Nothing AndAlso c Is selected.AttachedControl
            Next
        End Sub

        Private Sub Header_Click(sender As Object, e As EventArgs)
            SelectedTabIndex = CInt(CType(sender, Control).Tag)
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            ' The header strip docks first, so the panels fill the space below it.
            _strip.SendToBack()
            RefreshTabs()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SuperTabControlPanel
        Inherits Panel
        Public Property TabItem As SuperTabItem
    End Class

    ''' <summary>A list box; ItemClick and ItemDoubleClick are raised when an item is clicked.</summary>
    Public Class ListBoxAdv
        Inherits ListBox

        Public Event ItemClick As EventHandler
        Public Event ItemDoubleClick As EventHandler

        Public Sub New()
            Items = New ItemCollection(Me)
        End Sub

        Public Shadows ReadOnly Property Items As ItemCollection
        Public Property AutoScroll As Boolean
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DragDropSupport As Boolean
        Public Property LicenseKey As String

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If IndexFromPoint(e.Location) <> NoMatches Then RaiseEvent ItemClick(Me, e)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If IndexFromPoint(e.Location) <> NoMatches Then RaiseEvent ItemDoubleClick(Me, e)
        End Sub

        Public Class ItemCollection
            Private ReadOnly _owner As ListBoxAdv

            Friend Sub New(owner As ListBoxAdv)
                _owner = owner
            End Sub

            ''' <summary>Empties the list, bound or not.</summary>
            Public Sub Clear()
                _owner.DataSource = Nothing
                CType(_owner, ListBox).Items.Clear()
            End Sub
        End Class
    End Class

End Namespace
