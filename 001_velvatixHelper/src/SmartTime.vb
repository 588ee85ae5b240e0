' Holds a time of day as a Date, with parsed and computed values placed on 1900-01-01, and turns
' loosely typed strings into such times and back. An empty kind, MinHour or MaxHour, decides which
' Date means no time: Date.MinValue or 23:59:59. Constructors and the Text setter send strings
' through StringToTime, while Text, ToString and DBValue go back through TimeToString, which
' prints the empty marker as an empty string. Equality, ordering and the operators work on the
' stored Date, except that two empty SmartTime values compare equal whatever their kinds. Adding
' or subtracting a TimeSpan wraps the result back into the same day.
Option Explicit On

Imports System.Text.RegularExpressions

'''<summary>
''' SmartDate analogy for smart reading time from string. 
'''<para> Uses another base date=1900-01-01 </para>
'''</summary>
'''<remarks>
''' Used in tables and other grids... 
''' You can parse data from datarow string as SmartTime.Parse(dr("col1"))
'''</remarks>
<Serializable()> _
Public Structure SmartTime : Implements IComparable

    ''' <summary>
    ''' The stored time; read it through the Date property, which replaces a never-set field with
    ''' the minimum-empty date on first read.
    ''' </summary>
    Dim mDate As Date
    ''' <summary>
    ''' Chooses which marker means empty; the zero value of a new structure is MinHour.
    ''' </summary>
    Dim mEmptyValue As EmptyValue
    Dim mFormat As String
    Dim mInitialized As Boolean
    ''' <summary>
    ''' Shared by all instances; an instance copies it into mFormat the first time its FormatString
    ''' is read, so SetDefaultFormatString only affects instances that have not read or set their
    ''' format yet.
    ''' </summary>
    Private Shared mDefaultFormat As String = "HH:mm"

    Private Shared Function Date_MinValue() As Date
        ' Nothing is returned, so the empty minimum is Date.MinValue and midnight, 1900-01-01
        ' 00:00, stays a real time that is stored as "000000".
        DateTime.Parse("1900-01-01 00:00:00")
    End Function


    ''' <summary>
    ''' The maximum-empty marker; under MaxHour a real 23:59:59 cannot be told from empty and prints
    ''' as an empty string.
    ''' </summary>
    Private Shared Function Date_MaxValue() As Date

        Return DateTime.Parse("1900-01-01 23:59:59")
    End Function

    ''' <summary>
    ''' Creates an empty time of the given kind: Date.MinValue for MinHour, 1900-01-01 23:59:59 for
    ''' MaxHour.
    ''' </summary>
    Public Sub New(ByVal emptyIsMin As Boolean)

        mEmptyValue = GetEmptyValue(emptyIsMin)
        SetEmptyDate(mEmptyValue)
    End Sub


    Public Sub New(ByVal emptyValue As EmptyValue)

        mEmptyValue = emptyValue
        SetEmptyDate(mEmptyValue)
    End Sub

    ''' <summary>
    ''' The Date is stored as given, date part included, so a value on another day formats normally
    ''' but never equals a parsed time of the same hour.
    ''' </summary>
    Public Sub New(ByVal value As Date)

        'empty time by default
        mEmptyValue = EmptyValue.MinHour
        Me.Date = value
    End Sub

    Public Sub New(ByVal value As Date, ByVal emptyIsMin As Boolean)

        mEmptyValue = GetEmptyValue(emptyIsMin)
        Me.Date = value
    End Sub


    Public Sub New(ByVal value As Date, ByVal emptyValue As EmptyValue)

        mEmptyValue = emptyValue
        Me.Date = value
    End Sub

    ''' <summary>
    ''' Parses through the Text setter, so StringToTime's rules apply; text that fails to parse
    ''' leaves Date.MinValue.
    ''' </summary>
    Public Sub New(ByVal value As String)

        'empty time by default
        mEmptyValue = EmptyValue.MinHour
        Text = value
        mInitialized = True
    End Sub

    Public Sub New(ByVal value As String, ByVal emptyIsMin As Boolean)

        mEmptyValue = GetEmptyValue(emptyIsMin)
        Text = value
        mInitialized = True
    End Sub

    Public Sub New(ByVal value As String, ByVal emptyValue As EmptyValue)

        mEmptyValue = emptyValue
        Text = value
        mInitialized = True
    End Sub

    Private Shared Function GetEmptyValue(ByVal emptyIsMin As Boolean) As EmptyValue

        If emptyIsMin Then
            Return EmptyValue.MinHour
        Else
            Return EmptyValue.MaxHour
        End If
    End Function

    Private Sub SetEmptyDate(ByVal emptyValue As EmptyValue)

        If emptyValue = EmptyValue.MinHour Then
            Me.Date = Date.MinValue
        Else
            Me.Date = Date_MaxValue()
        End If
    End Sub

    Enum EmptyValue
        MinHour = 0
        MaxHour = 1
    End Enum

    Public Shared Sub SetDefaultFormatString(ByVal formatString As String)

        mDefaultFormat = formatString
    End Sub

    Public Property FormatString() As String
        Get

            ' Falls back to the shared default on first read and keeps it; with no format set,
            ' 14:05 shows as "14:05" under HH:mm.
            If mFormat Is Nothing Then mFormat = mDefaultFormat
            Return mFormat
        End Get
        Set(ByVal Value As String)

            mFormat = Value
        End Set
    End Property

    Public Property Text() As String
        Get

            ' Empty values read back as an empty string, so feeding Text back into the setter
            ' restores both empty and real times of the same kind, apart from parts the format
            ' drops, such as seconds.
            Return TimeToString(Me.Date, FormatString, mEmptyValue)
        End Get
        Set(ByVal value As String)

            Me.Date = StringToTime(value, mEmptyValue)
        End Set
    End Property

    Public Property [Date]() As Date
        Get

            ' Lazy default for an instance whose Date was never assigned, such as New SmartTime()
            ' or an array element; the result is the minimum-empty marker.
            If Not mInitialized Then
                mDate = Date_MinValue()
                mInitialized = True
            End If
            Return mDate
        End Get
        Set(ByVal value As Date)

            mDate = value
            mInitialized = True
        End Set
    End Property

    Public Overrides Function ToString() As String

        Return Text
    End Function

    Public Overloads Function ToString(ByVal format As String) As String

        Return TimeToString(Me.Date, format, mEmptyValue)
    End Function

    Public Overrides Function Equals(ByVal obj As Object) As Boolean

        Dim other As SmartTime
        Dim otherDate As DateTime
        If obj Is Nothing Then
            Return False
        ElseIf TypeOf obj Is SmartTime Then
            other = CType(obj, SmartTime)
            ' Two empty values are equal even when their kinds differ, e.g. a MinHour empty
            ' (Date.MinValue) equals a MaxHour empty (23:59:59).
            If (Me.IsEmpty AndAlso other.IsEmpty) Then
                Return True
            End If
            otherDate = Me.Date
            Return otherDate.Equals(other.Date)
        ElseIf TypeOf obj Is DateTime Then
            ' A Date is compared raw, date part included, with no empty rule.
            otherDate = Me.Date
            Return otherDate.Equals(CType(obj, DateTime))
        ElseIf TypeOf obj Is String Then
            ' The string is parsed with this instance's empty kind, so an empty MinHour value
            ' equals "", "0" or "-".
            Return Me.CompareTo(CStr(obj)) = 0
        Else
            Return False
        End If
    End Function

    Public Overrides Function GetHashCode() As Integer

        Return Me.Date.GetHashCode()
    End Function

    ''' <summary>
    ''' Empty is stored as an empty string and any other time as six digits, e.g. 09:05:30 becomes
    ''' "090530", which the four-to-six-digit branch of StringToTime reads back.
    ''' </summary>
    Public ReadOnly Property DBValue() As Object
        Get

            If Me.IsEmpty Then
                Return String.Empty
            Else
                Return Me.ToString("HHmmss")
            End If
        End Get
    End Property

    ''' <summary>
    ''' Checks the whole Date against this instance's own marker only, so a MaxHour instance holding
    ''' Date.MinValue is not empty.
    ''' </summary>
    Public ReadOnly Property IsEmpty() As Boolean
        Get

            If mEmptyValue = EmptyValue.MinHour Then
                Return Me.Date.Equals(Date_MinValue)
            Else
                Return Me.Date.Equals(Date_MaxValue)
            End If
        End Get
    End Property

    Public ReadOnly Property EmptyIsMin() As Boolean
        Get

            Return mEmptyValue = EmptyValue.MinHour
        End Get
    End Property

    Public Shared Function Parse(ByVal value As String) As SmartTime

        Return New SmartTime(value)
    End Function

    Public Shared Function Parse(ByVal value As String, ByVal emptyIsMin As Boolean) As SmartTime

        Return New SmartTime(value, emptyIsMin)
    End Function

    Public Shared Function StringToTime(ByVal value As String) As Date

        Return StringToTime(value, EmptyValue.MinHour)
    End Function

    Public Shared Function StringToTime(ByVal value As String, ByVal emptyIsMin As Boolean) As Date

        Return StringToTime(value, GetEmptyValue(emptyIsMin))
    End Function

    ''' <summary>
    ''' Tries the patterns in a fixed order and returns the first match's time on 1900-01-01; where
    ''' a branch applies Mod, hours wrap at 24 and minutes and seconds at 60 instead of throwing.
    ''' </summary>
    Public Shared Function StringToTime(ByVal value As String, ByVal emptyValue As EmptyValue) As Date

        value = StrUtilities.Nz(value, String.Empty)
        Dim sysDefaultYear As Integer = 1900
        Dim sysDefaultMonth As Integer = 1
        Dim sysDefaultDay As Integer = 1
        Dim retHour As Integer = 0
        Dim retMinute As Integer = 0
        Dim retSeconds As Integer = 0

        ' уберем пробелы и приведем к верхнему
        value = value.Trim().ToUpper()

        Try
            ' Blank, "0" and "-" mean no time and give the marker of the requested kind; the test
            ' runs after trimming, so "  -  " counts too.
            If String.IsNullOrEmpty(value) OrElse value = "0" OrElse value = "-" Then

                If emptyValue = EmptyValue.MinHour Then
                    Return Date_MinValue()
                Else
                    Return Date_MaxValue()
                End If
            ElseIf (Regex.IsMatch(value, "^n$", RegexOptions.IgnoreCase)) Then
                ' Текущее время система
                Return New Date(sysDefaultYear, sysDefaultMonth, sysDefaultDay, Now.Hour, Now.Minute, Now.Second)
            ElseIf (Regex.IsMatch(value, "^\+[0-9]+$|^\+[0-9]+\:[0-9]+$", RegexOptions.IgnoreCase)) Then
                ' +<Часы>:<Мин>
                Dim retPlusHour As Integer = Regex.Match(value, "[^\:]+").Value.ToInteger()
                Dim retPlusMin As Integer = Regex.Match(value, "[^\:]+").NextMatch().Value.ToInteger()
                ' The first regex match keeps the leading "+", e.g. "+2" from "+2:30"; hours 2 and
                ' minutes 30 give 150 minutes added to now, and the day part is then dropped, so
                ' offsets past midnight wrap.
                Dim retPlusSum As Integer = retPlusMin + (retPlusHour * 60)
                Dim dtRet As Date = DateAdd(DateInterval.Minute, retPlusSum, Now)
                Return New Date(1900, 1, 1, dtRet.Hour, dtRet.Minute, dtRet.Second)
            ElseIf (Regex.IsMatch(value, "^\-[0-9]+$|^\-[0-9]+\:[0-9]+$", RegexOptions.IgnoreCase)) Then
                ' -<Часы>:<Мин>
                Dim diffHours As Integer = Regex.Match(value, "[^\:]+").Value.ToInteger()
                Dim diffMinutes As Integer = Regex.Match(value, "[^\:]+").NextMatch().Value.ToInteger()
                ' Abs removes whatever sign the hour part carries, since its match includes the
                ' leading "-", and the total is then negated, e.g. hours 1 and minutes 15 give -75
                ' minutes from now.
                Dim intRetMinus As Integer = (diffMinutes + (Math.Abs(diffHours) * 60)) * -1
                Dim dtRet As Date = DateAdd(DateInterval.Minute, intRetMinus, Now)
                Return New Date(1900, 1, 1, dtRet.Hour, dtRet.Minute, dtRet.Second)
            ElseIf (Regex.IsMatch(value, "^[1-9]$|^[0-2][0-9]$")) Then
                ' * <Часы>
                If (CType(value, Integer) < 24) Then
                    ' Covers one digit 1-9 and two digits 00-29, since "0" alone was caught above;
                    ' up to 23 is a whole hour, e.g. "7" or "07" gives 07:00.
                    Return New Date(sysDefaultYear, sysDefaultMonth, sysDefaultDay, CType(value, Integer) Mod 24, 0, 0)
                Else
                    ' 24 to 29 are read as an hour digit and a minute digit, e.g. "25" gives 02:05
                    ' and "29" gives 02:09.
                    retHour = Regex.Match(value, "^[0-9]").Value.ToInteger() Mod 24
                    retMinute = Regex.Match(value, "[0-9]$").Value.ToInteger() Mod 60
                    Return New Date(sysDefaultYear, sysDefaultMonth, sysDefaultDay, retHour, retMinute, 0)
                End If
            ElseIf (Regex.IsMatch(value, "^[0-9]{4,6}$")) Then

                'added support for HHmmss
                If value.Length = 5 Then value = "0" + value

                ' * <ЧасыМин>
                retHour = Regex.Match(value, "^[0-9]{2}").Value.ToInteger() Mod 24
                ' Lookbehinds take digits 3-4 as minutes and 5-6 as seconds, so the padded
                ' "093015" from "93015" reads 09:30:15, and "2575" gives hour 01, minute 15.
                retMinute = Regex.Match(value, "(?<=^[0-9]{2})[0-9]{2}").Value.ToInteger() Mod 60
                retSeconds = Regex.Match(value, "(?<=^[0-9]{4})[0-9]{2}").Value.ToInteger() Mod 60
                Return New Date(sysDefaultYear, sysDefaultMonth, sysDefaultDay, retHour, retMinute, retSeconds)
            ElseIf (Regex.IsMatch(value, "^[0-9]{1,2}[\-,\/,\.,\\,\:,\s][0-9]{1,2}[\-,\/,\.,\\,\:,\s][0-9]{1,2}$")) Then
                ' * <Часы> <Мин> <Sec>
                retHour = Regex.Match(value, "[0-9]+").Value.ToInteger() Mod 24
                ' The commas inside the separator class are literal, so a comma also separates,
                ' e.g. "9.5.7" or "9,5,7" gives 09:05:07.
                retMinute = Regex.Match(value, "[0-9]+").NextMatch().Value.ToInteger() Mod 60
                retSeconds = Regex.Match(value, "[0-9]+").NextMatch().NextMatch().Value.ToInteger() Mod 60
                Return New Date(sysDefaultYear, sysDefaultMonth, sysDefaultDay, retHour, retMinute, retSeconds)
            ElseIf (Regex.IsMatch(value, "^[0-9]{1,2}[\-,\/,\.,\\,\:,\s][0-9]{1,2}$")) Then
                ' * <Часы> <Мин>
                retHour = Regex.Match(value, "[0-9]+").Value.ToInteger() Mod 24
                retMinute = Regex.Match(value, "[0-9]+").NextMatch().Value.ToInteger() Mod 60
                ' retSeconds is still 0 here, e.g. "9:30" gives 09:30:00 and "12-75" gives
                ' 12:15:00.
                Return New Date(sysDefaultYear, sysDefaultMonth, sysDefaultDay, retHour, retMinute, retSeconds)
            Else
                ' Распарсим при помощи стандартной функции
                Dim dattmp As Date = DateTime.Parse(value)
                ' Anything else, such as "9:30 PM", goes to DateTime.Parse under the current
                ' culture and keeps only its time of day.
                Return New Date(sysDefaultYear, sysDefaultMonth, sysDefaultDay, dattmp.Hour, dattmp.Minute, dattmp.Second)
            End If
        Catch ex As Exception
            ' Any failure returns the minimum-empty marker whichever kind was requested, so under
            ' MaxHour the result is not empty.
            Return Date_MinValue()
        End Try
    End Function

    Public Shared Function TimeToString(ByVal value As Date, ByVal formatString As String) As String

        Return TimeToString(value, formatString, EmptyValue.MinHour)
    End Function

    Public Shared Function TimeToString(ByVal value As Date, ByVal formatString As String, ByVal emptyIsMin As Boolean) As String

        Return TimeToString(value, formatString, GetEmptyValue(emptyIsMin))
    End Function

    Public Shared Function TimeToString(ByVal value As Date, ByVal formatString As String, ByVal emptyValue As EmptyValue) As String

        If emptyValue = EmptyValue.MinHour Then
            ' Only the marker of the given kind prints as empty; any other Date, including
            ' Date.MinValue under MaxHour, goes through the format.
            If Date.Compare(value, Date_MinValue()) = 0 Then
                Return ""
            End If
        Else
            If Date.Compare(value, Date_MaxValue()) = 0 Then
                Return ""
            End If
        End If
        ' The format is spliced into a composite item, e.g. "HH:mm" gives "{0:HH:mm}" and 14:05
        ' prints "14:05".
        Return String.Format("{0:" & formatString & "}", value)
    End Function

    Public Overloads Function CompareTo(ByVal value As SmartTime) As Integer

        ' Empties compare equal; otherwise raw dates decide, so a MinHour empty sorts before real
        ' times and a MaxHour empty ties with a real 23:59:59.
        If Me.IsEmpty AndAlso value.IsEmpty Then
            Return 0
        Else
            Return Me.Date.CompareTo(value.Date)
        End If
    End Function

    Public Overloads Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo

        If TypeOf obj Is SmartTime Then
            Return CompareTo(CType(obj, SmartTime))
        Else
            ' Only SmartTime is accepted here; a Date, string or Nothing throws, although Equals
            ' and the typed overloads take Date and string.
            Throw New ArgumentException(SatResourceProxy.ResStr("ERRORCOMPARE"))
        End If
    End Function

    Public Overloads Function CompareTo(ByVal value As String) As Integer

        ' The string is parsed with this instance's empty kind, so "" compares equal exactly when
        ' this instance is empty.
        Return Me.Date.CompareTo(StringToTime(value, mEmptyValue))
    End Function

    Public Overloads Function CompareTo(ByVal value As Date) As Integer

        Return Me.Date.CompareTo(value)
    End Function

    Public Function Add(ByVal value As TimeSpan) As Date

        If Me.IsEmpty Then
            Return Me.Date
        Else
            ' The day part is dropped so results wrap within the day, e.g. 23:30 plus one hour
            ' gives 00:30 on 1900-01-01; an empty value comes back unchanged.
            Dim tmp As Date = Me.Date.Add(value)
            Return New Date(1900, 1, 1, tmp.Hour, tmp.Minute, tmp.Second)
        End If
    End Function

    Public Function Subtract(ByVal value As TimeSpan) As Date

        If Me.IsEmpty Then
            Return Me.Date
        Else
            ' e.g. 00:30 minus one hour lands on 1899-12-31 23:30 and is placed back on 1900-01-01
            ' at 23:30.
            Dim tmp As Date = Me.Date.Subtract(value)
            Return New Date(1900, 1, 1, tmp.Hour, tmp.Minute, tmp.Second)
        End If
    End Function

    Public Function Subtract(ByVal value As Date) As TimeSpan

        If Me.IsEmpty Then
            Return TimeSpan.Zero
        Else
            ' Not wrapped, so the span can be negative, or longer than a day when value has
            ' another date part.
            Return Me.Date.Subtract(value)
        End If
    End Function

    Public Shared Operator =(ByVal obj1 As SmartTime, ByVal obj2 As SmartTime) As Boolean

        Return obj1.Equals(obj2)
    End Operator

    Public Shared Operator <>(ByVal obj1 As SmartTime, ByVal obj2 As SmartTime) As Boolean

        Return Not obj1.Equals(obj2)
    End Operator

    Public Shared Operator =(ByVal obj1 As SmartTime, ByVal obj2 As Date) As Boolean

        Return obj1.Equals(obj2)
    End Operator

    Public Shared Operator <>(ByVal obj1 As SmartTime, ByVal obj2 As Date) As Boolean

        Return Not obj1.Equals(obj2)
    End Operator

    Public Shared Operator =(ByVal obj1 As SmartTime, ByVal obj2 As String) As Boolean

        Return obj1.Equals(obj2)
    End Operator

    Public Shared Operator <>(ByVal obj1 As SmartTime, ByVal obj2 As String) As Boolean

        Return Not obj1.Equals(obj2)
    End Operator

    Public Shared Operator +(ByVal start As SmartTime, ByVal span As TimeSpan) As SmartTime

        ' Keeps start's empty kind; under MaxHour a sum reaching 23:59:59, e.g. 23:59:58 plus one
        ' second, becomes empty.
        Return New SmartTime(start.Add(span), start.EmptyIsMin)
    End Operator

    Public Shared Operator -(ByVal start As SmartTime, ByVal span As TimeSpan) As SmartTime

        Return New SmartTime(start.Subtract(span), start.EmptyIsMin)
    End Operator

    Public Shared Operator -(ByVal start As SmartTime, ByVal finish As SmartTime) As TimeSpan

        ' Only start is checked for emptiness; finish's Date is used as stored.
        Return start.Subtract(finish.Date)
    End Operator

    Public Shared Operator >(ByVal obj1 As SmartTime, ByVal obj2 As SmartTime) As Boolean

        Return (obj1.CompareTo(obj2) > 0)
    End Operator

    Public Shared Operator <(ByVal obj1 As SmartTime, ByVal obj2 As SmartTime) As Boolean

        Return (obj1.CompareTo(obj2) < 0)
    End Operator

    Public Shared Operator >(ByVal obj1 As SmartTime, ByVal obj2 As Date) As Boolean

        Return (obj1.CompareTo(obj2) > 0)
    End Operator

    Public Shared Operator <(ByVal obj1 As SmartTime, ByVal obj2 As Date) As Boolean

        Return (obj1.CompareTo(obj2) < 0)
    End Operator

    Public Shared Operator >(ByVal obj1 As SmartTime, ByVal obj2 As String) As Boolean

        Return (obj1.CompareTo(obj2) > 0)
    End Operator

    Public Shared Operator <(ByVal obj1 As SmartTime, ByVal obj2 As String) As Boolean

        Return (obj1.CompareTo(obj2) < 0)
    End Operator

    Public Shared Operator >=(ByVal obj1 As SmartTime, ByVal obj2 As SmartTime) As Boolean

        Return (obj1.CompareTo(obj2) >= 0)
    End Operator

    Public Shared Operator <=(ByVal obj1 As SmartTime, ByVal obj2 As SmartTime) As Boolean

        Return (obj1.CompareTo(obj2) <= 0)
    End Operator

    Public Shared Operator >=(ByVal obj1 As SmartTime, ByVal obj2 As Date) As Boolean

        Return (obj1.CompareTo(obj2) >= 0)
    End Operator

    Public Shared Operator <=(ByVal obj1 As SmartTime, ByVal obj2 As Date) As Boolean

        Return (obj1.CompareTo(obj2) <= 0)
    End Operator

    Public Shared Operator >=(ByVal obj1 As SmartTime, ByVal obj2 As String) As Boolean

        Return (obj1.CompareTo(obj2) >= 0)
    End Operator

    Public Shared Operator <=(ByVal obj1 As SmartTime, ByVal obj2 As String) As Boolean

        Return (obj1.CompareTo(obj2) <= 0)
    End Operator

    ''' <summary>
    ''' "N" matches the one-letter input that StringToTime reads as the current time; Plus and Minus
    ''' echo its "+" and "-" offset forms.
    ''' </summary>
    Public Const NowSign As String = "N"
    Public Const Plus As String = "+h"
    Public Const Minus As String = "-h"

End Structure
