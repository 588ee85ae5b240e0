Imports System.Xml.Linq
Imports velvatix.Helper

''' <summary>
''' A public holiday that falls on the same day every year: Day and Month as two-digit text.
''' </summary>
<Serializable()> _
Public Class Holiday
    Public Property Day As String = String.Empty
    Public Property Month As String = String.Empty
    Public Property Descriptn As String = String.Empty
End Class

''' <summary>
''' The current entity's working calendar: its yearly holidays and its weekend days, kept in the
''' entity's repository (RFMSCRepository) as XML under the keys Holidays and Weekend.
''' </summary>
Public Module WorkingDay

    Private Const HolidaysKey As String = "Holidays"
    Private Const WeekendKey As String = "Weekend"

    ''' <summary>The holidays in day-of-year order; none when nothing is kept.</summary>
    Public Function LoadHolidays() As List(Of Holiday)
        Dim data As String = New RFMSCRepository().LoadFromRepository(HolidaysKey)
        If String.IsNullOrEmpty(data) Then Return New List(Of Holiday)
        Return (From h In XElement.Parse(data).<h>
                Select New Holiday With {.Day = h.@d, .Month = h.@m, .Descriptn = If(h.@t, String.Empty)}).ToList
    End Function

    ''' <summary>
    ''' Keeps the holidays, sorted by month and day; a holiday that is not a real day of the year
    ''' (29 February counts) is refused with a business rule message.
    ''' </summary>
    Public Sub SaveHolidays(ByVal holidays As List(Of Holiday))
        For Each h In holidays
            Dim d, m As Integer
            If Not Integer.TryParse(h.Day, d) OrElse Not Integer.TryParse(h.Month, m) OrElse m < 1 OrElse m > 12 OrElse d < 1 OrElse d > Date.DaysInMonth(2000, m) Then
                ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0}/{1} is not a day of the year"), h.Day, h.Month)
            End If
        Next
        Dim xml = <holidays><%= From h In holidays Order By CInt(h.Month), CInt(h.Day)
                                Select <h d=<%= CInt(h.Day).ToString("00") %> m=<%= CInt(h.Month).ToString("00") %> t=<%= If(h.Descriptn, String.Empty) %>/> %></holidays>
        Call New RFMSCRepository().SaveToRepository(HolidaysKey, xml.ToString)
    End Sub

    ''' <summary>The weekend days; none when nothing is kept.</summary>
    Public Function GetWeekEnd() As List(Of DayOfWeek)
        Dim data As String = New RFMSCRepository().LoadFromRepository(WeekendKey)
        If String.IsNullOrEmpty(data) Then Return New List(Of DayOfWeek)
        Return (From d In XElement.Parse(data).<d> Select CType(CInt(d.Value), DayOfWeek)).ToList
    End Function

    Public Sub SaveWeekend(ByVal weekend As List(Of DayOfWeek))
        Dim xml = <weekend><%= From d In weekend.Distinct Order By d Select <d><%= CInt(d) %></d> %></weekend>
        Call New RFMSCRepository().SaveToRepository(WeekendKey, xml.ToString)
    End Sub

End Module
