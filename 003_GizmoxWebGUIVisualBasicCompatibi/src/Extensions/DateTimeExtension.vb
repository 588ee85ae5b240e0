' Wraps DatePart so that blank input yields Nothing, and formats dates so that an empty date part
' or time part is left out.
Imports System.Runtime.CompilerServices
Namespace Extensions
Public Module DateTimeExtension
  Public Function DatePart(ByVal Interval As String, ByVal DateValue As Object, ByVal DayOfWeek As FirstDayOfWeek, ByVal WeekOfYear As FirstWeekOfYear) As Object
    If DateValue Is Nothing Then
      Return Nothing
    End If
    If Convert.IsDBNull(DateValue) Then
      Return Nothing
    End If
    If TypeOf DateValue Is String AndAlso String.IsNullOrEmpty(DirectCast(DateValue, String)) Then
      Return Nothing
    End If
    ' Nothing, DBNull and an empty string return Nothing early. Any other value goes through
    ' Convert.ToDateTime, which throws on text it cannot parse.
    Return Microsoft.VisualBasic.DateAndTime.DatePart(Interval, Convert.ToDateTime(DateValue), DayOfWeek, WeekOfYear)
  End Function

  Public Function ToString(ByVal dateTime As Date) As String
    Dim formatString As String = "M/d/yyyy h:mm:ss tt"
    ' A value on this base date prints as time only, and a value at exactly midnight prints as
    ' date only.
    If dateTime.Date = New DateTime(1899, 12, 30) Then
      formatString = "h:mm:ss tt"
    ElseIf dateTime.TimeOfDay.Ticks = 0 Then
      formatString = "M/d/yyyy"
    End If
    Return dateTime.ToString(formatString)
  End Function
End Module
End Namespace
