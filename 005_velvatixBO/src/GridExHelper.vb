' Describes grid columns and keeps a process-wide cache of column layouts keyed by ID. GridExCol
' holds one column's settings; its string setters turn Nothing into empty strings, and it exposes
' the aggregate and background color in string form. GridInitialLayout first looks an ID up in its
' shared dictionary. On a miss it fetches the layout from ColumnSetRepository, deserializes it
' from Base64 into a list, orders it by Position and caches the array. Entries can be added one at
' a time, removed together with the stored layout, or dropped all at once.
Imports velvatix.Helper
Imports FlexCel.Report
Imports velvatix.FlexCel

''' <summary>
''' Serializable because layouts are stored as Base64-serialized lists of these objects and read
''' back through Base64DeSerializer.
''' </summary>
<Serializable()> _
Public Class GridExCol
#Region " Members "
    Private _name As String = String.Empty
    Private _comboCode As String = String.Empty
    Private _formatString As String = String.Empty
    ''' <summary>
    ''' Public, and also exposed in string form through Agregate.
    ''' </summary>
    Public _agregate As AggregateFunction
    Private _editable As Boolean
    Private _captionKey As String = String.Empty
    Public _colorBG As System.Drawing.Color
    Private _caption As String = String.Empty
    Private _hide As Boolean
    Private _far As Boolean
    Private _notUsed As Boolean
    Private _position As Integer = 0
    Private _havingIcon As Boolean

#End Region

#Region " Properties "
#Region " Data members "
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value.Nz(String.Empty)
        End Set
    End Property

    Public Property ComboCode() As String
        Get
            Return _comboCode
        End Get
        Set(ByVal value As String)
            _comboCode = value.Nz(String.Empty)
        End Set
    End Property

    Public Property FormatString() As String
        Get
            Return _formatString
        End Get
        Set(ByVal value As String)
            _formatString = value.Nz(String.Empty)
        End Set
    End Property

    ''' <summary>
    ''' String view of the aggregate enum. Empty or Nothing becomes '0', which Enum.Parse reads as
    ''' the member with value 0; an unknown name makes Enum.Parse throw.
    ''' </summary>
    Public Property Agregate() As String
        Get
            Return _agregate.ToString
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then value = "0"
            _agregate = CType([Enum].Parse(GetType(AggregateFunction), value), AggregateFunction)
        End Set
    End Property

    Public Property Editable() As Boolean
        Get
            Return _editable
        End Get
        Set(ByVal value As Boolean)
            _editable = value
        End Set
    End Property

    Public Property CaptionKey() As String
        Get
            Return _captionKey
        End Get
        Set(ByVal value As String)
            ' Assigns only on a change; Nothing is stored as an empty string, so the field never
            ' holds Nothing after a set.
            If Not _captionKey.Equals(value.Nz(String.Empty)) Then
                _captionKey = value.Nz(String.Empty)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Round-trips through HTML color text: known colors come out by name, such as 'Red', and
    ''' others as '#RRGGBB', so the alpha channel is not kept.
    ''' </summary>
    Public Property ColorBG() As String
        Get
            Return System.Drawing.ColorTranslator.ToHtml(_colorBG)
        End Get
        Set(ByVal value As String)
            _colorBG = System.Drawing.ColorTranslator.FromHtml(value)
        End Set
    End Property

    Public Property Caption() As String
        Get
            Return _caption
        End Get
        Set(ByVal value As String)
            _caption = value.Nz(String.Empty)
        End Set
    End Property

    Public Property Hide() As Boolean
        Get
            Return _hide
        End Get
        Set(ByVal value As Boolean)
            _hide = value
        End Set
    End Property

    Public Property Far() As Boolean
        Get
            Return _far
        End Get
        Set(ByVal value As Boolean)
            _far = value
        End Set
    End Property

    Public Property NotUsed() As Boolean
        Get
            Return _notUsed
        End Get
        Set(ByVal value As Boolean)
            _notUsed = value
        End Set
    End Property

    ''' <summary>
    ''' Sort key used by GridInitialLayout when a layout is loaded; the default is 0.
    ''' </summary>
    Public Property Position() As Integer
        Get
            Return _position
        End Get
        Set(ByVal value As Integer)
            _position = value
        End Set
    End Property
    Public Property HavingIcon As Boolean
        Get
            Return _havingIcon
        End Get
        Set(value As Boolean)
            _havingIcon = value
        End Set
    End Property

#End Region

#End Region

#Region " Constructors"
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Constructors store their arguments directly, without the Nothing-to-empty conversion that
    ''' the property setters apply; overloads without an aggregate use AggregateFunction.None.
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal comboCode As String, ByVal FormatStr As String, ByVal agregate As AggregateFunction, Optional ByVal Editable As Boolean = False)
        _name = name
        _comboCode = comboCode
        _formatString = FormatStr
        _agregate = agregate
        _editable = Editable
    End Sub

    Public Sub New(ByVal name As String, ByVal comboCode As String, ByVal FormatStr As String, Optional ByVal Editable As Boolean = False)
        _name = name
        _comboCode = comboCode
        _formatString = FormatStr
        _agregate = AggregateFunction.None
        _editable = Editable
    End Sub

    Public Sub New(ByVal name As String, ByVal comboCode As String, Optional ByVal Editable As Boolean = False)
        _name = name
        _comboCode = comboCode
        _formatString = String.Empty
        _agregate = AggregateFunction.None
        _editable = Editable
    End Sub

    Public Sub New(ByVal name As String, Optional ByVal Editable As Boolean = False)
        _name = name
        _comboCode = String.Empty
        _formatString = String.Empty
        _agregate = AggregateFunction.None
        _editable = Editable
    End Sub
#End Region

End Class

Public Class GridInitialLayout

    ''' <summary>
    ''' Shared across the process; created lazily and set back to Nothing by InvalidateCached.
    ''' </summary>
    Private Shared _dic As Dictionary(Of String, GridExCol())
    ''' <summary>
    ''' Returns the cached array or loads it once; failures and empty results return Nothing without
    ''' being cached, so the next call tries the server again.
    ''' </summary>
    Public Shared Function GetGridExColById(ByVal Id As String) As GridExCol()
        If _dic Is Nothing Then
            _dic = New Dictionary(Of String, GridExCol())
        End If
        If _dic.ContainsKey(Id) Then
            Return _dic(Id)
        Else
            Dim R As New ColumnSetRepository()
            If R.DataExists(Id) Then
                Try
                    Dim str As String = R.GetColumnSetFromServer(Id)
                    Dim cols As List(Of GridExCol) = str.Base64DeSerializer()
                    If cols IsNot Nothing Then
                        ' OrderBy is a stable sort, so columns with equal Position keep their
                        ' stored order.
                        Dim sorted() As GridExCol = cols.OrderBy(Function(col) col.Position).ToArray()
                        _dic.Add(Id, sorted)
                        Return sorted
                    End If
                    Return Nothing
                Catch ex As Exception
                    Return Nothing
                End Try
            Else
                Return Nothing
            End If
        End If
    End Function

    ''' <summary>
    ''' The first entry for an ID wins and is not replaced, so call RemoveId or InvalidateCached
    ''' first to swap in a new layout.
    ''' </summary>
    Public Shared Sub AddId(ByVal Id As String, ByVal cols() As GridExCol)
        If cols Is Nothing Then Return
        If _dic Is Nothing Then
            _dic = New Dictionary(Of String, GridExCol())
        End If
        If Not _dic.ContainsKey(Id) Then
            _dic.Add(Id, cols)
        End If
    End Sub
    ''' <summary>
    ''' Besides dropping the cached entry, this deletes the stored layout through
    ''' ColumnSetRepository, so it is not only a cache operation.
    ''' </summary>
    Public Shared Sub RemoveId(ByVal Id As String)
        If String.IsNullOrEmpty(Id) Then Return

        If _dic IsNot Nothing AndAlso _dic.ContainsKey(Id) Then
            _dic.Remove(Id)
        End If
        Dim R As New ColumnSetRepository
        R.DeleteLayout(Id)
    End Sub

    ''' <summary>
    ''' Clears every cached layout; the next lookup recreates the dictionary and reloads from the
    ''' server.
    ''' </summary>
    Public Shared Sub InvalidateCached()
        _dic = Nothing
    End Sub
End Class
