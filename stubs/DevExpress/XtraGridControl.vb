' Stand-in for DevExpress WinForms 15.1 (DevExpress.XtraGrid.GridControl): a control that shows its
' MainView over the bound rows. It hosts a DataGridView (with a caption strip above and a footer strip
' below) onto which the view maps its columns; mouse, key, click and drag events of the hosted grid are
' raised as the GridControl's and the view's own.
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    ''' <summary>
    ''' Margin and Visible are only stored here, and no navigator bar is ever drawn or added to the
    ''' control; DevExpress shows the embedded navigator below the rows once the grid's
    ''' UseEmbeddedNavigator is set.
    ''' </summary>
    Public Class ControlNavigator
        Public Property Margin As Padding
        Public Property Visible As Boolean
    End Class

    ''' <summary>The DataGridView inside a GridControl (double buffered, with no new-row line).</summary>
    Public Class InnerDataGridView
        Inherits DataGridView

        Public Sub New()
            DoubleBuffered = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            AutoGenerateColumns = False
            BorderStyle = BorderStyle.None
            BackgroundColor = SystemColors.Window
            RowHeadersWidth = 24
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            ColumnHeadersHeight = 24
            RowTemplate.Height = 22
            EnableHeadersVisualStyles = False
        End Sub

        ''' <summary>Above zero while the grid handles a mouse press or a key (a move of the current cell then comes from the user).</summary>
        Friend Property UserAction As Integer

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            UserAction += 1
            Try
                MyBase.OnMouseDown(e)
            Finally
                UserAction -= 1
            End Try
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            UserAction += 1
            Try
                MyBase.OnKeyDown(e)
            Finally
                UserAction -= 1
            End Try
        End Sub

        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            UserAction += 1
            Try
                Return MyBase.ProcessDataGridViewKey(e)
            Finally
                UserAction -= 1
            End Try
        End Function

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            UserAction += 1
            Try
                Return MyBase.ProcessDialogKey(keyData)
            Finally
                UserAction -= 1
            End Try
        End Function
    End Class

    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const AutoFilterRowHandle As Integer = -2147483646
        Public Const NewItemRowHandle As Integer = -2147483647

        Private ReadOnly _dgv As New InnerDataGridView()
        Private ReadOnly _caption As New Label()
        Private ReadOnly _footer As New Panel()
        Private ReadOnly _views As New ViewRepositoryCollection()
        Private ReadOnly _repository As New DevExpress.XtraEditors.Repository.RepositoryItemCollection()
        Private ReadOnly _levelTree As New GridLevelNode()
        Private ReadOnly _navigator As New ControlNavigator()
        Private _mainView As BaseView
        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _initializing As Integer
        Private _layoutPending As Boolean

        Public Sub New()
            _dgv.Dock = DockStyle.Fill
            _dgv.BindingContext = New BindingContext()
            _caption.AutoSize = False
            _caption.Dock = DockStyle.Top
            _caption.Height = 22
            _caption.ForeColor = SystemColors.ControlText
            _caption.TextAlign = ContentAlignment.MiddleCenter
            _caption.BackColor = SystemColors.Control
            _caption.Visible = False
            _footer.Dock = DockStyle.Bottom
            _footer.Height = 22
            _footer.Visible = False
            Controls.Add(_dgv)
            Controls.Add(_footer)
            Controls.Add(_caption)
            BorderStyle = BorderStyle.FixedSingle
            AddHandler _dgv.Click, Sub(s, e)
                                       OnClick(e)
                                       If GridView IsNot Nothing Then GridView.RaiseClick(e)
                                   End Sub
            AddHandler _dgv.DoubleClick, Sub(s, e)
                                             OnDoubleClick(e)
                                             If GridView IsNot Nothing Then GridView.RaiseDoubleClick(e)
                                         End Sub
            AddHandler _dgv.DragEnter, Sub(s, e) OnDragEnter(e)
            AddHandler _dgv.DragOver, Sub(s, e) OnDragOver(e)
            AddHandler _dgv.DragDrop, Sub(s, e) OnDragDrop(e)
            AddHandler _dgv.DragLeave, Sub(s, e) OnDragLeave(e)
            AddHandler _dgv.KeyDown, Sub(s, e)
                                         If GridView IsNot Nothing Then GridView.RaiseKeyDown(e)
                                         If Not e.Handled Then OnKeyDown(e)
                                     End Sub
            AddHandler _dgv.KeyUp, Sub(s, e)
                                       If GridView IsNot Nothing Then GridView.RaiseKeyUp(e)
                                       OnKeyUp(e)
                                   End Sub
            AddHandler _dgv.KeyPress, Sub(s, e)
                                          If GridView IsNot Nothing Then GridView.RaiseKeyPress(e)
                                          If Not e.Handled Then OnKeyPress(e)
                                      End Sub
            AddHandler _dgv.MouseDown, Sub(s, e)
                                           Dim ge = ToGridArgs(e)
                                           If GridView IsNot Nothing Then GridView.RaiseMouseDown(ge)
                                           OnMouseDown(ge)
                                       End Sub
            AddHandler _dgv.MouseUp, Sub(s, e)
                                         Dim ge = ToGridArgs(e)
                                         If GridView IsNot Nothing Then GridView.RaiseMouseUp(ge)
                                         OnMouseUp(ge)
                                     End Sub
            AddHandler _dgv.MouseMove, Sub(s, e)
                                           Dim ge = ToGridArgs(e)
                                           If GridView IsNot Nothing Then GridView.RaiseMouseMove(ge)
                                           OnMouseMove(ge)
                                       End Sub
            AddHandler _footer.Paint, Sub(s, e)
                                          If GridView IsNot Nothing Then GridView.PaintFooter(e.Graphics, _footer)
                                      End Sub
            AddHandler _dgv.ColumnWidthChanged, Sub(s, e) _footer.Invalidate()
            AddHandler _dgv.Scroll, Sub(s, e) _footer.Invalidate()
        End Sub

        ''' <summary>Mouse data in GridControl coordinates.</summary>
        Private Function ToGridArgs(e As MouseEventArgs) As DevExpress.Utils.DXMouseEventArgs
            Return New DevExpress.Utils.DXMouseEventArgs(e.Button, e.Clicks, e.X + _dgv.Left, e.Y + _dgv.Top, e.Delta)
        End Function

        Friend ReadOnly Property InnerGrid As InnerDataGridView
            Get
                Return _dgv
            End Get
        End Property

        Friend ReadOnly Property CaptionLabel As Label
            Get
                Return _caption
            End Get
        End Property

        Friend ReadOnly Property FooterPanel As Panel
            Get
                Return _footer
            End Get
        End Property

        Private ReadOnly Property GridView As DevExpress.XtraGrid.Views.Grid.GridView
            Get
                Return TryCast(_mainView, DevExpress.XtraGrid.Views.Grid.GridView)
            End Get
        End Property

        Public ReadOnly Property ViewCollection As ViewRepositoryCollection
            Get
                Return _views
            End Get
        End Property

        Public ReadOnly Property RepositoryItems As DevExpress.XtraEditors.Repository.RepositoryItemCollection
            Get
                Return _repository
            End Get
        End Property

        Public ReadOnly Property LevelTree As GridLevelNode
            Get
                Return _levelTree
            End Get
        End Property

        Public ReadOnly Property EmbeddedNavigator As ControlNavigator
            Get
                Return _navigator
            End Get
        End Property

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                If Object.ReferenceEquals(_mainView, value) Then Return
                _mainView = value
                If value IsNot Nothing Then
                    If Not _views.Contains(value) Then _views.Add(value)
                    If Not Object.ReferenceEquals(value.GridControl, Me) Then value.GridControl = Me
                End If
                ShowView()
            End Set
        End Property

        ''' <summary>
        ''' In this stub this is always the main view; in DevExpress it is the view shown at the top
        ''' level, which can be a detail view zoomed in place of the main one.
        ''' </summary>
        Public ReadOnly Property DefaultView As BaseView
            Get
                Return _mainView
            End Get
        End Property

        Public Overrides Property AllowDrop As Boolean
            Get
                Return MyBase.AllowDrop
            End Get
            Set(value As Boolean)
                MyBase.AllowDrop = value
                _dgv.AllowDrop = value
            End Set
        End Property

        ''' <summary>The rows to show: a DataTable, DataView, DataSet (with DataMember) or list.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Bind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(value As String)
                _dataMember = If(value, "")
                Bind()
            End Set
        End Property

        ''' <summary>The list the rows come from: a table's DataView for tables.</summary>
        Friend ReadOnly Property BoundList As Object
            Get
                Dim src As Object = _dataSource
                If TypeOf src Is DataSet Then
                    Dim ds = DirectCast(src, DataSet)
                    If _dataMember <> "" AndAlso ds.Tables.Contains(_dataMember) Then
                        src = ds.Tables(_dataMember)
                    ElseIf ds.Tables.Count > 0 Then
                        src = ds.Tables(0)
                    Else
                        src = Nothing
                    End If
                End If
                If TypeOf src Is DataTable Then src = DirectCast(src, DataTable).DefaultView
                ' The main view's active filter lets through only its rows, in a DataView of the grid's own.
                Dim dv = TryCast(src, DataView)
                Dim view = TryCast(_mainView, ColumnView)
                If dv Is Nothing OrElse view Is Nothing OrElse Not view.ActiveFilterEnabled OrElse view.ActiveFilterString = "" Then Return src
                Dim rowFilter As String = If(dv.RowFilter = "", view.ActiveFilterString, "(" & dv.RowFilter & ") AND (" & view.ActiveFilterString & ")")
                If _filtered Is Nothing OrElse _filtered.Table IsNot dv.Table OrElse _filteredBy <> rowFilter Then
                    _filtered = New DataView(dv.Table, rowFilter, dv.Sort, dv.RowStateFilter)
                    _filteredBy = rowFilter
                End If
                Return _filtered
            End Get
        End Property

        Private _filtered As DataView
        Private _filteredBy As String

        Friend Sub ShowView()
            If _initializing > 0 Then
                _layoutPending = True
                Return
            End If
            Bind()
        End Sub

        ''' <summary>Binds the hosted grid to the data through the main view's columns.</summary>
        Private Sub Bind()
            If _initializing > 0 Then
                _layoutPending = True
                Return
            End If
            _layoutPending = False
            Dim view = GridView
            If view Is Nothing Then
                _dgv.DataSource = Nothing
                Return
            End If
            view.BindTo(_dgv, BoundList)
        End Sub

        ''' <summary>Asks for the view's layout to be put onto the grid (at once when not initializing).</summary>
        Friend Sub ScheduleLayout()
            If _initializing > 0 Then
                _layoutPending = True
                Return
            End If
            Dim view = GridView
            If view IsNot Nothing Then view.ApplyLayout()
        End Sub

        Public Sub RefreshDataSource()
            Bind()
        End Sub

        Public Sub BeginUpdate()
            _initializing += 1
        End Sub

        Public Sub EndUpdate()
            EndInit()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initializing > 0 Then _initializing -= 1
            If _initializing = 0 Then Bind()
        End Sub

        Public Sub ExportToXlsx(filePath As String)
            If GridView IsNot Nothing Then GridView.ExportToXlsx(filePath)
        End Sub

        Public Sub ExportToXls(filePath As String)
            If GridView IsNot Nothing Then GridView.ExportToXls(filePath)
        End Sub
    End Class

End Namespace
