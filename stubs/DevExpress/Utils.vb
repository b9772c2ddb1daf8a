' Stand-in for DevExpress WinForms 15.1 (DevExpress.Utils): alignment/format enums, FormatInfo,
' AppearanceObject, ImageCollection and its resource stream. Only what the program calls.
Imports System.ComponentModel
Imports System.IO

Namespace DevExpress.Utils

    ''' <summary>The collections the designers fill with AddRange (bar items, repository items, columns, bands...).</summary>
    Public Class RangeCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Public Sub AddRange(items As T())
            For Each child In items
                Add(child)
            Next
        End Sub
    End Class

    Public Enum HorzAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum VertAlignment
        [Default] = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    Public Enum WordWrap
        [Default] = 0
        Wrap = 1
        NoWrap = 2
    End Enum

    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum FormatType
        None = 0
        Numeric = 1
        DateTime = 2
        Custom = 3
    End Enum

    ''' <summary>A format type and string; turns a value into display text.</summary>
    Public Class FormatInfo
        Public Event Changed As EventHandler
        Private _type As FormatType = FormatType.None
        Private _format As String = ""
        Private _provider As IFormatProvider

        Public Property FormatType As FormatType
            Get
                Return _type
            End Get
            Set(value As FormatType)
                _type = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property FormatString As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = If(value, "")
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Format As IFormatProvider
            Get
                Return _provider
            End Get
            Set(value As IFormatProvider)
                _provider = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The format as a .NET composite format ("{0:...}").</summary>
        Friend Function CompositeFormat() As String
            If String.IsNullOrEmpty(_format) Then Return "{0}"
            If _format.Contains("{") Then Return _format
            Return "{0:" & _format & "}"
        End Function

        Public Function GetDisplayText(val As Object) As String
            If val Is Nothing OrElse TypeOf val Is DBNull Then Return ""
            If _type = FormatType.None OrElse String.IsNullOrEmpty(_format) Then Return Convert.ToString(val)
            Try
                Return String.Format(_provider, CompositeFormat(), val)
            Catch ex As FormatException
                Return Convert.ToString(val)
            End Try
        End Function
    End Class

    Public Class TextOptions
        Public Event Changed As EventHandler
        Private _h As HorzAlignment
        Private _v As VertAlignment
        Private _w As WordWrap

        Public Property HAlignment As HorzAlignment
            Get
                Return _h
            End Get
            Set(value As HorzAlignment)
                _h = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property VAlignment As VertAlignment
            Get
                Return _v
            End Get
            Set(value As VertAlignment)
                _v = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property WordWrap As WordWrap
            Get
                Return _w
            End Get
            Set(value As WordWrap)
                _w = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The WinForms content alignment these options give (Default keeps <paramref name="fallback"/>).</summary>
        Friend Function ToContentAlignment(fallback As DataGridViewContentAlignment) As DataGridViewContentAlignment
            If _h = HorzAlignment.Default AndAlso _v = VertAlignment.Default Then Return fallback
            Dim col As Integer
            Select Case _h
                Case HorzAlignment.Near : col = 0
                Case HorzAlignment.Center : col = 1
                Case HorzAlignment.Far : col = 2
                Case Else
                    Select Case fallback
                        Case DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.BottomCenter : col = 1
                        Case DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight : col = 2
                        Case Else : col = 0
                    End Select
            End Select
            Dim row As Integer
            Select Case _v
                Case VertAlignment.Top : row = 0
                Case VertAlignment.Bottom : row = 2
                Case Else : row = 1
            End Select
            Dim table As DataGridViewContentAlignment() = {
                DataGridViewContentAlignment.TopLeft, DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.TopRight,
                DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleRight,
                DataGridViewContentAlignment.BottomLeft, DataGridViewContentAlignment.BottomCenter, DataGridViewContentAlignment.BottomRight}
            Return table(row * 3 + col)
        End Function

        Friend Function ToContentAlignment() As ContentAlignment
            Select Case _h
                Case HorzAlignment.Center : Return ContentAlignment.MiddleCenter
                Case HorzAlignment.Far : Return ContentAlignment.MiddleRight
                Case Else : Return ContentAlignment.MiddleLeft
            End Select
        End Function
    End Class

    Public Class AppearanceOptions
        Public Event Changed As EventHandler
        Private _font, _back, _fore, _text, _border, _image As Boolean

        Private Sub Fire()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property UseFont As Boolean
            Get
                Return _font
            End Get
            Set(value As Boolean)
                _font = value : Fire()
            End Set
        End Property

        Public Property UseBackColor As Boolean
            Get
                Return _back
            End Get
            Set(value As Boolean)
                _back = value : Fire()
            End Set
        End Property

        Public Property UseForeColor As Boolean
            Get
                Return _fore
            End Get
            Set(value As Boolean)
                _fore = value : Fire()
            End Set
        End Property

        Public Property UseTextOptions As Boolean
            Get
                Return _text
            End Get
            Set(value As Boolean)
                _text = value : Fire()
            End Set
        End Property

        Public Property UseBorderColor As Boolean
            Get
                Return _border
            End Get
            Set(value As Boolean)
                _border = value : Fire()
            End Set
        End Property

        Public Property UseImage As Boolean
            Get
                Return _image
            End Get
            Set(value As Boolean)
                _image = value : Fire()
            End Set
        End Property
    End Class

    ''' <summary>Font, colours and text options of one element; raises Changed so its owner applies them.</summary>
    Public Class AppearanceObject
        Public Event Changed As EventHandler
        Private _font As Font
        Private _back As Color = Color.Empty
        Private _back2 As Color = Color.Empty
        Private _fore As Color = Color.Empty
        Private _border As Color = Color.Empty
        Private ReadOnly _options As New AppearanceOptions()
        Private ReadOnly _text As New TextOptions()

        Public Sub New()
            AddHandler _options.Changed, AddressOf OnPartChanged
            AddHandler _text.Changed, AddressOf OnPartChanged
        End Sub

        Private Sub OnPartChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                _options.UseFont = value IsNot Nothing
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value
                _options.UseBackColor = Not value.IsEmpty
            End Set
        End Property

        ''' <summary>
        ''' BackColor2 only raises Changed here. It sets no Options flag, and neither ApplyTo
        ''' overload reads it, so no gradient is ever drawn. DevExpress instead paints a gradient
        ''' from BackColor to BackColor2 on elements that support one. BorderColor is likewise
        ''' stored and flagged but never applied by ApplyTo.
        ''' </summary>
        Public Property BackColor2 As Color
            Get
                Return _back2
            End Get
            Set(value As Color)
                _back2 = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value
                _options.UseForeColor = Not value.IsEmpty
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _border
            End Get
            Set(value As Color)
                _border = value
                _options.UseBorderColor = Not value.IsEmpty
            End Set
        End Property

        Public ReadOnly Property Options As AppearanceOptions
            Get
                Return _options
            End Get
        End Property

        Public ReadOnly Property TextOptions As TextOptions
            Get
                Return _text
            End Get
        End Property

        ''' <summary>Puts the set parts onto a DataGridView cell style.</summary>
        Friend Sub ApplyTo(style As DataGridViewCellStyle, Optional alignment As Boolean = True)
            If _options.UseFont AndAlso _font IsNot Nothing Then style.Font = _font
            If _options.UseBackColor AndAlso Not _back.IsEmpty Then style.BackColor = _back
            If _options.UseForeColor AndAlso Not _fore.IsEmpty Then style.ForeColor = _fore
            If alignment AndAlso _options.UseTextOptions Then
                style.Alignment = _text.ToContentAlignment(style.Alignment)
                If _text.WordWrap = WordWrap.Wrap Then style.WrapMode = DataGridViewTriState.True
                If _text.WordWrap = WordWrap.NoWrap Then style.WrapMode = DataGridViewTriState.False
            End If
        End Sub

        ''' <summary>Puts the set parts onto a control.</summary>
        Friend Sub ApplyTo(ctl As Control)
            If _options.UseFont AndAlso _font IsNot Nothing Then ctl.Font = _font
            If _options.UseBackColor AndAlso Not _back.IsEmpty Then ctl.BackColor = _back
            If _options.UseForeColor AndAlso Not _fore.IsEmpty Then ctl.ForeColor = _fore
        End Sub
    End Class

    ''' <summary>The images of an ImageCollection as stored in a .resx: a count, then each image as a PNG with its length.</summary>
    <TypeConverter(GetType(ImageCollectionStreamerConverter))>
    <Serializable>
    Public Class ImageCollectionStreamer
        Private ReadOnly _images As New List(Of Image)

        Public Sub New()
        End Sub

        Public Sub New(data As Byte())
            Using ms As New MemoryStream(data), br As New BinaryReader(ms)
                Dim n As Integer = br.ReadInt32()
                For i As Integer = 0 To n - 1
                    Dim len As Integer = br.ReadInt32()
                    Dim bytes As Byte() = br.ReadBytes(len)
                    _images.Add(New Bitmap(New MemoryStream(bytes)))
                Next
            End Using
        End Sub

        Public ReadOnly Property Images As List(Of Image)
            Get
                Return _images
            End Get
        End Property

        Public Function ToBytes() As Byte()
            Using ms As New MemoryStream(), bw As New BinaryWriter(ms)
                bw.Write(_images.Count)
                For Each img As Image In _images
                    Using one As New MemoryStream()
                        img.Save(one, Imaging.ImageFormat.Png)
                        bw.Write(CInt(one.Length))
                        bw.Write(one.ToArray())
                    End Using
                Next
                bw.Flush()
                Return ms.ToArray()
            End Using
        End Function
    End Class

    ''' <summary>Reads an ImageCollectionStreamer from the bytes a .resx holds.</summary>
    Public Class ImageCollectionStreamerConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(context As ITypeDescriptorContext, sourceType As Type) As Boolean
            Return sourceType Is GetType(Byte()) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object) As Object
            If TypeOf value Is Byte() Then Return New ImageCollectionStreamer(DirectCast(value, Byte()))
            Return MyBase.ConvertFrom(context, culture, value)
        End Function

        Public Overrides Function CanConvertTo(context As ITypeDescriptorContext, destinationType As Type) As Boolean
            Return destinationType Is GetType(Byte()) OrElse MyBase.CanConvertTo(context, destinationType)
        End Function

        Public Overrides Function ConvertTo(context As ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object, destinationType As Type) As Object
            If destinationType Is GetType(Byte()) AndAlso TypeOf value Is ImageCollectionStreamer Then Return DirectCast(value, ImageCollectionStreamer).ToBytes()
            Return MyBase.ConvertTo(context, culture, value, destinationType)
        End Function
    End Class

    ''' <summary>The images of an ImageCollection, each with a key.</summary>
    Public Class ImageCollectionImages
        Inherits System.Collections.ObjectModel.Collection(Of Image)
        Private ReadOnly _keys As New Dictionary(Of Integer, String)

        Public Sub SetKeyName(index As Integer, name As String)
            _keys(index) = name
        End Sub

        Default Public Overloads ReadOnly Property Item(key As String) As Image
            Get
                For Each kv In _keys
                    If kv.Value = key AndAlso kv.Key < Count Then Return Me(kv.Key)
                Next
                Return Nothing
            End Get
        End Property
    End Class

    ''' <summary>A list of images that buttons take by index.</summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _images As New ImageCollectionImages()
        Private _size As New Size(16, 16)

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Images As ImageCollectionImages
            Get
                Return _images
            End Get
        End Property

        Public Property ImageSize As Size
            Get
                Return _size
            End Get
            Set(value As Size)
                _size = value
            End Set
        End Property

        Public Property ImageStream As ImageCollectionStreamer
            Get
                Dim s As New ImageCollectionStreamer()
                s.Images.AddRange(_images)
                Return s
            End Get
            Set(value As ImageCollectionStreamer)
                _images.Clear()
                If value IsNot Nothing Then
                    For Each img As Image In value.Images
                        _images.Add(img)
                    Next
                    If _images.Count > 0 Then _size = _images(0).Size
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
