' Stand-in for DevExpress WinForms 15.1 (DevExpress.XtraEditors, .Controls, .Repository): buttons,
' check box, look-up box, split container and the repository items grid columns use.
' Each control stands on the nearest Windows Forms control. Only what the program calls.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph = 0
        Close = 1
        Right = 2
        Left = 3
        Up = 4
        Down = 5
        Ok = 6
        Plus = 7
        Minus = 8
        Undo = 9
        Redo = 10
        Delete = 11
        Combo = 12
        SpinUp = 13
        SpinDown = 14
        SpinRight = 15
        SpinLeft = 16
        Ellipsis = 17
        DropDown = 18
        Search = 19
        Clear = 20
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
        HideTextEditor = 2
    End Enum

    Public Enum BorderStyles
        [Default] = 0
        NoBorder = 1
        Simple = 2
        Flat = 3
        HotFlat = 4
        UltraFlat = 5
        Style3D = 6
        Office2003 = 7
    End Enum

    ''' <summary>A button of a button edit or look-up editor.</summary>
    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
            Me.Visible = True
            Me.Enabled = True
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Caption As String = ""
        Public Property Visible As Boolean
        Public Property Enabled As Boolean
        Public Property Tag As Object
    End Class

    Public Class EditorButtonCollection
        Inherits DevExpress.Utils.RangeCollection(Of EditorButton)
    End Class

    ''' <summary>A column the drop-down list of a look-up editor shows.</summary>
    Public Class LookUpColumnInfo
        Public Sub New()
            Me.New("", "")
        End Sub

        Public Sub New(fieldName As String)
            Me.New(fieldName, fieldName)
        End Sub

        Public Sub New(fieldName As String, caption As String)
            Me.FieldName = fieldName
            Me.Caption = caption
            Me.Visible = True
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer)
            Me.New(fieldName, caption)
            Me.Width = width
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType, formatString As String, visible As Boolean, alignment As HorzAlignment)
            Me.New(fieldName, caption, width)
            Me.FormatType = formatType
            Me.FormatString = formatString
            Me.Visible = visible
            Me.Alignment = alignment
        End Sub

        Public Property FieldName As String
        Public Property Caption As String
        Public Property Width As Integer = 20
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        Public Property Visible As Boolean
        Public Property Alignment As HorzAlignment
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits DevExpress.Utils.RangeCollection(Of LookUpColumnInfo)
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Enum TimeEditStyle
        SpinButtons = 0
        TouchUI = 1
    End Enum

    ''' <summary>The settings of an editor; grid columns take one as ColumnEdit.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Event EditValueChanged As EventHandler
        Public Event PropertiesChanged As EventHandler

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _display As New FormatInfo()
        Private ReadOnly _edit As New FormatInfo()

        Public Sub New()
            AddHandler _appearance.Changed, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property NullText As String = ""
        Public Property Tag As Object

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return _display
            End Get
        End Property

        Public ReadOnly Property EditFormat As FormatInfo
            Get
                Return _edit
            End Get
        End Property

        Protected Friend Sub OnPropertiesChanged()
            RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Raised by the editor (or grid cell) that uses these settings when its value changes.</summary>
        Protected Friend Sub RaiseEditValueChanged(sender As Object, e As EventArgs)
            RaiseEvent EditValueChanged(sender, e)
        End Sub

        ''' <summary>
        ''' BeginInit does nothing here, so each setting made before EndInit still raises
        ''' PropertiesChanged at once, and EndInit then raises it once more. DevExpress instead
        ''' holds change notifications until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnPropertiesChanged()
        End Sub
    End Class

    ''' <summary>The input mask of a text editor.</summary>
    Public Class MaskProperties
        ''' <summary>
        ''' The mask is only stored. No editor in this stub reads it, so input and display are not
        ''' restricted, unlike a DevExpress text editor, which applies EditMask.
        ''' </summary>
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private ReadOnly _mask As New MaskProperties()

        Public ReadOnly Property Mask As MaskProperties
            Get
                Return _mask
            End Get
        End Property

        Public Property MaxLength As Integer
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private ReadOnly _buttons As New EditorButtonCollection()

        Public Sub New()
            _buttons.Add(New EditorButton())
        End Sub

        Public ReadOnly Property Buttons As EditorButtonCollection
            Get
                Return _buttons
            End Get
        End Property

        Public Property TextEditStyle As TextEditStyles = TextEditStyles.Standard
        Public Property ButtonsStyle As BorderStyles = BorderStyles.Default
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
    End Class

    ''' <summary>Look-up settings: a list (DataSource) shown by DisplayMember, valued by ValueMember.</summary>
    Public Class RepositoryItemLookUpEditBase
        Inherits RepositoryItemPopupBase

        Private _ds As Object
        Private _display As String = ""
        Private _value As String = ""

        Public Sub New()
            Buttons.Clear()
            Buttons.Add(New EditorButton(ButtonPredefines.Combo))
        End Sub

        Public Property DataSource As Object
            Get
                Return _ds
            End Get
            Set(value As Object)
                _ds = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _display
            End Get
            Set(value As String)
                _display = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _value
            End Get
            Set(value As String)
                _value = If(value, "")
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>The rows of the data source as a DataView (Nothing for other lists).</summary>
        Friend Function SourceView() As DataView
            If TypeOf _ds Is DataView Then Return DirectCast(_ds, DataView)
            If TypeOf _ds Is DataTable Then Return DirectCast(_ds, DataTable).DefaultView
            Return Nothing
        End Function

        ''' <summary>The data source row (a DataRowView for tables) whose ValueMember equals the key.</summary>
        Public Function GetDataSourceRowByKeyValue(keyValue As Object) As Object
            If keyValue Is Nothing OrElse _ds Is Nothing Then Return Nothing
            Dim dv As DataView = SourceView()
            If dv IsNot Nothing Then
                If _value = "" OrElse Not dv.Table.Columns.Contains(_value) Then Return Nothing
                For Each r As DataRowView In dv
                    If Object.Equals(r(_value), keyValue) OrElse (Not IsDBNull(r(_value)) AndAlso Convert.ToString(r(_value)) = Convert.ToString(keyValue) AndAlso Not IsDBNull(keyValue)) Then Return r
                Next
                Return Nothing
            End If
            If TypeOf _ds Is IEnumerable Then
                For Each item In DirectCast(_ds, IEnumerable)
                    Dim p = TypeDescriptor.GetProperties(item)(_value)
                    If p IsNot Nothing AndAlso Object.Equals(p.GetValue(item), keyValue) Then Return item
                Next
            End If
            Return Nothing
        End Function

        ''' <summary>The DisplayMember text of the row whose value is the key.</summary>
        Public Function GetDisplayValueByKeyValue(keyValue As Object) As Object
            Dim row = GetDataSourceRowByKeyValue(keyValue)
            If row Is Nothing Then Return Nothing
            If TypeOf row Is DataRowView Then
                Dim drv = DirectCast(row, DataRowView)
                If _display <> "" AndAlso drv.Row.Table.Columns.Contains(_display) Then Return drv(_display)
                Return Nothing
            End If
            Dim p = TypeDescriptor.GetProperties(row)(_display)
            Return If(p Is Nothing, Nothing, p.GetValue(row))
        End Function
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemLookUpEditBase

        Private ReadOnly _columns As New LookUpColumnInfoCollection()

        ''' <summary>
        ''' These columns are only stored. The LookUpEdit here is a single-column ComboBox that
        ''' shows just DisplayMember, whereas DevExpress lays its drop-down out from these columns.
        ''' </summary>
        Public ReadOnly Property Columns As LookUpColumnInfoCollection
            Get
                Return _columns
            End Get
        End Property

        Public Property ShowHeader As Boolean = True
        Public Property ShowFooter As Boolean = True
    End Class

    Public Class RepositoryItemGridLookUpEdit
        Inherits RepositoryItemLookUpEditBase

        Public Property View As DevExpress.XtraGrid.Views.Grid.GridView
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private _caption As String = "Check"

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Private ReadOnly _time As New RepositoryItemTimeEdit()

        ''' <summary>The settings of the time part of the calendar.</summary>
        Public ReadOnly Property CalendarTimeProperties As RepositoryItemTimeEdit
            Get
                Return _time
            End Get
        End Property
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit

        Public Property TimeEditStyle As TimeEditStyle
        Public Property TouchUIMaxValue As Date
        Public Property TouchUIMinValue As Date
    End Class

    Public Class RepositoryItemCollection
        Inherits DevExpress.Utils.RangeCollection(Of RepositoryItem)
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum SplitFixedPanel
        None = 0
        Panel1 = 1
        Panel2 = 2
    End Enum

    ''' <summary>The image settings of a button.</summary>
    Public Class SimpleButtonImageOptions
        Public Event Changed As EventHandler
        Private _image As Image

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    ''' <summary>A push button with an appearance and an image (own, or by index from an image list or ImageCollection).</summary>
    Public Class SimpleButton
        Inherits Button

        Private Shared ReadOnly _tips As New System.Windows.Forms.ToolTip()
        Private _tip As String = ""
        Private _style As BorderStyles = BorderStyles.Default

        Public Property MenuManager As Object

        ''' <summary>The hint shown when the pointer rests on the button.</summary>
        Public Property ToolTip As String
            Get
                Return _tip
            End Get
            Set(value As String)
                _tip = If(value, "")
                _tips.SetToolTip(Me, _tip)
            End Set
        End Property

        ''' <summary>NoBorder draws the button flat without a frame.</summary>
        Public Property ButtonStyle As BorderStyles
            Get
                Return _style
            End Get
            Set(value As BorderStyles)
                _style = value
                ' Only NoBorder changes the drawing here. Every other style falls back to a
                ' standard Windows Forms button, unlike DevExpress, which draws each border style
                ' differently.
                If value = BorderStyles.NoBorder Then
                    FlatStyle = FlatStyle.Flat
                    FlatAppearance.BorderSize = 0
                Else
                    FlatStyle = FlatStyle.Standard
                End If
            End Set
        End Property

        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _imageOptions As New SimpleButtonImageOptions()
        Private _imageList As Object
        Private _imageIndex As Integer = -1

        Public Sub New()
            AddHandler _appearance.Changed, Sub(s, e) _appearance.ApplyTo(Me)
            AddHandler _imageOptions.Changed, Sub(s, e) ShowImage()
            TextImageRelation = TextImageRelation.ImageBeforeText
            UseVisualStyleBackColor = True
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
            Get
                Return _imageOptions
            End Get
        End Property

        Public Shadows Property Image As Image
            Get
                Return _imageOptions.Image
            End Get
            Set(value As Image)
                _imageOptions.Image = value
            End Set
        End Property

        ''' <summary>A System.Windows.Forms.ImageList or a DevExpress.Utils.ImageCollection.</summary>
        Public Shadows Property ImageList As Object
            Get
                Return _imageList
            End Get
            Set(value As Object)
                _imageList = value
                ShowImage()
            End Set
        End Property

        Public Shadows Property ImageIndex As Integer
            Get
                Return _imageIndex
            End Get
            Set(value As Integer)
                _imageIndex = value
                ShowImage()
            End Set
        End Property

        Private Sub ShowImage()
            Dim img As Image = _imageOptions.Image
            If img Is Nothing AndAlso _imageIndex >= 0 Then
                If TypeOf _imageList Is ImageCollection Then
                    Dim ic = DirectCast(_imageList, ImageCollection)
                    If _imageIndex < ic.Images.Count Then img = ic.Images(_imageIndex)
                ElseIf TypeOf _imageList Is ImageList Then
                    Dim il = DirectCast(_imageList, ImageList)
                    If _imageIndex < il.Images.Count Then img = il.Images(_imageIndex)
                End If
            End If
            MyBase.Image = img
            MyBase.ImageAlign = ContentAlignment.MiddleLeft
        End Sub
    End Class

    ''' <summary>A button that shows its drop-down PopupMenu when its arrow part is pressed (or when it has no Click handler).</summary>
    Public Class DropDownButton
        Inherits SimpleButton

        Private Const ArrowWidth As Integer = 16
        Public Property DropDownControl As Object
        Public Property ActAsDropDown As Boolean

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            Dim x As Integer = Width - ArrowWidth
            Dim cy As Integer = Height \ 2
            Using p As New Pen(SystemColors.ControlDark)
                pevent.Graphics.DrawLine(p, x, 4, x, Height - 5)
            End Using
            Dim tri As Point() = {New Point(x + 4, cy - 2), New Point(x + 12, cy - 2), New Point(x + 8, cy + 2)}
            pevent.Graphics.FillPolygon(SystemBrushes.ControlText, tri)
        End Sub

        Protected Overrides Sub OnMouseUp(mevent As MouseEventArgs)
            If mevent.Button = MouseButtons.Left AndAlso (ActAsDropDown OrElse mevent.X >= Width - ArrowWidth) AndAlso ShowDropDown() Then
                Return
            End If
            MyBase.OnMouseUp(mevent)
        End Sub

        ''' <summary>Shows the drop-down menu under the button.</summary>
        Public Function ShowDropDown() As Boolean
            ' Only a DevExpress.XtraBars.PopupMenu can open here. For any other DropDownControl
            ' this returns False and the press goes on as a normal click, whereas DevExpress also
            ' opens other drop-down controls such as a PopupControlContainer.
            Dim menu = TryCast(DropDownControl, DevExpress.XtraBars.PopupMenu)
            If menu Is Nothing Then Return False
            menu.ShowPopup(PointToScreen(New Point(0, Height)))
            Return True
        End Function
    End Class

    ''' <summary>The caption and settings of a check editor.</summary>
    Public Class CheckEditProperties
        Inherits RepositoryItemCheckEdit
    End Class

    ''' <summary>A check box whose caption lives in Properties.Caption.</summary>
    Public Class CheckEdit
        Inherits CheckBox
        Implements ISupportInitialize

        Private ReadOnly _props As New CheckEditProperties()

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            AddHandler _props.PropertiesChanged, Sub(s, e)
                                                     MyBase.Text = _props.Caption
                                                     _props.Appearance.ApplyTo(Me)
                                                 End Sub
            MyBase.Text = _props.Caption
        End Sub

        Public ReadOnly Property Properties As CheckEditProperties
            Get
                Return _props
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return _props.Caption
            End Get
            Set(value As String)
                _props.Caption = value
            End Set
        End Property

        Public Property MenuManager As Object

        ''' <summary>
        ''' Here EditValue is always the Checked Boolean, and setting it goes through CBool, so
        ''' Properties.ValueChecked and ValueUnchecked are ignored. A DevExpress CheckEdit maps
        ''' EditValue through those two values.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value)
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent EditValueChanged(Me, e)
            _props.RaiseEditValueChanged(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The settings of a LookUpEdit.</summary>
    Public Class LookUpEditProperties
        Inherits RepositoryItemLookUpEdit
    End Class

    ''' <summary>A drop-down list of the rows of Properties.DataSource, shown by DisplayMember; EditValue is the ValueMember of the chosen row.</summary>
    Public Class LookUpEdit
        Inherits ComboBox
        Implements ISupportInitialize

        Private ReadOnly _props As New LookUpEditProperties()
        Private _binding As Boolean
        Private _pending As Object
        Private _hasPending As Boolean

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            AddHandler _props.PropertiesChanged, AddressOf Rebind
        End Sub

        Public ReadOnly Property Properties As LookUpEditProperties
            Get
                Return _props
            End Get
        End Property

        Public Property MenuManager As Object

        Private Sub Rebind(sender As Object, e As EventArgs)
            _props.Appearance.ApplyTo(Me)
            Dim keep As Object = If(_hasPending, _pending, EditValue)
            _binding = True
            Try
                Dim src As Object = _props.DataSource
                If src IsNot Nothing Then
                    If _props.DisplayMember <> "" Then DisplayMember = _props.DisplayMember
                    If _props.ValueMember <> "" Then ValueMember = _props.ValueMember
                End If
                If Not Object.ReferenceEquals(DataSource, src) Then DataSource = src
                If src IsNot Nothing Then
                    If _props.DisplayMember <> "" Then DisplayMember = _props.DisplayMember
                    If _props.ValueMember <> "" Then ValueMember = _props.ValueMember
                End If
                SelectedIndex = -1
            Finally
                _binding = False
            End Try
            If keep IsNot Nothing Then
                EditValue = keep
            End If
        End Sub

        ''' <summary>The ValueMember of the chosen row (Nothing when none is chosen).</summary>
        Public Property EditValue As Object
            Get
                If DataSource Is Nothing Then Return If(_hasPending, _pending, Nothing)
                If SelectedIndex < 0 Then Return Nothing
                If ValueMember = "" Then Return SelectedItem
                Return SelectedValue
            End Get
            Set(value As Object)
                If DataSource Is Nothing Then
                    _pending = value
                    _hasPending = value IsNot Nothing
                    If Not _binding Then OnEditValueChanged(EventArgs.Empty)
                    Return
                End If
                _hasPending = False
                _pending = Nothing
                If value Is Nothing OrElse IsDBNull(value) Then
                    SelectedIndex = -1
                    Return
                End If
                ' When no row matches the key, the selection is cleared and EditValue reads back
                ' as Nothing. A DevExpress LookUpEdit keeps the assigned value as EditValue even
                ' when the list has no such row.
                Dim row = _props.GetDataSourceRowByKeyValue(value)
                If row IsNot Nothing Then
                    SelectedItem = row
                Else
                    SelectedIndex = -1
                End If
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If _binding Then Return
            OnEditValueChanged(EventArgs.Empty)
        End Sub

        ''' <summary>Raises EditValueChanged (of the editor and of its Properties).</summary>
        Protected Overridable Sub OnEditValueChanged(e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
            _props.RaiseEditValueChanged(Me, e)
        End Sub

        ''' <summary>Copies the list settings of another look-up item (a grid column's editor) into Properties.</summary>
        Friend Sub TakeSettings(item As RepositoryItemLookUpEditBase)
            _binding = True
            Try
                _props.DisplayMember = item.DisplayMember
                _props.ValueMember = item.ValueMember
                _props.NullText = item.NullText
                _props.DataSource = item.DataSource
            Finally
                _binding = False
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A panel of a SplitContainerControl.</summary>
    Public Class SplitGroupPanel
        Inherits Panel

        ' Empty, not Nothing, by default: Mono makes no window for a control whose Text is Nothing.
        Public Overrides Property Text As String = ""
    End Class

    ''' <summary>Two panels with a splitter bar between them; Horizontal = True puts them side by side.
    ''' The fixed panel (Panel1 unless FixedPanel is Panel2) keeps SplitterPosition as its size; dragging the bar changes it.</summary>
    Public Class SplitContainerControl
        Inherits Control
        Implements ISupportInitialize

        Private Const BarSize As Integer = 6
        Private ReadOnly _p1 As New SplitGroupPanel()
        Private ReadOnly _p2 As New SplitGroupPanel()
        Private ReadOnly _bar As New Panel()
        Private _horizontal As Boolean = True
        Private _position As Integer = 100
        Private _fixed As SplitFixedPanel = SplitFixedPanel.Panel1
        Private _dragFrom As Integer = -1
        Private _dragStart As Integer

        Public Sub New()
            Controls.Add(_p1)
            Controls.Add(_bar)
            Controls.Add(_p2)
            AddHandler _bar.MouseDown, Sub(s, e)
                                           _dragFrom = If(_horizontal, Cursor.Position.X, Cursor.Position.Y)
                                           _dragStart = _position
                                       End Sub
            AddHandler _bar.MouseMove, Sub(s, e)
                                           If _dragFrom < 0 OrElse e.Button <> MouseButtons.Left Then Return
                                           Dim delta As Integer = If(_horizontal, Cursor.Position.X, Cursor.Position.Y) - _dragFrom
                                           SplitterPosition = _dragStart + If(_fixed = SplitFixedPanel.Panel2, -delta, delta)
                                       End Sub
            AddHandler _bar.MouseUp, Sub(s, e) _dragFrom = -1
            ArrangePanels()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout(True)
        End Sub

        Public ReadOnly Property Panel1 As SplitGroupPanel
            Get
                Return _p1
            End Get
        End Property

        Public ReadOnly Property Panel2 As SplitGroupPanel
            Get
                Return _p2
            End Get
        End Property

        ''' <summary>
        ''' This is only stored. The bar drawn here never shows a split glyph, unlike DevExpress,
        ''' which draws one on the splitter.
        ''' </summary>
        Public Property ShowSplitGlyph As DefaultBoolean

        Public Property Horizontal As Boolean
            Get
                Return _horizontal
            End Get
            Set(value As Boolean)
                _horizontal = value
                ArrangePanels()
            End Set
        End Property

        Public Property FixedPanel As SplitFixedPanel
            Get
                Return _fixed
            End Get
            Set(value As SplitFixedPanel)
                _fixed = value
                ArrangePanels()
            End Set
        End Property

        ''' <summary>The size of the fixed panel.</summary>
        Public Property SplitterPosition As Integer
            Get
                Return _position
            End Get
            Set(value As Integer)
                _position = Math.Max(0, value)
                ArrangePanels()
            End Set
        End Property

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            ArrangePanels()
        End Sub

        ''' <summary>The form's scaling (font/DPI) scales the fixed panel's size too.</summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            Dim f As Single = If(_horizontal, factor.Width, factor.Height)
            If f > 0 AndAlso f <> 1.0F Then _position = CInt(Math.Round(_position * f))
            ArrangePanels()
        End Sub

        Private Sub ArrangePanels()
            Dim total As Integer = If(_horizontal, ClientSize.Width, ClientSize.Height)
            Dim cross As Integer = If(_horizontal, ClientSize.Height, ClientSize.Width)
            Dim fixedSize As Integer = Math.Max(0, Math.Min(_position, total - BarSize))
            Dim first As Integer = If(_fixed = SplitFixedPanel.Panel2, Math.Max(0, total - BarSize - fixedSize), fixedSize)
            Dim second As Integer = Math.Max(0, total - BarSize - first)
            _bar.Cursor = If(_horizontal, Cursors.VSplit, Cursors.HSplit)
            If _horizontal Then
                _p1.Bounds = New Rectangle(0, 0, first, cross)
                _bar.Bounds = New Rectangle(first, 0, BarSize, cross)
                _p2.Bounds = New Rectangle(first + BarSize, 0, second, cross)
            Else
                _p1.Bounds = New Rectangle(0, 0, cross, first)
                _bar.Bounds = New Rectangle(0, first, cross, BarSize)
                _p2.Bounds = New Rectangle(0, first + BarSize, cross, second)
            End If
        End Sub
    End Class

End Namespace
