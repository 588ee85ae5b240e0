Imports System.Text.RegularExpressions
Imports velvatix.Helper.Context

''' <summary>
''' Implements a date data type that understands
''' a range of date entry string values it provides
''' flexible sorting behaviors and understands
''' how to deal with empty dates.
''' </summary>
<Serializable()> _
Public Structure SmartDate
  Implements IComparable

#Region " Constants "

  Public Enum EmptyValue
    MinDate
    MaxDate
  End Enum
  ''' <summary>
  ''' Define values for Masterdetail suche 
  ''' </summary>
  ''' <remarks></remarks>
  Public Const TodaySign As String = "T"
  Public Const Plus As String = "+"
  Public Const Minus As String = "-"
  Public Const FirstDayOfThisMonth As String = "FM"
  Public Const FirstDayOfThisYear As String = "FY"
  Public Const LastDayOfThisMonth As String = "LM"
  Public Const LastDayOfThisYear As String = "LY"
#End Region

#Region " Internal Declarations "

  ''' <summary>
  ''' This is shared by every instance that has no format of its own.
  ''' </summary>
  Private Shared mDefaultFormat As String = "yyyy-MM-dd"

  Private mDate As Date

  Private mEmptyValue As EmptyValue
  Private mFormat As String
  Private mInitialized As Boolean

#End Region

#Region " Properties and Methods "

  Public Sub New(ByVal emptyIsMin As Boolean)
    ' Create a new date, with either MinDate or MaxDate as its empty or unset value.
    mEmptyValue = GetEmptyValue(emptyIsMin)
    ' An unset date is stored as the sentinel for the chosen mode.
    SetEmptyDate(mEmptyValue)
  End Sub

  Public Sub New(ByVal emptyValue As EmptyValue)
    ' Create a new date, with either MinDate or MaxDate as its empty or unset value.
    mEmptyValue = emptyValue
    SetEmptyDate(mEmptyValue)
  End Sub

  Public Sub New(ByVal value As Date)
    ' Create a new date setting a specific date using a date value.
    ' Default being MinDate as its empty or unset value.
    mEmptyValue = EmptyValue.MinDate
    [Date] = value
  End Sub

  Public Sub New(ByVal value As Date, ByVal emptyIsMin As Boolean)
    ' Create a new date setting a specific date using a date value
    ' and provide either MinDate or MaxDate as its empty or unset value.
    mEmptyValue = GetEmptyValue(emptyIsMin)
    [Date] = value
  End Sub

  Public Sub New(ByVal value As Date, ByVal emptyValue As EmptyValue)
    ' Create a new date setting a specific date using a date value
    ' and provide either MinDate or MaxDate as its empty or unset value.
    mEmptyValue = emptyValue
    [Date] = value
  End Sub

  Public Sub New(ByVal value As String)
    ' Create a new date setting a specific date using a string value.
    ' Default being MinDate as its empty or unset value.
    mEmptyValue = EmptyValue.MinDate
    Text = value
    mInitialized = True
  End Sub

  Public Sub New(ByVal value As String, ByVal emptyIsMin As Boolean)
    ' Create a new date setting a specific date using a string value
    ' and provide either MinDate or MaxDate as its empty or unset value.
    mEmptyValue = GetEmptyValue(emptyIsMin)
    Text = value
    mInitialized = True
  End Sub

  Public Sub New(ByVal value As String, ByVal emptyValue As EmptyValue)
    ' Create a new date setting a specific date using a string value
    ' and provide either MinDate or MaxDate as its empty or unset value.
    mEmptyValue = emptyValue
    Text = value
    mInitialized = True
  End Sub

  Private Shared Function GetEmptyValue(ByVal emptyIsMin As Boolean) As EmptyValue
    If emptyIsMin Then
      Return EmptyValue.MinDate
    Else
      Return EmptyValue.MaxDate
    End If
  End Function

  Private Sub SetEmptyDate(ByVal emptyValue As EmptyValue)
    If emptyValue = EmptyValue.MinDate Then
      [Date] = System.DateTime.MinValue
    Else
      [Date] = System.DateTime.MaxValue
    End If
  End Sub

  Public Shared Sub SetDefaultFormatString(ByVal formatString As String)
    ' If invoked it changes the default format string used 
    ' for new instances and empty instances thereafter.
    mDefaultFormat = formatString
  End Sub

  Public Property FormatString() As String
    Get
      ' The first read copies the shared default into this instance. A later
      ' SetDefaultFormatString call does not change an instance that has already been read.
      If mFormat Is Nothing Then
        mFormat = mDefaultFormat
      End If
      Return mFormat
    End Get
    Set(ByVal value As String)
      ' Hard-Coded format used on a specific instance overriding default.
      mFormat = value
    End Set
  End Property

  Public Property Text() As String
    Get
      ' Apply current format to date value and return as string.
      Return DateToString([Date], FormatString, mEmptyValue)
    End Get
    Set(ByVal value As String)
      ' Parse date from string using current locale
      ' handing empty values as necessary.
      [Date] = StringToDate(value, mEmptyValue)
    End Set
  End Property

  Public Property [Date]() As DateTime
    Get
      ' A default-constructed instance has never been set, so it reads as MinValue, which is empty
      ' under the default MinDate mode.
      If Not mInitialized Then
        ' Set default MinDate value when not specified.
        mDate = System.DateTime.MinValue
        mInitialized = True
      End If
      Return mDate
    End Get
    Set(ByVal value As DateTime)
      mDate = value
      mInitialized = True
    End Set
  End Property

  Public Overrides Function ToString() As String
    ' Return value per current format conventions.
    Return Me.Text
  End Function

  Public Overloads Function ToString(ByVal format As String) As String
    ' Accept format to return value per custom date format.
    Return DateToString([Date], format, mEmptyValue)
  End Function

  Public Overrides Function Equals(ByVal obj As Object) As Boolean
    ' Handle equality comparisons with Nothing, SmartDate, Date
    ' and String. Anything else is not equal.
    If obj Is Nothing Then
      Return False
    ElseIf TypeOf (obj) Is SmartDate Then
      With CType(obj, SmartDate)
        ' Two empty values are equal even if one uses MinDate and the other MaxDate, because their
        ' stored dates are not compared.
        If IsEmpty AndAlso .IsEmpty Then
          ' Don't compare values when both are Empty.
          Return True
        Else
          ' Compare actual date values.
          Return [Date].Equals(.Date)
        End If
      End With
    ElseIf TypeOf (obj) Is Date Then
      ' Compare actual date values.
      Return [Date].Equals(CDate(obj))
    ElseIf TypeOf (obj) Is String Then
      ' Party like it's 1979 to compare
      ' string representations of the date.
      Return Me.CompareTo(CStr(obj)) = 0
    Else
      Return False
    End If
  End Function

  Public Overrides Function GetHashCode() As Integer
    Return [Date].GetHashCode
  End Function

  Public ReadOnly Property DBValue() As Object
    Get
      ' Format as yyyyMMdd for SQL comparability
      ' when being saved and use empty string if Empty.
      If IsEmpty Then
        ' An empty value is stored as an empty string, otherwise as an eight-digit yyyyMMdd
        ' string, for example "20240115".
        Return String.Empty
      Else
        Return Me.ToString("yyyyMMdd")
      End If
    End Get
  End Property

  Public ReadOnly Property DBValueInt() As Object
    Get
      ' Format as yyyyMMdd for SQL comparability
      ' when being saved and use zero if Empty.
      If IsEmpty Then
        ' An empty value gives the integer 0, otherwise the same yyyyMMdd string.
        Return 0
      Else
        Return Me.ToString("yyyyMMdd")
      End If
    End Get
  End Property


  Public ReadOnly Property DBValueTime() As Object
    Get
      If IsEmpty Then
        ' An empty value gives DBNull, otherwise the full DateTime including any time part.
        Return DBNull.Value
      Else
        Return mDate
      End If
    End Get
  End Property

  Public ReadOnly Property IsEmpty() As Boolean
    Get
      ' Emptiness means equality with the sentinel for this instance's mode. The other extreme
      ' counts as a real date.
      If mEmptyValue = EmptyValue.MinDate Then
        Return [Date].Equals(System.DateTime.MinValue)
      Else
        Return [Date].Equals(System.DateTime.MaxValue)
      End If
    End Get
  End Property

  Public ReadOnly Property EmptyIsMin() As Boolean
    Get
      Return (mEmptyValue = EmptyValue.MinDate)
    End Get
  End Property

  Public Shared Function Parse(ByVal value As String) As SmartDate
    Return New SmartDate(value)
  End Function

  Public Shared Function Parse(ByVal value As String, ByVal emptyIsMin As Boolean) As SmartDate
    Return New SmartDate(value, emptyIsMin)
  End Function

  Public Shared Function StringToDate(ByVal value As String) As Date
    Return StringToDate(value, EmptyValue.MinDate)
  End Function

  Public Shared Function StringToDate(ByVal value As String, ByVal emptyIsMin As Boolean) As Date
    Return StringToDate(value, GetEmptyValue(emptyIsMin))
  End Function

  ''' <summary>
  '''  Resolve a string value into a date per current locale.
  ''' </summary>
  ''' <param name="value">Text value</param>
  ''' <param name="emptyValue">Empty date value mode</param>
  ''' <returns>Text resolved as a date value</returns>
  ''' <remarks></remarks>
  Public Shared Function StringToDate(ByVal value As String, ByVal emptyValue As EmptyValue) As Date
    ' Nothing is treated as an empty string.
    value = StrUtilities.Nz(value, String.Empty)

    Dim thatDay As Integer
    Dim thatMonth As Integer
    Dim thatYear As Integer

    ' For a range such as "2024-01-01..2024-12-31", only the text before ".." is kept, and any "<"
    ' characters are left out, so the range start is parsed.
    If value.MatchesRegExp("\.\.", True) Then
      ' This is a new Sieve Date-Range
      value = Regex.Match(value, "[^\<]+(?=\.\.)").Value
    End If ' End sieve date-range

    ' Assign default values from current set.
    thatYear = Today.Year
    thatMonth = Today.Month
    thatDay = Today.Day

    ' Support [+|-]n, T, D. M and Y values to resolve date input.
    value = value.Trim().ToUpper()
    Try
      ' A lone "0" or "-" counts as empty, like blank text, and is checked before the shortcut
      ' cases.
      If String.IsNullOrEmpty(value) OrElse value = "0" OrElse value = "-" Then
        ' Handle empty strings based on specified mode.
        If emptyValue = EmptyValue.MinDate Then
          Return System.DateTime.MinValue
        Else
          Return System.DateTime.MaxValue
        End If
      End If

      Select Case value
        ' Support date-math shortcuts.
        Case "T"
          Return Today
        Case "+"
          ' Tomorrow.
          Return DateAdd(DateInterval.Day, 1, Today)
        Case "-"
          ' Yesterday.
          Return DateAdd(DateInterval.Day, -1, Today)
        Case SmartDate.FirstDayOfThisMonth
          Return DateSerial(thatYear, thatMonth, 1)
        Case SmartDate.FirstDayOfThisYear
          Return DateSerial(thatYear, 1, 1)
        Case SmartDate.LastDayOfThisMonth
          ' The last day is the day before the first of the next month. In December, month 13
          ' rolls into January of the next year, so the result is December 31. For February 2024
          ' it gives the 29th.
          Return DateAdd(DateInterval.Day, -1, DateSerial(thatYear, thatMonth + 1, 1))
        Case SmartDate.LastDayOfThisYear
          Return DateAdd(DateInterval.Day, -1, DateSerial(thatYear + 1, 1, 1))
        Case Else
          ' A bare 1 to 39 is a day in the current month. DateSerial rolls an overflowing day
          ' forward, so "35" in a 30-day month gives the 5th of the next month.
          If Regex.IsMatch(value, "^[1-9]$|^[1-3][0-9]$") Then
            Return DateSerial(thatYear, thatMonth, CInt(value))
          End If
          ' Compact numbers of six to eight digits are padded to eight and split as yyyyMMdd. For
          ' example "20240115" gives 2024-01-15, and "240115" becomes "00240115", giving year 24,
          ' month 1, day 15. A two-digit year is left to DateSerial's own century rule.
          If Regex.IsMatch(value, "^[0-9]{2,4}[0-1][0-9][0-3][0-9]$") Then
            ' It may actually be a date without a slash?
            value = String.Format("{0:00000000}", Val(value))
            ' Convert string to its actual integer value.
            thatYear = Val(StrUtilities.Nz(Regex.Match(value, "^[0-9]{0,4}").Value, 0))
            thatMonth = Val(StrUtilities.Nz(Regex.Match(value, "(?<=^[0-9]{4})[0-9]{0,2}").Value, 0))
            thatDay = Val(StrUtilities.Nz(Regex.Match(value, "(?<=^[0-9]{6})[0-9]{0,2}").Value, 0))
            Return DateSerial(thatYear, thatMonth, thatDay)
          End If
          ' Year first with any one of "-", "/", ".", "\", whitespace or "," between the parts.
          ' The comma is also in the bracket sets.
          If Regex.IsMatch(value, "^[0-9]{4}[\-,\/,\.,\\,\s][0-1]{0,1}[0-9][\-,\/,\.,\\,\s][0-3]{0,1}[0-9]$") Then
            ' It may actually be a date with different spliter? Like \,. or -?
            thatYear = Val(Regex.Match(value, "[0-9]+").Value)
            thatMonth = Val(Regex.Match(value, "[0-9]+").NextMatch.Value)
            thatDay = Val(Regex.Match(value, "[0-9]+").NextMatch.NextMatch.Value)
            Return DateSerial(thatYear, thatMonth, thatDay)
          End If
          ' A signed whole number is a day offset from today. "+7" is a week ahead and "-2" is two
          ' days back.
          If Regex.IsMatch(value, "^[\+,\-][0-9]+$") Then ' Add support for number entry - example of "-1" equals "Yesterday" and "-2" is two days before today.
            Return Today.AddDays(CInt(value))
          End If

          ' Check for string based masks.
          If value.MatchesRegExp("JAN|FEB|MAR|APR|MAY|JUN|JUL|AUG|SEP|OCT|NOV|DEC", True) Then
            Dim dt As Date
            If Date.TryParse(value, dt) Then Return dt
          ElseIf value.MatchesRegExp("^[0-9]{1,3}[\/\-\.][0-9]{4}$", True) Then
            ' Handling for short-hand date formats (m/yyyy).
            thatMonth = Regex.Match(value, "[0-9]+").Value.ToInteger
            thatYear = Regex.Match(value, "[0-9]+").NextMatch.Value.ToInteger
            Return DateSerial(thatYear, thatMonth, 1)
          ElseIf value.MatchesRegExp("^[0-9]{4}[\/\-\.][0-9]{1,3}$", True) Then
            ' Handling for short-hand date formats (yyyy/m).
            thatYear = Regex.Match(value, "[0-9]+").Value.ToInteger
            thatMonth = Regex.Match(value, "[0-9]+").NextMatch.Value.ToInteger
            Return DateSerial(thatYear, thatMonth, 1)
          End If

          ' The last fallback depends on the configured date format. Missing trailing parts
          ' default to the current year, or in the default branch to the current month and year.
          ' For example "15.3" gives March 15 of this year.
          Select Case velvatixContext.FormatStr_Date()
            Case "MM/dd/yyyy"
              thatMonth = Regex.Match(value, "[0-9]+").ToString()
              thatDay = Regex.Match(value, "[0-9]+").NextMatch.ToString()
              thatYear = StrUtilities.Nz(Regex.Match(value, "[0-9]+").NextMatch.NextMatch.Value, Today.Year)
              Return DateSerial(thatYear, thatMonth, thatDay)
            Case "yyyy/MM/dd"
              thatYear = Regex.Match(value, "[0-9]+").Value.ToInteger
              thatMonth = Regex.Match(value, "[0-9]+").NextMatch.Value.ToInteger
              thatDay = Regex.Match(value, "[0-9]+").NextMatch.NextMatch.Value.ToInteger
              Return DateSerial(thatYear, thatMonth, thatDay)
            Case Else
              '"dd/mm/yyyy" Default format in some cases
              thatDay = Regex.Match(value, "[0-9]+").Value.ToInteger
              thatMonth = StrUtilities.Nz(Regex.Match(value, "[0-9]+").NextMatch.Value, Today.Month)
              thatYear = StrUtilities.Nz(Regex.Match(value, "[0-9]+").NextMatch.NextMatch.Value, Today.Year)
              Return DateSerial(thatYear, thatMonth, thatDay)
          End Select
      End Select
    Catch ex As Exception
      If emptyValue = EmptyValue.MinDate Then
        Return System.DateTime.MinValue
      Else
        Return System.DateTime.MaxValue
      End If
    End Try
  End Function

  Public Shared Function DateToString(ByVal value As Date, ByVal formatString As String) As String
    Return DateToString(value, formatString, EmptyValue.MinDate)
  End Function

  Public Shared Function DateToString(ByVal value As Date, ByVal formatString As String, ByVal emptyIsMin As Boolean) As String
    Return DateToString(value, formatString, GetEmptyValue(emptyIsMin))
  End Function

  Public Shared Function DateToString(ByVal value As Date, ByVal formatString As String, ByVal emptyValue As EmptyValue) As String
    ' Handle values representing "no date" 
    ' as determined by invariant MinDate/Max.
    If emptyValue = EmptyValue.MinDate Then
      If System.DateTime.Compare(value, System.DateTime.MinValue) = 0 Then
        Return ""
      End If
    Else
      If System.DateTime.Compare(value, System.DateTime.MaxValue) = 0 Then
        Return ""
      End If
    End If
    ' So the Date is not empty, apply the specified format code to it.
    ' Turn any lowercase m masks into uppercase 
    ' to avoid minute/month confusion in format
    Return String.Format("{0:" & formatString.Replace("m", "M").Replace("\p", "M") & "}", value)
  End Function

  Public Function CompareTo(ByVal value As SmartDate) As Integer
    ' Handle comparision if the other value is a SmartDate.
    If Me.IsEmpty AndAlso value.IsEmpty Then
      ' Neither instance have values, short-circuit comparision.
      Return 0
    Else
      ' One or both of the instances has a value, use their values.
      Return [Date].CompareTo(value.Date)
    End If
  End Function

  Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
    ' Handle comparision if the other value is a SmartDate.
    If TypeOf (obj) Is SmartDate Then
      Return CompareTo(CType(obj, SmartDate))
    Else
      ' Unsupported type of comparision.
      Throw New ArgumentException(SatResourceProxy.ResStr("ERRORCOMPARE"))
    End If
  End Function

  Public Function CompareTo(ByVal value As String) As Integer
    ' Handle comparision if the other value is a String.
    Return [Date].CompareTo(StringToDate(value, mEmptyValue))
  End Function

  Public Function CompareTo(ByVal value As Date) As Integer
    ' Handle comparision if the other value is a Date.
    Return [Date].CompareTo(value)
  End Function

  Public Function Add(ByVal value As TimeSpan) As Date
    ' Return a date easily from adding.
    If Me.IsEmpty Then
      Return [Date]
    Else
      Return [Date].Add(value)
    End If
  End Function ' Add

  Public Function Subtract(ByVal value As TimeSpan) As Date
    ' Return a date easily from subtracting a time span.
    If Me.IsEmpty Then
      Return [Date]
    Else
      Return [Date].Subtract(value)
    End If
  End Function

  Public Function Subtract(ByVal value As Date) As TimeSpan
    ' Return a TimeSpan value representing the difference between to two values.
    If Me.IsEmpty Then
      Return System.TimeSpan.Zero
    Else
      Return [Date].Subtract(value)
    End If
  End Function

#End Region

#Region " Operators "

  Public Shared Operator =(ByVal obj1 As SmartDate, ByVal obj2 As SmartDate) As Boolean
    ' Defer to Equals override for equality comparison.
    Return obj1.Equals(obj2)
  End Operator

  Public Shared Operator <>(ByVal obj1 As SmartDate, ByVal obj2 As SmartDate) As Boolean
    ' Defer to Equals override for equality comparison.
    Return Not obj1.Equals(obj2)
  End Operator

  Public Shared Operator =(ByVal obj1 As SmartDate, ByVal obj2 As Date) As Boolean
    ' Defer to Equals override for equality comparison.
    Return obj1.Equals(obj2)
  End Operator

  Public Shared Operator <>(ByVal obj1 As SmartDate, ByVal obj2 As Date) As Boolean
    ' Defer to Equals override for equality comparison.
    Return Not obj1.Equals(obj2)
  End Operator

  Public Shared Operator =(ByVal obj1 As SmartDate, ByVal obj2 As String) As Boolean
    ' Defer to Equals override for equality comparison.
    Return obj1.Equals(obj2)
  End Operator

  Public Shared Operator <>(ByVal obj1 As SmartDate, ByVal obj2 As String) As Boolean
    ' Defer to Equals override for equality comparison.
    Return Not obj1.Equals(obj2)
  End Operator

  Public Shared Operator +(ByVal start As SmartDate, ByVal span As TimeSpan) As SmartDate
    ' Operator narrows the Type to TimeSpan with a DateTime 
    ' response so we're effectively adding the values here.
    Return New SmartDate(start.Add(span), start.EmptyIsMin)
  End Operator

  Public Shared Operator -(ByVal start As SmartDate, ByVal span As TimeSpan) As SmartDate
    ' Operator narrows the Type to TimeSpan with a DateTime 
    ' response so we're effectively subtracting the values here.
    Return New SmartDate(start.Subtract(span), start.EmptyIsMin)
  End Operator

  Public Shared Operator -(ByVal start As SmartDate, ByVal finish As SmartDate) As TimeSpan
    ' Return a TimeSpan object reflecting the difference between the two DateTimes.
    Return start.Subtract(finish.Date)
  End Operator

  Public Shared Operator >(ByVal obj1 As SmartDate, ByVal obj2 As SmartDate) As Boolean
    ' Defer to CompareTo overload for greater than comparison.
    Return obj1.CompareTo(obj2) > 0
  End Operator

  Public Shared Operator <(ByVal obj1 As SmartDate, ByVal obj2 As SmartDate) As Boolean
    ' Defer to CompareTo overload for less than comparison.
    Return obj1.CompareTo(obj2) < 0
  End Operator

  Public Shared Operator >(ByVal obj1 As SmartDate, ByVal obj2 As Date) As Boolean
    ' Defer to CompareTo overload for greater than comparison.
    Return obj1.CompareTo(obj2) > 0
  End Operator

  Public Shared Operator <(ByVal obj1 As SmartDate, ByVal obj2 As Date) As Boolean
    ' Defer to CompareTo overload for less than comparison.
    Return obj1.CompareTo(obj2) < 0
  End Operator

  Public Shared Operator >(ByVal obj1 As SmartDate, ByVal obj2 As String) As Boolean
    ' Defer to CompareTo overload for greater than comparison.
    Return obj1.CompareTo(obj2) > 0
  End Operator

  Public Shared Operator <(ByVal obj1 As SmartDate, ByVal obj2 As String) As Boolean
    ' Defer to CompareTo overload for less than comparison.
    Return obj1.CompareTo(obj2) < 0
  End Operator

  Public Shared Operator >=(ByVal obj1 As SmartDate, ByVal obj2 As SmartDate) As Boolean
    ' Defer to CompareTo overload for greater than or equal comparison.
    Return obj1.CompareTo(obj2) >= 0
  End Operator

  Public Shared Operator <=(ByVal obj1 As SmartDate, ByVal obj2 As SmartDate) As Boolean
    ' Defer to CompareTo overload for less than or equal comparison.
    Return obj1.CompareTo(obj2) <= 0
  End Operator

  Public Shared Operator >=(ByVal obj1 As SmartDate, ByVal obj2 As Date) As Boolean
    ' Defer to CompareTo overload for greater than or equal comparison.
    Return obj1.CompareTo(obj2) >= 0
  End Operator

  Public Shared Operator <=(ByVal obj1 As SmartDate, ByVal obj2 As Date) As Boolean
    ' Defer to CompareTo overload for less than or equal comparison.
    Return obj1.CompareTo(obj2) <= 0
  End Operator

  Public Shared Operator >=(ByVal obj1 As SmartDate, ByVal obj2 As String) As Boolean
    ' Defer to CompareTo overload for greater than or equal comparison.
    Return obj1.CompareTo(obj2) >= 0
  End Operator

  Public Shared Operator <=(ByVal obj1 As SmartDate, ByVal obj2 As String) As Boolean
    ' Defer to CompareTo overload for less than or equal comparison.
    Return obj1.CompareTo(obj2) <= 0
  End Operator

#End Region

  Public Function FriendlyDate() As String
    If IsEmpty Then
      Return String.Empty
    End If
    Dim days = DateDiff(DateInterval.Day, [Date], Today)
    Dim months = DateDiff(DateInterval.Month, [Date], Today)
    Dim years = DateDiff(DateInterval.Year, [Date], Today)
    Dim weeks = DateDiff(DateInterval.WeekOfYear, [Date], Today)

    ' This compares the full DateTime, so a date from today with a time part is not reported as
    ' today.
    If Me = Today Then
      Return SatResourceProxy.ResStr("Today")
    End If

    If days = 1 Then
      Return SatResourceProxy.ResStr("Yesterday")
    End If

    ' A date up to five days back in the same calendar week shows its weekday name. Future dates
    ' in the same week also match, because their day difference is negative.
    If days <= 5 AndAlso weeks = 0 Then
      Return String.Format("{0:dddd}", [Date])
    End If

    ' The week difference counts week boundaries crossed, not seven-day spans.
    If weeks = 1 Then
      Return String.Format("{0:dddd}", [Date]) & " " & SatResourceProxy.ResStr("last week")
    End If

    ' The month difference counts month boundaries crossed, so a date on the 31st seen on the 1st
    ' of the next month counts as last month.
    If months = 1 Then
      Return SatResourceProxy.ResStr("d") & " " & String.Format("{0:dd}", [Date]) & " " & SatResourceProxy.ResStr("last month")
    End If

    ' Only exactly two calendar years back gets its own text. Other distances fall through to the
    ' formatted date.
    If years = 2 Then
      Return SatResourceProxy.ResStr("Two years ago") '"2 years ago"
    End If

    Return Text

  End Function ' FriendlyDate

#Region " IComparable "

#End Region

End Structure
