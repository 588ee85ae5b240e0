' Wraps an Integer so that one extreme value stands for "no value", letting a blank field
' round-trip between text, numbers and a database column. The extreme is Int32.MinValue or
' Int32.MaxValue, depending on the chosen mode. Parsing and formatting go through the shared
' StringToInt and IntToString, which turn blank text into that value and back into an empty
' string. Equality, hashing and comparison treat two empty values as equal even when their modes
' differ, and arithmetic leaves an empty value untouched. A default-constructed instance reads as
' empty in MinValue mode because the Int getter lazily replaces the unset field with
' Int32.MinValue.
Imports System.Windows.Forms

<Serializable()> _
Public Structure SmartInt32
  Implements IComparable

#Region " Declares "

  Private _int As Integer
  ''' <summary>
  ''' Becomes True once Int has been read or written; until then _int keeps the default structure
  ''' value, which the Int getter overwrites with Int32.MinValue.
  ''' </summary>
  Private _initialized As Boolean
  ''' <summary>
  ''' True when Int32.MaxValue marks the empty value; constructors store the negation of isMinEmpty
  ''' here, and Text, IsEmpty and CompareTo(String) all read the mode from it.
  ''' </summary>
  Private _emptyIsMax As Boolean
  ''' <summary>
  ''' Nothing means the default format, which the FormatString getter stores on first read.
  ''' </summary>
  Private _format As String

#End Region

#Region " Constructors "

  ''' <summary>
  ''' Builds an empty instance, holding Int32.MinValue when isMinEmpty is True and Int32.MaxValue
  ''' when it is False.
  ''' </summary>
  Public Sub New(ByVal isMinEmpty As Boolean)
    _emptyIsMax = Not isMinEmpty
    _format = Nothing
    _initialized = False
    _int = Int32.MinValue
    If _emptyIsMax Then
      Me.Int = Int32.MaxValue
    Else
      Me.Int = Int32.MinValue
    End If
  End Sub

  Public Sub New(ByVal value As Integer)
    _emptyIsMax = False
    _format = Nothing
    _initialized = False
    _int = Int32.MinValue
    Me.Int = value
  End Sub

  Public Sub New(ByVal value As Integer, ByVal isMinEmpty As Boolean)
    _emptyIsMax = Not isMinEmpty
    _format = Nothing
    _initialized = False
    _int = Int32.MinValue
    Me.Int = value
  End Sub

  ''' <summary>
  ''' Blank or null text yields an empty MinValue instance; text that Integer.TryParse rejects
  ''' throws ArgumentException through the Text setter.
  ''' </summary>
  Public Sub New(ByVal value As String)
    _emptyIsMax = False
    _format = Nothing
    _initialized = True
    _int = Int32.MinValue
    Me.Text = value
  End Sub

  Public Sub New(ByVal value As String, ByVal isMinEmpty As Boolean)
    _emptyIsMax = Not isMinEmpty
    _format = Nothing
    _initialized = True
    _int = Int32.MinValue
    Me.Text = value
  End Sub

#End Region

#Region " Public Shared Properties "

  Public Property FormatString() As String
    Get
      If _format Is Nothing Then
        ' Sections for positive, negative and zero values; every digit placeholder is optional, so
        ' zero formats as an empty string, while 1234567 becomes 1,234,567 under a comma group
        ' separator.
        _format = "#,###.##;-#,###.##;"
      End If
      Return _format
    End Get
    Set(ByVal value As String)
      _format = value
    End Set
  End Property

#End Region

#Region " Public Properties "

  Public Property Text() As String
    Get
      Return IntToString(Me.Int, Me.FormatString, Not _emptyIsMax)
    End Get
    Set(ByVal value As String)
      Me.Int = StringToInt(value, Not _emptyIsMax)
    End Set
  End Property

  ''' <summary>
  ''' Reading Int on an instance no constructor set up turns it into the MinValue empty value, so
  ''' callers never see the raw default field.
  ''' </summary>
  Public Property [Int]() As Integer
    Get
      If Not _initialized Then
        _int = Int32.MinValue
        _initialized = True
      End If
      Return _int
    End Get
    Set(ByVal value As Integer)
      _int = value
      _initialized = True
    End Set
  End Property

  Public Overrides Function ToString() As String
    Return Me.Text
  End Function

#End Region

#Region " Overridables "

  ''' <summary>
  ''' Two empty values are equal whatever their modes, and an Integer is compared with the stored
  ''' value. A String is parsed in this instance's mode, so unparseable text throws instead of
  ''' returning False.
  ''' </summary>
  Public Overrides Function Equals(ByVal obj As Object) As Boolean
    If TypeOf obj Is SmartInt32 Then
      Dim dobj As SmartInt32 = CType(obj, SmartInt32)
      If Me.IsEmpty AndAlso dobj.IsEmpty Then
        Return True
      Else
        Return Me.Int.Equals(dobj.Int)
      End If
    ElseIf TypeOf obj Is Integer Then
      Return Me.Int.Equals(CType(Fix(obj), Integer))
    ElseIf TypeOf obj Is String Then
      Return Me.CompareTo(obj.ToString) = 0
    Else
      Return False
    End If
  End Function

  ''' <summary>
  ''' Hashes Int32.MaxValue like Int32.MinValue, so empty values of both modes, which Equals reports
  ''' as equal, also share a hash code.
  ''' </summary>
  Public Overrides Function GetHashCode() As Integer
    If Me.Int = Int32.MaxValue Then
      Return Int32.MinValue.GetHashCode
    End If
    Return Me.Int.GetHashCode
  End Function

#End Region

#Region " Public Functions "

  ''' <summary>
  ''' An empty value gives an empty string so a database layer can store a blank; otherwise the
  ''' boxed Integer is returned.
  ''' </summary>
  Public ReadOnly Property DBValue() As Object
    Get
      If Me.IsEmpty Then
        Return String.Empty
      Else
        Return Me.Int
      End If
    End Get
  End Property

  ''' <summary>
  ''' Only the sentinel of this instance's own mode counts as empty; a MinValue-mode instance
  ''' holding Int32.MaxValue is an ordinary number.
  ''' </summary>
  Public ReadOnly Property IsEmpty() As Boolean
    Get
      If Not _emptyIsMax Then
        Return Me.Int.Equals(Int32.MinValue)
      Else
        Return Me.Int.Equals(Int32.MaxValue)
      End If
    End Get
  End Property

  Public ReadOnly Property EmptyIsMin() As Boolean
    Get
      Return (Not _emptyIsMax)
    End Get
  End Property

  Public Shared Function Parse(ByVal value As String) As SmartInt32
    Dim returnValue As New SmartInt32(value)
    Return returnValue
  End Function

  Public Shared Function Parse(ByVal value As String, ByVal isMinEmpty As Boolean) As SmartInt32
    Dim returnValue As New SmartInt32(value, isMinEmpty)
    Return returnValue
  End Function

  Public Shared Function StringToInt(ByVal value As String) As Integer
    Return StringToInt(value, True)
  End Function

  ''' <summary>
  ''' Null or empty text returns the sentinel of the requested mode; the one-argument overload above
  ''' asks for MinValue mode.
  ''' </summary>
  Public Shared Function StringToInt(ByVal value As String, ByVal isMinEmpty As Boolean) As Integer
    Dim result As Integer
    If String.IsNullOrEmpty(value) Then
      If isMinEmpty Then
        Return Int32.MinValue
      Else
        Return Int32.MaxValue
      End If
    Else
      ' Integer.TryParse with default styles accepts surrounding whitespace and a leading sign but
      ' no group separators, so formatted output such as 1,234 reaches the throw branch.
      Dim ok As Boolean = Integer.TryParse(value, result)
      If ok Then
        Return result
      Else
        value = value.Trim.ToLower
        ' Wenn wir hier hinkommen, haben wir wohl einen Text, den wir nicht deuten können.
        Throw New ArgumentException(SatResourceProxy.ResStr("ERRORCOMPARE"))
      End If
    End If
  End Function

  Public Shared Function IntToString(ByVal value As Integer, ByVal formatStr As String) As String
    Return IntToString(value, formatStr, True)
  End Function

  ''' <summary>
  ''' Only the given mode's sentinel becomes an empty string; the opposite extreme, such as
  ''' Int32.MaxValue in MinValue mode, is formatted like any number.
  ''' </summary>
  Public Shared Function IntToString(ByVal value As Integer, ByVal formatStr As String, ByVal isMinEmpty As Boolean) As String
    If isMinEmpty AndAlso value = Int32.MinValue Then
      Return String.Empty
    ElseIf Not isMinEmpty AndAlso value = Int32.MaxValue Then
      Return String.Empty
    Else
      Return String.Format("{0:" + formatStr + "}", value)
    End If
  End Function

#End Region

#Region " IComparable "

  ''' <summary>
  ''' Two empty sides compare equal even with different modes. Otherwise raw values are compared, so
  ''' an empty MaxValue-mode value sorts after every number and an empty MinValue-mode value sorts
  ''' before them.
  ''' </summary>
  Public Function CompareTo(ByVal value As SmartInt32) As Integer
    If Me.IsEmpty AndAlso value.IsEmpty Then
      Return 0
    Else
      ' Me.IsEmpty is always evaluated first and runs the lazy Int getter, so _int already holds
      ' the sentinel rather than the raw default when it is read here.
      Return _int.CompareTo(value.Int)
    End If
  End Function

  ''' <summary>
  ''' Only another SmartInt32 can be compared through IComparable; Integer or String arguments throw
  ''' ArgumentException here even though typed overloads exist.
  ''' </summary>
  Private Function System_IComparable_CompareTo(ByVal value As Object) As Integer Implements IComparable.CompareTo
    If TypeOf value Is SmartInt32 Then
      Return Me.CompareTo(DirectCast(value, SmartInt32))
    Else
      Throw New ArgumentException(SatResourceProxy.ResStr("ERRORCOMPARE"))
    End If
  End Function

#End Region

#Region " Public Compares "

  ''' <summary>
  ''' Blank text parses to this instance's own sentinel, so an empty instance compares 0 with an
  ''' empty string; unparseable text throws.
  ''' </summary>
  Public Function CompareTo(ByVal value As String) As Integer
    Return Me.Int.CompareTo(StringToInt(value, Not _emptyIsMax))
  End Function

  Public Function CompareTo(ByVal value As Integer) As Integer
    Return Me.Int.CompareTo(value)
  End Function

#End Region

#Region " Addieren / subtrahieren "

  ''' <summary>
  ''' An empty value stays empty and comes back as its sentinel; otherwise the sum is returned.
  ''' </summary>
  Public Function Add(ByVal value As Integer) As Integer
    If Me.IsEmpty Then
      Return Me.Int
    Else
      ' Under the default overflow checking, a sum past the Int32 bounds throws OverflowException.
      ' A sum landing exactly on the sentinel reads as empty afterwards, such as -2147483647 plus
      ' -1 in MinValue mode.
      Return Fix(Me.Int + value)
    End If
  End Function

  Public Function Subtract(ByVal value As Integer) As Integer
    If Me.IsEmpty Then
      Return Me.Int
    Else
      Return Fix(Me.Int - value)
    End If
  End Function

#End Region

#Region " Operatoren ueberladen "

  Public Shared Operator =(ByVal obj1 As SmartInt32, ByVal obj2 As SmartInt32) As Boolean
    Return obj1.Equals(obj2)
  End Operator

  Public Shared Operator <>(ByVal obj1 As SmartInt32, ByVal obj2 As SmartInt32) As Boolean
    Return Not obj1.Equals(obj2)
  End Operator

  Public Shared Operator =(ByVal obj1 As SmartInt32, ByVal obj2 As Integer) As Boolean
    Return obj1.Equals(obj2)
  End Operator

  Public Shared Operator <>(ByVal obj1 As SmartInt32, ByVal obj2 As Integer) As Boolean
    Return Not obj1.Equals(obj2)
  End Operator

  Public Shared Operator =(ByVal obj1 As SmartInt32, ByVal obj2 As String) As Boolean
    Return obj1.Equals(obj2)
  End Operator

  Public Shared Operator <>(ByVal obj1 As SmartInt32, ByVal obj2 As String) As Boolean
    Return Not obj1.Equals(obj2)
  End Operator

  ''' <summary>
  ''' Keeps the operand's mode, so an empty start yields an empty result in the same mode.
  ''' </summary>
  Public Shared Operator +(ByVal start As SmartInt32, ByVal span As Integer) As SmartInt32
    Dim newDate As New SmartInt32(start.Add(span), start.EmptyIsMin)
    Return newDate
  End Operator

  Public Shared Operator -(ByVal start As SmartInt32, ByVal span As Integer) As SmartInt32
    Dim newDate As New SmartInt32(start.Subtract(span), start.EmptyIsMin)
    Return newDate
  End Operator

  ''' <summary>
  ''' Returns a plain Integer, so callers must test it against the sentinel themselves; 10 minus 3
  ''' gives 7.
  ''' </summary>
  Public Shared Operator -(ByVal start As SmartInt32, ByVal finish As SmartInt32) As Integer
    ' An empty start or finish returns the start's empty sentinel instead of a difference.
    If finish.IsEmpty Then Return New SmartInt32(start.EmptyIsMin).Int
    Return start.Subtract(finish.Int)
  End Operator

  Public Shared Operator >(ByVal obj1 As SmartInt32, ByVal obj2 As SmartInt32) As Boolean
    Return (obj1.CompareTo(obj2) > 0)
  End Operator

  Public Shared Operator <(ByVal obj1 As SmartInt32, ByVal obj2 As SmartInt32) As Boolean
    Return (obj1.CompareTo(obj2) < 0)
  End Operator

  Public Shared Operator >(ByVal obj1 As SmartInt32, ByVal obj2 As Integer) As Boolean
    Return (obj1.CompareTo(obj2) > 0)
  End Operator

  Public Shared Operator <(ByVal obj1 As SmartInt32, ByVal obj2 As Integer) As Boolean
    Return (obj1.CompareTo(obj2) < 0)
  End Operator

  ''' <summary>
  ''' String comparisons parse in obj1's mode and throw ArgumentException on text that is not an
  ''' integer.
  ''' </summary>
  Public Shared Operator >(ByVal obj1 As SmartInt32, ByVal obj2 As String) As Boolean
    Return (obj1.CompareTo(obj2) > 0)
  End Operator

  Public Shared Operator <(ByVal obj1 As SmartInt32, ByVal obj2 As String) As Boolean
    Return (obj1.CompareTo(obj2) < 0)
  End Operator

  Public Shared Operator >=(ByVal obj1 As SmartInt32, ByVal obj2 As SmartInt32) As Boolean
    Return (obj1.CompareTo(obj2) >= 0)
  End Operator

  Public Shared Operator <=(ByVal obj1 As SmartInt32, ByVal obj2 As SmartInt32) As Boolean
    Return (obj1.CompareTo(obj2) <= 0)
  End Operator

  Public Shared Operator >=(ByVal obj1 As SmartInt32, ByVal obj2 As Integer) As Boolean
    Return (obj1.CompareTo(obj2) >= 0)
  End Operator

  Public Shared Operator <=(ByVal obj1 As SmartInt32, ByVal obj2 As Integer) As Boolean
    Return (obj1.CompareTo(obj2) <= 0)
  End Operator

  Public Shared Operator >=(ByVal obj1 As SmartInt32, ByVal obj2 As String) As Boolean
    Return (obj1.CompareTo(obj2) >= 0)
  End Operator

  Public Shared Operator <=(ByVal obj1 As SmartInt32, ByVal obj2 As String) As Boolean
    Return (obj1.CompareTo(obj2) <= 0)
  End Operator

#End Region

End Structure
