' Two serializable value types wrap a raw value with parsing, formatting, comparison and
' arithmetic: SmartDuration wraps a TimeSpan and SmartFloat wraps a Decimal. Loose user text
' reaches each through one shared static parser, StringToTimeSpan or StringToFloat, which the
' string constructors, Parse, the Text setter and every string comparison or equality check call.
' Each type has an empty state. For SmartDuration it is a zero span. For SmartFloat it is a
' Decimal.MinValue or Decimal.MaxValue sentinel. Equals and CompareTo treat two empty values as
' equal, and Add and Subtract branch on emptiness. The equality and ordering operators all
' delegate to Equals or CompareTo, so changing those methods changes every such operator.
Imports System.Text.RegularExpressions
Imports System.Text

#Region " Duration / SmartDuration "

''' <summary>
''' Mutable value type. Its whole state is _timeSpan plus an optional per-instance format, so
''' copying the struct copies the duration.
''' </summary>
<Serializable()> _
Public Structure SmartDuration
    Implements IComparable
    ''' <summary>
    ''' this is the core information, provided by the TimeSpan itself
    ''' </summary>
    Public _timeSpan As TimeSpan
    ''' <summary>
    ''' The format provided by the GUI (HH:mm:ss)
    ''' </summary>
    Private mFormat As String
    Private mInitialized As Boolean
    ''' <summary>
    ''' Shared by all instances. FormatString falls back to it only while the instance's own format
    ''' is still Nothing, so SetDefaultFormatString affects every instance that never set one.
    ''' </summary>
    Private Shared mDefaultFormat As String = "HH\:mm"

    ''' <summary>
    ''' The span is kept signed, so a pToDate earlier than pFromDate gives a negative duration, and
    ''' equal dates give an empty one.
    ''' </summary>
    Public Sub New(ByVal pFromDate As Date, ByVal pToDate As Date)
        _timeSpan = pToDate - pFromDate
        mInitialized = True
    End Sub

    ''' <summary>
    ''' The span is zeroed and then replaced by whatever StringToTimeSpan returns, so unparseable
    ''' text yields an empty duration instead of an exception.
    ''' </summary>
    Public Sub New(ByVal value As String)
        _timeSpan = TimeSpan.Zero
        Me.Text = value
        mInitialized = True
    End Sub

    Public Sub New(ByVal value As TimeSpan)
        _timeSpan = value
        mInitialized = True
    End Sub

    Private Sub SetEmptyDuration()
        _timeSpan = TimeSpan.Zero
    End Sub

    Public Shared Sub SetDefaultFormatString(ByVal formatString As String)
        mDefaultFormat = formatString
    End Sub

    ''' <summary>
    ''' Lazy fallback: the first read of an unset instance copies the shared default into mFormat,
    ''' and later changes to the default no longer reach that instance.
    ''' </summary>
    Public Property FormatString() As String
        Get
            If mFormat Is Nothing Then
                mFormat = mDefaultFormat
            End If
            Return mFormat
        End Get
        Set(ByVal value As String)
            mFormat = value
        End Set
    End Property

    Public Property Text() As String
        ' String is replacement for the span
        Get
            ' The form depends on whether days and seconds are zero, and milliseconds are never
            ' shown. For example, 1 day 2 h 30 min 0 s gives "1d 02:30", and 2 h 5 min 7 s gives
            ' "02:05:07".
            If _timeSpan.Days = 0 And _timeSpan.Seconds = 0 Then
                Return String.Format("{0:00}:{1:00}", _timeSpan.Hours, _timeSpan.Minutes)
            ElseIf _timeSpan.Days <> 0 And _timeSpan.Seconds = 0 Then
                Return String.Format("{0:0}d {1:00}:{2:00}", _timeSpan.Days, _timeSpan.Hours, _timeSpan.Minutes)
            ElseIf _timeSpan.Days = 0 And _timeSpan.Seconds <> 0 Then
                Return String.Format("{0:00}:{1:00}:{2:00}", _timeSpan.Hours, _timeSpan.Minutes, _timeSpan.Seconds)
            Else
                Return String.Format("{0:0}d {1:00}:{2:00}:{3:00}", _timeSpan.Days, _timeSpan.Hours, _timeSpan.Minutes, _timeSpan.Seconds)
            End If
        End Get
        Set(ByVal value As String)
            ' Assigning text always replaces the span, and text that cannot be parsed sets it to
            ' zero.
            _timeSpan = StringToTimeSpan(value)
        End Set
    End Property

    ''' <summary>
    ''' TimeSpan works in Double, so reading converts Double to Decimal and writing converts back.
    ''' Setting 1.5 stores 1 h 30 min.
    ''' </summary>
    Public Property TotalHours() As Decimal
        Get
            Return _timeSpan.TotalHours
        End Get
        Set(value As Decimal)
            _timeSpan = TimeSpan.FromHours(value)
        End Set
    End Property

    Public Property TotalDays() As Decimal
        Get
            Return CDec(_timeSpan.TotalDays)
        End Get
        Set(value As Decimal)
            _timeSpan = TimeSpan.FromDays(value)
        End Set
    End Property

    Public Property TotalMinutes() As Decimal
        Get
            Return CDec(_timeSpan.TotalMinutes)
        End Get
        Set(value As Decimal)
            _timeSpan = TimeSpan.FromMinutes(value)
        End Set
    End Property

    ''' <summary>
    ''' Pass with "ToString()"-function a format string to get the right output
    ''' </summary>
    ''' <returns></returns>
    Public Overrides Function ToString() As String
        ' Returns the Text form and ignores FormatString. Use the overload below for a custom
        ' layout.
        Return Me.Text
    End Function

    Public Overloads Function ToString(ByVal format As String) As String
        ' The format follows TimeSpan custom format rules, where literal separators such as ':'
        ' must be escaped, as in the default "HH\:mm".
        Return _timeSpan.ToString(format)
    End Function

    ''' <summary>
    ''' Compares against several types. A SmartDuration or TimeSpan must match exactly, and any
    ''' other type or Nothing gives False.
    ''' </summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        Dim value As SmartDuration
        If obj Is Nothing Then
            Return False
        ElseIf TypeOf obj Is SmartDuration Then
            value = DirectCast(obj, SmartDuration)
            If Me.IsEmpty AndAlso value.IsEmpty Then
                Return True
            Else
                Return _timeSpan.Equals(value._timeSpan)
            End If
        ElseIf TypeOf obj Is TimeSpan Then
            Return _timeSpan.Equals(DirectCast(obj, TimeSpan))
        ElseIf TypeOf obj Is Date Then
            ' A Date is compared by its time of day only, so 08:30 on any day equals a duration of
            ' 8 h 30 min.
            Return _timeSpan.Equals(DirectCast(obj, Date).TimeOfDay)
        ElseIf TypeOf obj Is String Then
            ' Strings are parsed with StringToTimeSpan before comparing, so "90" and "1:30" both
            ' equal a 1 h 30 min duration.
            Return (Me.CompareTo(CStr(obj)) = 0)
        End If
        Return False
    End Function

    Public Overrides Function GetHashCode() As Integer
        ' Hashes the span alone, consistent with Equals for SmartDuration and TimeSpan arguments.
        Return _timeSpan.GetHashCode()
    End Function

    ''' <summary>
    ''' The database form is whole minutes as a Double. For example, 1 h 30 min stores 90 and an
    ''' empty duration stores 0.
    ''' </summary>
    Public ReadOnly Property DBValue() As Object
        Get
            If Me.IsEmpty Then
                Return 0
            Else
                Return _timeSpan.TotalMinutes
            End If
        End Get
    End Property
    ''' <summary>
    ''' Empty means exactly zero, so a duration parsed from "0", "-" or blank text is empty.
    ''' </summary>
    Public ReadOnly Property IsEmpty() As Boolean
        Get
            Return (_timeSpan = TimeSpan.Zero)
        End Get
    End Property

    Public Shared Function Parse(ByVal value As String) As SmartDuration
        Parse = New SmartDuration(value)
    End Function

    ''' <summary>
    ''' Converts a string-value to a TimeSpan.
    ''' Passed value could be 3.1 = 3 Days, 1 Hour or -3.1 = -3Days 1Hour,
    ''' 21:11 = 21 Hours and 11 Minutes or 3d 21:11 = 3 Days, 21 Hours and 11 Minutes or
    ''' 3d 21:11:01 = 3 Days, 21 Hours, 11 Minutes and 1 Seconds.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    Public Shared Function StringToTimeSpan(ByVal value As String) As TimeSpan
        value = StrUtilities.Nz(value, String.Empty)

        Dim dValue As Decimal = 0, time As TimeSpan
        Dim pDays, pHours, pMinutes, pSeconds As Integer
        ' Any text Decimal.TryParse accepts under the current culture is read as minutes. "90"
        ' gives 1:30, and "8.30" may be read as 8.3 minutes where '.' is the decimal separator.
        If Decimal.TryParse(value, dValue) Then
            time = TimeSpan.FromMinutes(dValue)
        Else
            pDays = 0 : pHours = 0 : pMinutes = 0 : pSeconds = 0 '// Sicherstellen, dass die Variablen immer 0 sind

            ' Upper-casing before the suffix patterns below means "3d" and "3D" both match the
            ' [Dd] lookahead.
            value = value.Trim().ToUpper()

            Try
                If String.IsNullOrEmpty(value) _
                    OrElse
                    value = "0" _
                    OrElse
                    value = "-" Then
                    '// Wenn 0 bzw. blank oder '-', dann Zeit auf 0 setzen
                    time = TimeSpan.Zero
                    Return time
                End If
                ' Three groups of one or two digits, separated by '-', '/', '.', '\', ':', ',' or
                ' whitespace, are read as hours, minutes and seconds, each wrapped by Mod. For
                ' example, "25:70:80" gives 1:10:20, and no days are carried.
                If Regex.IsMatch(value, "^[0-9]{1,2}[\-,\/,\.,\\,\:,\s][0-9]{1,2}[\-,\/,\.,\\,\:,\s][0-9]{1,2}$") Then
                    '// Full formatted string
                    pHours = Regex.Match(value, "[0-9]+").Value.ToInteger() Mod 24
                    pMinutes = Regex.Match(value, "[0-9]+").NextMatch().Value.ToInteger() Mod 60
                    pSeconds = Regex.Match(value, "[0-9]+").NextMatch().NextMatch().Value.ToInteger() Mod 60
                ElseIf Regex.IsMatch(value, "^[0-9]{1,2}[\-,\/,\.,\\,\:,\s][0-9]{1,2}$") Then
                    '// formatted string only Hours and minutes
                    pHours = Regex.Match(value, "[0-9]+").Value.ToInteger()
                    ' Two groups are read as hours and minutes. Only the minutes wrap, so "30:15"
                    ' keeps 30 hours, which the day carry below turns into 1 day 6:15.
                    pMinutes = Regex.Match(value, "[0-9]+").NextMatch().Value.ToInteger() Mod 60
                Else
                    '// All other formats
                    pDays = Regex.Match(value, "[0-9]+(?=[Dd])").Value.ToInteger()
                    ' Free form: each number directly followed by D, H, M or S sets that unit. "1H
                    ' 30M" gives 1:30. The digit patterns capture no sign, so this path never
                    ' yields a negative span.
                    pHours = Regex.Match(value, "[0-9]+(?=[Hh])").Value.ToInteger()
                    pMinutes = Regex.Match(value, "[0-9]+(?=[Mm])").Value.ToInteger()
                    pSeconds = Regex.Match(value, "[0-9]+(?=[Ss])").Value.ToInteger()

                    ' A colon fills in the hours, minutes and seconds left at zero by the suffix
                    ' patterns. For "3D 21:11", the first number before a colon becomes the hours
                    ' (21) and the number after it becomes the minutes (11).
                    If value.Contains(":") Then
                        Dim firstHours As Integer = Regex.Match(value, "[0-9]+(?=\:)").Value.ToInteger()
                        Dim firstMinutes As Integer = Regex.Match(value, "(?<=\:)[0-9]+").Value.ToInteger()
                        Dim firstSeconds As Integer = Regex.Match(value, "(?<=\:)[0-9]+").NextMatch().Value.ToInteger()

                        If pHours = 0 Then pHours = firstHours
                        If pMinutes = 0 Then pMinutes = firstMinutes
                        If pSeconds = 0 Then pSeconds = firstSeconds
                    End If
                End If

                ' Each step carries only values strictly above 60 or 24. For example, 90 s becomes
                ' 1 min 30 s and 30 h becomes 1 day 6 h. An exact 60 or 24 is left for the
                ' TimeSpan constructor, which folds overflowing components itself.
                If pSeconds > 60 Then
                    pMinutes += (pSeconds \ 60)
                    pSeconds = (pSeconds Mod 60)
                End If

                If pMinutes > 60 Then
                    pHours += (pMinutes \ 60)
                    pMinutes = (pMinutes Mod 60)
                End If

                If pHours > 24 Then
                    pDays += (pHours \ 24)
                    pHours = (pHours Mod 24)
                End If

                time = New TimeSpan(pDays, pHours, pMinutes, pSeconds)
            Catch ex As Exception
                ' Any exception while extracting numbers or building the span ends in an empty
                ' duration instead of propagating.
                time = TimeSpan.Zero
            End Try
        End If

        Return time
    End Function

    ''' <summary>
    ''' Two empty durations compare equal. Otherwise the raw spans are compared, so negative
    ''' durations sort below empty ones.
    ''' </summary>
    Public Function CompareTo(ByVal value As SmartDuration) As Integer
        If Me.IsEmpty AndAlso value.IsEmpty Then
            Return 0
        Else
            Return _timeSpan.CompareTo(value._timeSpan)
        End If
    End Function

    ''' <summary>
    ''' IComparable entry point. A Date is compared by its time of day, and any other type,
    ''' including Nothing, throws an ArgumentException with a localized message.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        If TypeOf obj Is SmartDuration Then
            Return Me.CompareTo(DirectCast(obj, SmartDuration))
        ElseIf TypeOf obj Is Date Then
            Return _timeSpan.CompareTo(DirectCast(obj, Date).TimeOfDay)
        Else
            Throw New ArgumentException(SatResourceProxy.ResStr("ERRORCOMPARE"))
        End If
    End Function

    ''' <summary>
    ''' The string is parsed first, so text that fails to parse compares as zero.
    ''' </summary>
    Public Function CompareTo(ByVal value As String) As Integer
        Return _timeSpan.CompareTo(StringToTimeSpan(value))
    End Function

    ''' <summary>
    ''' When this duration is empty, the argument is also stored in this instance. Otherwise the sum
    ''' is only returned and this instance is unchanged.
    ''' </summary>
    Public Function Add(ByVal value As TimeSpan) As TimeSpan
        If Me.IsEmpty Then
            Me._timeSpan = value
            Return value
        Else
            Return _timeSpan.Add(value)
        End If
    End Function

    ''' <summary>
    ''' Unlike the TimeSpan overload, this one always updates this instance and returns a copy of
    ''' the new value.
    ''' </summary>
    Public Function Add(ByVal value As SmartDuration) As SmartDuration
        If Me.IsEmpty Then
            _timeSpan = value._timeSpan
        Else
            _timeSpan = _timeSpan.Add(value._timeSpan)
        End If
        Return Me
    End Function

    ''' <summary>
    ''' An empty duration stays zero: empty minus 2 h returns zero, not -2 h. A non-empty one
    ''' returns the difference without modifying itself.
    ''' </summary>
    Public Function Subtract(ByVal value As TimeSpan) As TimeSpan
        If Me.IsEmpty Then
            Return _timeSpan
        Else
            Return _timeSpan.Subtract(value)
        End If
    End Function

    ''' <summary>
    ''' Updates this instance in place. An empty duration stays zero whatever is subtracted.
    ''' </summary>
    Public Function Subtract(ByVal value As SmartDuration) As SmartDuration
        If Me.IsEmpty Then
            _timeSpan = TimeSpan.Zero
        Else
            _timeSpan = _timeSpan.Subtract(value._timeSpan)
        End If
        Return Me
    End Function

    Public Shared Operator =(ByVal obj1 As SmartDuration, ByVal obj2 As SmartDuration) As Boolean
        Return obj1.Equals(obj2)
    End Operator
    Public Shared Operator <>(ByVal obj1 As SmartDuration, ByVal obj2 As SmartDuration) As Boolean
        Return Not obj1.Equals(obj2)
    End Operator

    Public Shared Operator =(ByVal obj1 As SmartDuration, ByVal obj2 As Date) As Boolean
        Return obj1.Equals(obj2)
    End Operator
    Public Shared Operator <>(ByVal obj1 As SmartDuration, ByVal obj2 As Date) As Boolean
        Return Not obj1.Equals(obj2)
    End Operator

    Public Shared Operator =(ByVal obj1 As SmartDuration, ByVal obj2 As String) As Boolean
        Return obj1.Equals(obj2)
    End Operator
    Public Shared Operator <>(ByVal obj1 As SmartDuration, ByVal obj2 As String) As Boolean
        Return Not obj1.Equals(obj2)
    End Operator

    ''' <summary>
    ''' start arrives as a copy, so the storing branch of Add never changes the caller's variable.
    ''' An empty start plus 2 h gives 2 h.
    ''' </summary>
    Public Shared Operator +(ByVal start As SmartDuration, ByVal span As TimeSpan) As SmartDuration
        Return New SmartDuration(start.Add(span))
    End Operator

    ''' <summary>
    ''' Inherits Subtract's empty rule: an empty start minus any span is still empty.
    ''' </summary>
    Public Shared Operator -(ByVal start As SmartDuration, ByVal span As TimeSpan) As SmartDuration
        Return New SmartDuration(start.Subtract(span))
    End Operator

    ''' <summary>
    ''' Returns a plain TimeSpan, and an empty start gives zero regardless of finish.
    ''' </summary>
    Public Shared Operator -(ByVal start As SmartDuration, ByVal finish As SmartDuration) As TimeSpan
        Return start.Subtract(finish._timeSpan)
    End Operator

    Public Shared Operator >(ByVal obj1 As SmartDuration, ByVal obj2 As SmartDuration) As Boolean
        Return obj1.CompareTo(obj2) > 0
    End Operator
    Public Shared Operator <(ByVal obj1 As SmartDuration, ByVal obj2 As SmartDuration) As Boolean
        Return obj1.CompareTo(obj2) < 0
    End Operator

    ''' <summary>
    ''' CObj routes the Date to the Object overload of CompareTo, which compares against the date's
    ''' time of day.
    ''' </summary>
    Public Shared Operator >(ByVal obj1 As SmartDuration, ByVal obj2 As Date) As Boolean
        Return obj1.CompareTo(CObj(obj2)) > 0
    End Operator
    Public Shared Operator <(ByVal obj1 As SmartDuration, ByVal obj2 As Date) As Boolean
        Return obj1.CompareTo(CObj(obj2)) < 0
    End Operator

    Public Shared Operator >(ByVal obj1 As SmartDuration, ByVal obj2 As String) As Boolean
        Return obj1.CompareTo(obj2) > 0
    End Operator
    Public Shared Operator <(ByVal obj1 As SmartDuration, ByVal obj2 As String) As Boolean
        Return obj1.CompareTo(obj2) < 0
    End Operator

    Public Shared Operator >=(ByVal obj1 As SmartDuration, ByVal obj2 As SmartDuration) As Boolean
        Return obj1.CompareTo(obj2) >= 0
    End Operator
    Public Shared Operator <=(ByVal obj1 As SmartDuration, ByVal obj2 As SmartDuration) As Boolean
        Return obj1.CompareTo(obj2) <= 0
    End Operator

    Public Shared Operator >=(ByVal obj1 As SmartDuration, ByVal obj2 As Date) As Boolean
        Return obj1.CompareTo(CObj(obj2)) >= 0
    End Operator
    Public Shared Operator <=(ByVal obj1 As SmartDuration, ByVal obj2 As Date) As Boolean
        Return obj1.CompareTo(CObj(obj2)) <= 0
    End Operator

    Public Shared Operator >=(ByVal obj1 As SmartDuration, ByVal obj2 As String) As Boolean
        Return obj1.CompareTo(obj2) >= 0
    End Operator
    Public Shared Operator <=(ByVal obj1 As SmartDuration, ByVal obj2 As String) As Boolean
        Return obj1.CompareTo(obj2) <= 0
    End Operator

End Structure

#End Region

#Region " SmartFloat "

''' <summary>
''' Decimal wrapper whose empty state is a sentinel. In emptyIsMin mode the sentinel is
''' Decimal.MinValue, and otherwise it is Decimal.MaxValue. The mode decides whether empty values
''' sort first or last.
''' </summary>
<Serializable()> _
Public Structure SmartFloat
    Implements IComparable
    ''' <summary>
    ''' Shared across all instances, and every constructor reloads both from velvatixContext. SetDec
    ''' overrides _dec only until the next instance is constructed.
    ''' </summary>
    Private Shared _dec As Integer
    Private Shared _decBusinessModule As Integer
    Private _float As Decimal
    Private _initialized As Boolean
    ''' <summary>
    ''' Stored inverted relative to the constructor parameter, so the default struct value (False)
    ''' means empty is MinValue.
    ''' </summary>
    Private _emptyIsMax As Boolean
    ''' <summary>
    ''' Shared, not per-instance. Every constructor resets it to Nothing, and setting FormatString
    ''' on any instance changes the format for all instances until the next construction.
    ''' </summary>
    Private Shared _format As String

    ' to hold additional information e.g. tonnes
    Private _unit As String
    Public Property Unit() As String
        Get
            Return _unit
        End Get
        Set(ByVal value As String)
            _unit = value
        End Set
    End Property

    ''' <summary>
    ''' The value is set to the sentinel of the chosen mode, so the new instance is empty.
    ''' </summary>
    Public Sub New(ByVal emptyIsMin As Boolean)
        _dec = velvatix.Helper.Context.velvatixContext.DecimalPlaces()
        _decBusinessModule = velvatix.Helper.Context.velvatixContext.DecimalPlaces_Business()
        _format = Nothing
        _emptyIsMax = Not emptyIsMin
        _unit = String.Empty
        _initialized = False
        _float = Decimal.MinValue
        If _emptyIsMax Then
            Me.Float = Decimal.MaxValue
        Else
            Me.Float = Decimal.MinValue
        End If
    End Sub

    ''' <summary>
    ''' Uses MinValue mode, so passing Decimal.MinValue yields an empty instance.
    ''' </summary>
    Public Sub New(ByVal value As Decimal)
        _dec = velvatix.Helper.Context.velvatixContext.DecimalPlaces()
        _decBusinessModule = velvatix.Helper.Context.velvatixContext.DecimalPlaces_Business()
        _format = Nothing
        _emptyIsMax = False
        _format = Nothing
        _unit = String.Empty
        _initialized = False
        _float = Decimal.MinValue
        Me.Float = value
    End Sub

    Public Sub New(ByVal value As Decimal, ByVal emptyIsMin As Boolean)
        _dec = velvatix.Helper.Context.velvatixContext.DecimalPlaces()
        _decBusinessModule = velvatix.Helper.Context.velvatixContext.DecimalPlaces_Business()
        _format = Nothing
        _emptyIsMax = Not emptyIsMin
        _format = Nothing
        _unit = String.Empty
        _initialized = False
        _float = Decimal.MinValue
        Me.Float = value
    End Sub

    ''' <summary>
    ''' Parsing goes through the Text setter, so a trailing unit is split off and blank text gives
    ''' zero, not empty.
    ''' </summary>
    Public Sub New(ByVal value As String)
        _dec = velvatix.Helper.Context.velvatixContext.DecimalPlaces()
        _decBusinessModule = velvatix.Helper.Context.velvatixContext.DecimalPlaces_Business()
        _emptyIsMax = False
        _format = Nothing
        _unit = String.Empty
        _initialized = True
        _float = Decimal.MinValue
        Me.Text = value
    End Sub

    Public Sub New(ByVal value As String, ByVal emptyIsMin As Boolean)
        _dec = velvatix.Helper.Context.velvatixContext.DecimalPlaces()
        _decBusinessModule = velvatix.Helper.Context.velvatixContext.DecimalPlaces_Business()
        _format = Nothing
        _emptyIsMax = Not emptyIsMin
        _format = Nothing
        _unit = String.Empty
        _initialized = True
        _float = Decimal.MinValue
        Me.Text = value
    End Sub

    ''' <summary>
    ''' When no format is set, it is lazily loaded from the context's finance amount format. Because
    ''' the field is shared, the loaded format applies to every instance.
    ''' </summary>
    Public Property FormatString() As String
        Get
            If _format Is Nothing Then
                _format = velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount()
            End If
            Return _format
        End Get
        Set(ByVal value As String)
            _format = value
        End Set
    End Property

    Public Property Text() As String
        ' This is the core information, provided by the decimal
        Get
            ' A sentinel matching the current mode renders as an empty string. Any other value is
            ' formatted with the shared format string.
            Return SmartFloat.FloatToString(Me.Float, Me.FormatString, Not _emptyIsMax)
        End Get
        Set(ByVal value As String)
            ' Blank text stores zero, not the empty sentinel, so the result is not IsEmpty and
            ' DBValue returns 0 instead of DBNull.
            If String.IsNullOrEmpty(value) Then
                Me.Float = Decimal.Zero
            Else
                value = value.Trim
                ' The trailing run of non-digits becomes the unit. For example, "12.5 t" stores
                ' unit "t" and value 12.5, and "5%" stores unit "%". Text without such a suffix
                ' leaves the previous unit in place.
                Dim unit As String = Regex.Match(value, "[^0-9]+$").Value ' regex '[^0-9]+$'
                If String.IsNullOrEmpty(unit) Then
                    Me.Float = StringToFloat(value, Not _emptyIsMax)
                Else
                    _unit = unit.Trim
                    Me.Float = StringToFloat(value.Replace(unit, String.Empty).Trim, Not _emptyIsMax)
                End If

            End If
        End Set
    End Property
    ''' <summary>
    ''' Uses a fixed grouped format with up to five fractional digits. Unlike Text, it applies
    ''' neither FormatString nor the empty check.
    ''' </summary>
    Public ReadOnly Property SignedText() As String
        Get
            Return String.Format("{0:#,###.#####}", Me.Float)
        End Get
    End Property


    ''' <summary>
    ''' Overwritten by the reset in every constructor, so it only lasts until the next SmartFloat is
    ''' created.
    ''' </summary>
    Public Shared Sub SetFormat(ByVal format As String)
        _format = format
    End Sub

    Public Shared Sub SetDec(ByVal dec As Integer)
        _dec = dec
    End Sub

    ''' <summary>
    ''' A struct never passed through a constructor reads as uninitialized here, so its first read
    ''' turns it into the MinValue sentinel. A default SmartFloat is therefore empty.
    ''' </summary>
    Public Property Float() As Decimal
        Get
            If Not _initialized Then
                _float = Decimal.MinValue
                _initialized = True
            End If
            Return _float
        End Get
        Set(ByVal value As Decimal)
            _float = value
            _initialized = True
        End Set
    End Property

    ''' <summary>
    ''' Pass with "ToString()"-function a format string to get the right output
    ''' </summary>
    ''' <returns></returns>
    Public Overrides Function ToString() As String
        Return Me.Text
    End Function

    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        ' Two empty values are equal even when one uses the MinValue sentinel and the other the
        ' MaxValue sentinel. Decimal and Double arguments compare against the raw value.
        If TypeOf obj Is SmartFloat Then
            Dim value As SmartFloat = DirectCast(obj, SmartFloat)
            If Me.IsEmpty AndAlso value.IsEmpty Then
                Return True
            Else
                Return Me.Float.Equals(value.Float)
            End If
        ElseIf TypeOf obj Is Decimal Then
            Return Me.Float.Equals(DirectCast(obj, Decimal))
        ElseIf TypeOf obj Is Double Then
            Return CDbl(Me.Float).Equals(DirectCast(obj, Double))
        ElseIf TypeOf obj Is String Then
            ' The leftmost match of an optional minus followed by digits, dots and commas is
            ' parsed. "12.5 t" compares as 12.5, but "t12" matches an empty string at position 0
            ' and compares as zero.
            Dim val As String = System.Text.RegularExpressions.Regex.Match(obj.ToString, "[\-]{0,1}[0-9,\.,\,]*").Value
            Return (Me.CompareTo(val) = 0)

        End If
        Return False
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return Me.Float.GetHashCode()
    End Function

    ''' <summary>
    ''' Returns a value which will save as DB-null
    ''' </summary>
    ''' <value></value>
    ''' <returns>
    ''' DBNull:         Empty
    ''' Decimal.Value:  Filled
    ''' </returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DBValue() As Object
        Get
            If Me.IsEmpty Then
                Return System.DBNull.Value
            Else
                Return Me.Float
            End If
        End Get
    End Property

    ''' <summary>
    ''' Like DBValue, but an empty value is written as 0 instead of DBNull.
    ''' </summary>
    Public ReadOnly Property DBZeroValue() As Object
        Get
            If Me.IsEmpty Then
                Return 0
            Else
                Return Me.Float
            End If
        End Get
    End Property
    ''' <summary>
    ''' Only the sentinel of this instance's own mode counts as empty. A MinValue-mode instance
    ''' holding Decimal.MaxValue is not empty.
    ''' </summary>
    Public ReadOnly Property IsEmpty() As Boolean
        Get
            If _emptyIsMax Then
                Return Me.Float.Equals(Decimal.MaxValue)
            Else
                Return Me.Float.Equals(Decimal.MinValue)
            End If
        End Get
    End Property
    Public ReadOnly Property EmptyIsMin() As Boolean
        Get
            Return Not _emptyIsMax
        End Get
    End Property

    ''' <summary>
    ''' Tries to parse the given parameter value to a valid decimal. Uses the common parse functionality
    ''' of StringToFloat.
    ''' </summary>
    ''' <param name="value">String to parse.</param>
    ''' <returns>SmartFloat-object with the correctly or emptily parsed value.</returns>
    ''' <remarks>It could also return an emtpy and uninitialized SmartFloat, if the value could not be
    ''' parsed successfully!</remarks>
    Public Shared Function Parse(ByVal value As String) As SmartFloat
        Return New SmartFloat(value)
    End Function

    ''' <summary>
    ''' Tries to parse the given parameter value to a valid decimal. Uses the common parse functionality
    ''' of StringToFloat.
    ''' </summary>
    ''' <param name="value">String to parse.</param>
    ''' <returns>SmartFloat-object with the correctly or emptily parsed value.</returns>
    ''' <remarks>It could also return an emtpy and uninitialized SmartFloat, if the value could not be
    ''' parsed successfully!</remarks>
    Public Shared Function Parse(ByVal value As String, ByVal emptyIsMin As Boolean) As SmartFloat
        Return New SmartFloat(value, emptyIsMin)
    End Function

    ''' <summary>
    ''' Converts a string-value to a decimal-value.
    ''' Returns decimal.Zero if parsing or evaluating failed.
    ''' </summary>
    Public Shared Function StringToFloat(ByVal value As String) As Decimal
        Return StringToFloat(value, True)
    End Function

    ''' <summary>
    ''' Converts a string-value to a decimal-value.
    ''' Returns decimal.Zero if parsing or evaluating failed.
    ''' </summary>
    ''' <remarks>new version, which can imports regular decimal-values, than thoose
    ''' with context-decimal-place, for importing *###,##### etc... values, that contains
    ''' more than context-decimal-place. Is important to derrive the import-value, to determine
    ''' the amount of fraction of decimals (##.##%)</remarks>
    Public Shared Function StringToFloat(ByVal value As String, ByVal emptyIsMin As Boolean) As Decimal
        Dim dValue As Decimal
        Try
            ' An ordinary decimal in the current culture is returned at full precision, without
            ' rounding to the context's decimal places.
            If Decimal.TryParse(value, dValue) Then ' check, if value can be parsed as normal decimal-value (use regional settings)
                Return dValue  ' return this parsed decimal-value 1:1, without the level of context-decimals...
            End If
            ' A null value fails TryParse and then throws on Trim, and that exception is wrapped
            ' into the ArgumentException below.
            If String.IsNullOrEmpty(value.Trim()) Then
                Return Decimal.Zero
            End If
            ' A lone dash, comma, dot or whitespace character yields zero.
            If value.MatchesRegExp("^[-,\.,\s]$", True) Then Return Decimal.Zero
            Dim val As Double = 0
            ' Double parsing accepts exponent forms that Decimal.TryParse rejects by default.
            ' "1E3" gives 1000, while "1E30" overflows CDec and ends as an ArgumentException.
            If Not Double.TryParse(value, val) Then 'Für Konvertierung von double-Wert als string
                ' use evaluator to calculate the value first
                Dim evaluator As New Evaluator(eParserSyntax.Vb, False)
                If Decimal.TryParse(CStr(evaluator.Parse(value).Value), dValue) Then ' handle Evaluator-Error: Bug #4196
                    Return dValue
                End If
            Else
                Return CDec(val)
            End If

        Catch ex As ArgumentException
            ' ArgumentExceptions propagate unchanged. Every other failure is logged with the input
            ' and replaced by an ArgumentException carrying the localized number error.
            Throw
        Catch ex As Exception
            TextLogger.Log("Parse text '{0}' to float failed.", value)

            Throw New ArgumentException(SatResourceProxy.ResStr("ERRORNUMBER"))
        End Try

        ' Reached only when the evaluator's result cannot be read as Decimal, so unparseable but
        ' non-throwing input becomes zero.
        Return Decimal.Zero
    End Function

    Public Shared Function FloatToString(ByVal value As Decimal, ByVal formatString As String) As String
        Return SmartFloat.FloatToString(value, formatString, True)
    End Function

    ''' <summary>
    ''' Formats a float-value to a string whith the given format-string or returns
    ''' any other else out of value.
    ''' </summary>
    Public Shared Function FloatToString(ByVal value As Decimal, ByVal formatString As String, ByVal emptyIsMin As Boolean) As String
        ' Only the sentinel of the given mode renders blank. In MinValue mode, Decimal.MaxValue is
        ' formatted as a number.
        If emptyIsMin AndAlso value = Decimal.MinValue Then Return String.Empty
        If Not emptyIsMin AndAlso value = Decimal.MaxValue Then Return String.Empty
        ' The value is formatted as a Double, so digits beyond Double precision are lost. Adding
        ' 0.0 turns a negative zero into positive zero. For example, 1234.5 with "#,##0.00" gives
        ' "1,234.50" in an English culture.
        Return String.Format("{0:" + formatString + "}", Convert.ToDouble(value) + 0.0)
    End Function

    ''' <summary>
    ''' Compares two values together. If both values are empty (min or max, doesn't matter),
    ''' then it returns always 0. (So it is expected that empty values are equal!)
    ''' </summary>
    Public Function CompareTo(ByVal value As SmartFloat) As Integer
        ' Both empty gives 0 regardless of sentinel. Otherwise the raw values are compared, so
        ' empty MinValue entries sort before all numbers and empty MaxValue entries sort after
        ' them.
        If Me.IsEmpty AndAlso value.IsEmpty Then
            Return 0
        Else
            Return _float.CompareTo(value.Float)
        End If
    End Function

    ''' <summary>
    ''' Explicit IComparable implementation. Any argument that is not a SmartFloat, including
    ''' Nothing, throws an ArgumentException with a localized message.
    ''' </summary>
    Private Function CompareTo1(ByVal value As Object) As Integer Implements IComparable.CompareTo
        If TypeOf value Is SmartFloat Then
            Return Me.CompareTo(DirectCast(value, SmartFloat))
        Else
            Throw New ArgumentException(SatResourceProxy.ResStr("ERRORCOMPARE"))
        End If
    End Function

    ''' <summary>
    ''' The string is parsed with StringToFloat, so blank text compares as zero, and unparseable
    ''' text throws an ArgumentException or compares as zero.
    ''' </summary>
    Public Function CompareTo(ByVal value As String) As Integer
        Return Me.Float.CompareTo(SmartFloat.StringToFloat(value, Not _emptyIsMax))
    End Function
    Public Function CompareTo(ByVal value As Decimal) As Integer
        Return Me.Float.CompareTo(value)
    End Function

    ''' <summary>
    ''' Neither Add nor Subtract changes this instance. When empty, the sentinel itself is returned,
    ''' so arithmetic on an empty value stays empty.
    ''' </summary>
    Public Function Add(ByVal value As Decimal) As Decimal
        If Me.IsEmpty Then
            Return Me.Float
        Else
            Return Decimal.Add(Me.Float, value)
        End If
    End Function

    Public Function Subtract(ByVal value As Decimal) As Decimal
        If Me.IsEmpty Then
            Return Me.Float
        Else
            Return Decimal.Subtract(Me.Float, value)
        End If
    End Function

    Public Shared Operator =(ByVal obj1 As SmartFloat, ByVal obj2 As SmartFloat) As Boolean
        Return obj1.Equals(obj2)
    End Operator
    Public Shared Operator <>(ByVal obj1 As SmartFloat, ByVal obj2 As SmartFloat) As Boolean
        Return Not obj1.Equals(obj2)
    End Operator

    Public Shared Operator =(ByVal obj1 As SmartFloat, ByVal obj2 As Decimal) As Boolean
        Return obj1.Equals(obj2)
    End Operator

    Public Shared Operator <>(ByVal obj1 As SmartFloat, ByVal obj2 As Decimal) As Boolean
        Return Not obj1.Equals(obj2)
    End Operator

    Public Shared Operator =(ByVal obj1 As SmartFloat, ByVal obj2 As String) As Boolean
        Return obj1.Equals(obj2)
    End Operator

    Public Shared Operator <>(ByVal obj1 As SmartFloat, ByVal obj2 As String) As Boolean
        Return Not obj1.Equals(obj2)
    End Operator

    ''' <summary>
    ''' The result keeps start's empty mode, so an empty start plus 5 is still empty rather than 5.
    ''' </summary>
    Public Shared Operator +(ByVal start As SmartFloat, ByVal span As Decimal) As SmartFloat
        Return New SmartFloat(start.Add(span), start.EmptyIsMin)
    End Operator

    Public Shared Operator -(ByVal start As SmartFloat, ByVal span As Decimal) As SmartFloat
        Return New SmartFloat(start.Subtract(span), start.EmptyIsMin)
    End Operator

    ''' <summary>
    ''' Returns a plain Decimal. An empty start returns its sentinel instead of a difference.
    ''' </summary>
    Public Shared Operator -(ByVal start As SmartFloat, ByVal finish As SmartFloat) As Decimal
        Return start.Subtract(finish.Float)
    End Operator

    Public Shared Operator >(ByVal obj1 As SmartFloat, ByVal obj2 As SmartFloat) As Boolean
        Return obj1.CompareTo(obj2) > 0
    End Operator

    Public Shared Operator <(ByVal obj1 As SmartFloat, ByVal obj2 As SmartFloat) As Boolean
        Return obj1.CompareTo(obj2) < 0
    End Operator

    Public Shared Operator >(ByVal obj1 As SmartFloat, ByVal obj2 As Decimal) As Boolean
        Return obj1.CompareTo(obj2) > 0
    End Operator
    Public Shared Operator <(ByVal obj1 As SmartFloat, ByVal obj2 As Decimal) As Boolean
        Return obj1.CompareTo(obj2) < 0
    End Operator

    Public Shared Operator >(ByVal obj1 As SmartFloat, ByVal obj2 As String) As Boolean
        Return obj1.CompareTo(obj2) > 0
    End Operator
    Public Shared Operator <(ByVal obj1 As SmartFloat, ByVal obj2 As String) As Boolean
        Return obj1.CompareTo(obj2) < 0
    End Operator

    Public Shared Operator >=(ByVal obj1 As SmartFloat, ByVal obj2 As SmartFloat) As Boolean
        Return obj1.CompareTo(obj2) >= 0
    End Operator
    Public Shared Operator <=(ByVal obj1 As SmartFloat, ByVal obj2 As SmartFloat) As Boolean
        Return obj1.CompareTo(obj2) <= 0
    End Operator

    Public Shared Operator >=(ByVal obj1 As SmartFloat, ByVal obj2 As Decimal) As Boolean
        Return obj1.CompareTo(obj2) >= 0
    End Operator
    Public Shared Operator <=(ByVal obj1 As SmartFloat, ByVal obj2 As Decimal) As Boolean
        Return obj1.CompareTo(obj2) <= 0
    End Operator

    Public Shared Operator >=(ByVal obj1 As SmartFloat, ByVal obj2 As String) As Boolean
        Return obj1.CompareTo(obj2) >= 0
    End Operator
    Public Shared Operator <=(ByVal obj1 As SmartFloat, ByVal obj2 As String) As Boolean
        Return obj1.CompareTo(obj2) <= 0
    End Operator

End Structure

#End Region
