' Stand-in for DevExpress WinForms 15.1 (DevExpress.XtraBars): BarManager with its dock controls,
' bar items and PopupMenu. A popup menu is shown as a ContextMenuStrip whose entries raise the
' items' ItemClick. Only what the program calls.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always = 0
        Never = 1
        OnlyInCustomizing = 2
        OnlyInRuntime = 3
    End Enum

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>A shown place of an item (in a popup menu or a sub item).</summary>
    Public Class BarItemLink
        Private ReadOnly _item As BarItem

        Public Sub New(item As BarItem)
            _item = item
        End Sub

        Public ReadOnly Property Item As BarItem
            Get
                Return _item
            End Get
        End Property

        Public ReadOnly Property Caption As String
            Get
                Return _item.Caption
            End Get
        End Property
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Private ReadOnly _item As BarItem
        Private ReadOnly _link As BarItemLink

        Public Sub New(item As BarItem, link As BarItemLink)
            _item = item
            _link = link
        End Sub

        Public ReadOnly Property Item As BarItem
            Get
                Return _item
            End Get
        End Property

        Public ReadOnly Property Link As BarItemLink
            Get
                Return _link
            End Get
        End Property
    End Class

    ''' <summary>How a link is stored by the designer: the item and whether a group begins there.</summary>
    Public Class LinkPersistInfo
        Public Sub New(item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public Property Item As BarItem
        Public Property BeginGroup As Boolean
    End Class

    Public Class LinksInfo
        Inherits DevExpress.Utils.RangeCollection(Of LinkPersistInfo)
    End Class

    Public Class BarItemImageUri
        Public Property Uri As String = ""
    End Class

    Public Class BarItemImageOptions
        Private ReadOnly _uri As New BarItemImageUri()

        Public Property Image As Image

        Public ReadOnly Property ImageUri As BarItemImageUri
            Get
                Return _uri
            End Get
        End Property
    End Class

    Public Class BarManagerCategory
        Public Sub New()
        End Sub

        Public Sub New(name As String, guid As Guid)
            Me.Name = name
            Me.Guid = guid
        End Sub

        Public Property Name As String
        Public Property Guid As Guid
    End Class

    ''' <summary>A command of a bar manager; ItemClick is raised when its menu entry is clicked.</summary>
    Public Class BarItem
        Inherits Component

        Public Event ItemClick As ItemClickEventHandler

        Private ReadOnly _imageOptions As New BarItemImageOptions()

        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Hint As String = ""
        Public Property ImageIndex As Integer = -1
        Public Property Visibility As BarItemVisibility = BarItemVisibility.Always
        Public Property Enabled As Boolean = True
        Public Property CausesValidation As Boolean
        Public Property Tag As Object
        Public Property Manager As BarManager

        Public ReadOnly Property ImageOptions As BarItemImageOptions
            Get
                Return _imageOptions
            End Get
        End Property

        Public ReadOnly Property ImageUri As BarItemImageUri
            Get
                Return _imageOptions.ImageUri
            End Get
        End Property

        Public Property Glyph As Image
            Get
                Return _imageOptions.Image
            End Get
            Set(value As Image)
                _imageOptions.Image = value
            End Set
        End Property

        ''' <summary>Raises ItemClick as a click on the item does.</summary>
        Public Sub PerformClick()
            OnClick(New BarItemLink(Me))
        End Sub

        Protected Friend Overridable Sub OnClick(link As BarItemLink)
            If Not Enabled Then Return
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, link))
            If Manager IsNot Nothing Then Manager.RaiseItemClick(Me, New ItemClickEventArgs(Me, link))
        End Sub

        ''' <summary>The menu entry that shows this item (Nothing when it shows none).</summary>
        Friend Overridable Function CreateMenuItems() As IEnumerable(Of ToolStripItem)
            Dim mi As New ToolStripMenuItem(Caption)
            mi.Enabled = Enabled
            mi.ToolTipText = Hint
            mi.Image = ImageForMenu()
            mi.Name = Name
            Dim link As New BarItemLink(Me)
            AddHandler mi.Click, Sub(s, e) OnClick(link)
            Return {mi}
        End Function

        Friend Function ImageForMenu() As Image
            If _imageOptions.Image IsNot Nothing Then Return _imageOptions.Image
            If ImageIndex >= 0 AndAlso Manager IsNot Nothing Then
                Dim imgs = Manager.Images
                If TypeOf imgs Is ImageCollection AndAlso ImageIndex < DirectCast(imgs, ImageCollection).Images.Count Then Return DirectCast(imgs, ImageCollection).Images(ImageIndex)
                If TypeOf imgs Is ImageList AndAlso ImageIndex < DirectCast(imgs, ImageList).Images.Count Then Return DirectCast(imgs, ImageList).Images(ImageIndex)
            End If
            Return Nothing
        End Function

        ''' <summary>Menu entries for a list of links, with separators where a group begins.</summary>
        Friend Shared Function BuildMenu(links As LinksInfo) As List(Of ToolStripItem)
            Dim result As New List(Of ToolStripItem)
            For Each l In links
                If l.Item Is Nothing OrElse l.Item.Visibility = BarItemVisibility.Never OrElse l.Item.Visibility = BarItemVisibility.OnlyInCustomizing Then Continue For
                Dim entries = l.Item.CreateMenuItems().ToList()
                If entries.Count = 0 Then Continue For
                If l.BeginGroup AndAlso result.Count > 0 Then result.Add(New ToolStripSeparator())
                result.AddRange(entries)
            Next
            Return result
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    ''' <summary>An item that opens a sub menu of its links.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Private ReadOnly _links As New LinksInfo()

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return _links
            End Get
        End Property

        Friend Overrides Function CreateMenuItems() As IEnumerable(Of ToolStripItem)
            Dim mi As New ToolStripMenuItem(Caption)
            mi.Enabled = Enabled
            mi.Image = ImageForMenu()
            mi.Name = Name
            mi.DropDownItems.AddRange(BuildMenu(_links).ToArray())
            Return {mi}
        End Function
    End Class

    ''' <summary>An item whose links are shown in place of it.</summary>
    Public Class BarLinkContainerItem
        Inherits BarItem

        Private ReadOnly _links As New LinksInfo()

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return _links
            End Get
        End Property

        Friend Overrides Function CreateMenuItems() As IEnumerable(Of ToolStripItem)
            Return BuildMenu(_links)
        End Function
    End Class

    ''' <summary>An item with a checked state that a click toggles.</summary>
    Public Class BarCheckItem
        Inherits BarItem

        Public Event CheckedChanged As ItemClickEventHandler
        Private _checked As Boolean

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If _checked = value Then Return
                _checked = value
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me, New BarItemLink(Me)))
            End Set
        End Property

        Protected Friend Overrides Sub OnClick(link As BarItemLink)
            If Not Enabled Then Return
            Checked = Not Checked
            MyBase.OnClick(link)
        End Sub

        Friend Overrides Function CreateMenuItems() As IEnumerable(Of ToolStripItem)
            Dim items = MyBase.CreateMenuItems()
            DirectCast(items(0), ToolStripMenuItem).Checked = _checked
            Return items
        End Function
    End Class

    ''' <summary>An on/off switch item; a click toggles it.</summary>
    Public Class BarToggleSwitchItem
        Inherits BarCheckItem
    End Class

    ''' <summary>An item that shows an editor (its Edit settings) with a value.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Public Event EditValueChanged As EventHandler
        Private _value As Object

        Public Property Edit As DevExpress.XtraEditors.Repository.RepositoryItem
        Public Property EditWidth As Integer
        Public Property AutoFillWidthInMenu As DefaultBoolean = DefaultBoolean.Default

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' DevExpress hosts the item's repository editor inside the bar or menu. This stub gives no
        ''' editor. A look-up editor with a source view becomes a submenu: each row is one entry
        ''' showing its DisplayMember, checked when its ValueMember equals EditValue. Clicking an
        ''' entry sets EditValue, which raises EditValueChanged, and then goes through OnClick. Any
        ''' other editor becomes a plain label of "Caption: value", or just the caption when the
        ''' value is Nothing.
        ''' </summary>
        Friend Overrides Function CreateMenuItems() As IEnumerable(Of ToolStripItem)
            Dim lookup = TryCast(Edit, DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase)
            If lookup Is Nothing OrElse lookup.SourceView() Is Nothing Then
                Dim lbl As New ToolStripLabel(Caption & If(_value Is Nothing, "", ": " & Convert.ToString(_value)))
                Return {lbl}
            End If
            ' A look-up editor: one checked entry per row of its list.
            Dim mi As New ToolStripMenuItem(Caption)
            For Each r As DataRowView In lookup.SourceView()
                Dim key = r(lookup.ValueMember)
                Dim sub1 As New ToolStripMenuItem(Convert.ToString(r(lookup.DisplayMember)))
                sub1.Checked = Object.Equals(key, _value)
                AddHandler sub1.Click, Sub(s, e)
                                           EditValue = key
                                           OnClick(New BarItemLink(Me))
                                       End Sub
                mi.DropDownItems.Add(sub1)
            Next
            Return {mi}
        End Function
    End Class

    Public Class ListItemClickEventArgs
        Inherits EventArgs

        Public Sub New(index As Integer)
            Me.Index = index
        End Sub

        Public ReadOnly Property Index As Integer
    End Class

    Public Delegate Sub ListItemClickEventHandler(sender As Object, e As ListItemClickEventArgs)

    ''' <summary>An item whose Strings are shown as entries; clicking one raises ListItemClick and ItemClick.</summary>
    Public Class BarListItem
        Inherits BarItem

        Public Event ListItemClick As ListItemClickEventHandler
        Private ReadOnly _strings As New List(Of String)

        Public ReadOnly Property Strings As List(Of String)
            Get
                Return _strings
            End Get
        End Property

        Public Property DataIndex As Integer = -1

        Friend Overrides Function CreateMenuItems() As IEnumerable(Of ToolStripItem)
            Dim result As New List(Of ToolStripItem)
            For i As Integer = 0 To _strings.Count - 1
                Dim index As Integer = i
                Dim mi As New ToolStripMenuItem(_strings(i))
                mi.Checked = (i = DataIndex)
                AddHandler mi.Click, Sub(s, e)
                                         DataIndex = index
                                         RaiseEvent ListItemClick(Me, New ListItemClickEventArgs(index))
                                         OnClick(New BarItemLink(Me))
                                     End Sub
                result.Add(mi)
            Next
            Return result
        End Function
    End Class

    ''' <summary>An item listing the manager's toolbars; the forms give their managers no toolbars, so it lists none.</summary>
    Public Class BarToolbarsListItem
        Inherits BarItem

        Friend Overrides Function CreateMenuItems() As IEnumerable(Of ToolStripItem)
            Return New ToolStripItem() {}
        End Function
    End Class

    Public Class BarItems
        Inherits DevExpress.Utils.RangeCollection(Of BarItem)
        Private ReadOnly _owner As BarManager

        Friend Sub New(owner As BarManager)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            MyBase.InsertItem(index, item)
            If item IsNot Nothing Then item.Manager = _owner
        End Sub
    End Class

    Public Class BarManagerCategoryCollection
        Inherits DevExpress.Utils.RangeCollection(Of BarManagerCategory)
    End Class

    ''' <summary>A strip at one edge of the form where bars would dock; the forms dock no bars, so it stays empty.</summary>
    Public Class BarDockControl
        Inherits Panel

        Public Property Manager As BarManager

        Public Sub New()
            Size = New Size(0, 0)
        End Sub
    End Class

    Public Class BarDockControls
        Inherits System.Collections.ObjectModel.Collection(Of BarDockControl)
        Private ReadOnly _owner As BarManager

        Friend Sub New(owner As BarManager)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BarDockControl)
            MyBase.InsertItem(index, item)
            If item IsNot Nothing Then item.Manager = _owner
        End Sub
    End Class

    ''' <summary>Holds the bar items of a form.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Event ItemClick As ItemClickEventHandler

        Private ReadOnly _items As BarItems
        Private ReadOnly _dock As BarDockControls
        Private ReadOnly _categories As New BarManagerCategoryCollection()

        Public Sub New()
            _items = New BarItems(Me)
            _dock = New BarDockControls(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Items As BarItems
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property DockControls As BarDockControls
            Get
                Return _dock
            End Get
        End Property

        Public ReadOnly Property Categories As BarManagerCategoryCollection
            Get
                Return _categories
            End Get
        End Property

        ''' <summary>
        ''' This property is only stored. No bars or dock controls are added to the form here,
        ''' whereas in DevExpress setting Form attaches the manager and its dock controls to that
        ''' form.
        ''' </summary>
        Public Property Form As Control
        Public Property MaxItemId As Integer
        Public Property Images As Object

        Friend Sub RaiseItemClick(sender As Object, e As ItemClickEventArgs)
            RaiseEvent ItemClick(sender, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A context menu of bar item links; ShowPopup shows it at a screen point.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Public Event Popup As EventHandler
        Public Event CloseUp As EventHandler

        Private ReadOnly _links As New LinksInfo()
        Private _strip As ContextMenuStrip

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Manager As BarManager
        Public Property Name As String = ""

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return _links
            End Get
        End Property

        Public ReadOnly Property Visible As Boolean
            Get
                Return _strip IsNot Nothing AndAlso _strip.Visible
            End Get
        End Property

        ''' <summary>Shows the menu of the current links at a point on the screen.</summary>
        Public Sub ShowPopup(pt As Point)
            HidePopup()
            _strip = New ContextMenuStrip()
            For Each l In _links
                If l.Item IsNot Nothing AndAlso l.Item.Manager Is Nothing Then l.Item.Manager = Manager
            Next
            _strip.Items.AddRange(BarItem.BuildMenu(_links).ToArray())
            AddHandler _strip.Closed, Sub(s, e) RaiseEvent CloseUp(Me, EventArgs.Empty)
            RaiseEvent Popup(Me, EventArgs.Empty)
            _strip.Show(pt)
        End Sub

        Public Sub HidePopup()
            If _strip IsNot Nothing Then
                _strip.Close()
                _strip.Dispose()
                _strip = Nothing
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Navigation

    Public Enum ItemShowMode
        [Default] = 0
        Image = 1
        Text = 2
        ImageAndText = 3
    End Enum

    Public Class NavigationPageProperties
        Public Property ShowMode As ItemShowMode
    End Class

    ''' <summary>A page of a navigation control.</summary>
    Public Class NavigationPageBase
        Inherits Panel

        Private _caption As String = ""
        Friend Event CaptionChanged As EventHandler
        Private ReadOnly _props As New NavigationPageProperties()

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                RaiseEvent CaptionChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property PageProperties As NavigationPageProperties
            Get
                Return _props
            End Get
        End Property
    End Class

    Public Class TabNavigationPage
        Inherits NavigationPageBase
    End Class

    Public Class NavigationPageCollection
        Inherits DevExpress.Utils.RangeCollection(Of NavigationPageBase)
        Private ReadOnly _owner As TabPane

        Friend Sub New(owner As TabPane)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As NavigationPageBase)
            MyBase.InsertItem(index, item)
            _owner.PagesChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _owner.PagesChanged()
        End Sub
    End Class

    ''' <summary>Pages with a row of tab headers on top; clicking a header selects its page.</summary>
    Public Class TabPane
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _pages As NavigationPageCollection
        Private ReadOnly _header As New ToolStrip()
        Private ReadOnly _props As New NavigationPageProperties()
        Private _selected As NavigationPageBase

        Public Sub New()
            _pages = New NavigationPageCollection(Me)
            _header.Dock = DockStyle.Top
            _header.GripStyle = ToolStripGripStyle.Hidden
            _header.RenderMode = ToolStripRenderMode.System
            Controls.Add(_header)
        End Sub

        Public ReadOnly Property Pages As NavigationPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public ReadOnly Property PageProperties As NavigationPageProperties
            Get
                Return _props
            End Get
        End Property

        Public Property RegularSize As Size

        ''' <summary>
        ''' Setting a different page only rebuilds the header buttons and shows that page. No
        ''' SelectedPageChanging or SelectedPageChanged event is raised here, unlike the DevExpress
        ''' TabPane.
        ''' </summary>
        Public Property SelectedPage As NavigationPageBase
            Get
                Return _selected
            End Get
            Set(value As NavigationPageBase)
                If Object.ReferenceEquals(_selected, value) Then Return
                _selected = value
                ShowSelected()
            End Set
        End Property

        Friend Sub PagesChanged()
            For Each p In _pages
                RemoveHandler p.CaptionChanged, AddressOf OnCaptionChanged
                AddHandler p.CaptionChanged, AddressOf OnCaptionChanged
                If Not Controls.Contains(p) Then Controls.Add(p)
            Next
            If _selected Is Nothing AndAlso _pages.Count > 0 Then _selected = _pages(0)
            ShowSelected()
        End Sub

        Private Sub OnCaptionChanged(sender As Object, e As EventArgs)
            ShowSelected()
        End Sub

        Private Sub ShowSelected()
            _header.Items.Clear()
            For Each p In _pages
                Dim page = p
                Dim b As New ToolStripButton(p.Caption)
                b.Checked = Object.ReferenceEquals(p, _selected)
                AddHandler b.Click, Sub(s, e) SelectedPage = page
                _header.Items.Add(b)
            Next
            For Each p In _pages
                If Not Controls.Contains(p) Then Controls.Add(p)
                p.Dock = DockStyle.Fill
                p.Visible = Object.ReferenceEquals(p, _selected)
            Next
            _header.SendToBack()
            If _selected IsNot Nothing Then _selected.BringToFront()
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim page = TryCast(e.Control, NavigationPageBase)
            If page IsNot Nothing AndAlso Not _pages.Contains(page) Then _pages.Add(page)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
