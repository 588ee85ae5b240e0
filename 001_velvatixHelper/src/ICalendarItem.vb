''' <summary>
''' Exposes what a calendar entry shows: start and end dates and times, description, tooltip,
''' colours and image name, plus UpdateDateTime, which takes two DateTimes and returns an Integer.
''' </summary>
Public Interface ICalendarItem
    Function StartDate() As SmartDate
    Function EndDate() As SmartDate
    Function StartTime() As SmartTime
    Function EndTime() As SmartTime
    Function Description() As String
    Function Tooltips()
    Function BackgroundColor() As System.Drawing.Color
    Function ForeColor() As System.Drawing.Color
    Function ImageName() As String

    Function UpdateDateTime(ByVal FromDate As DateTime, ByVal EndDate As DateTime) As Integer
End Interface
