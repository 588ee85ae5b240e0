Imports velvatix.Helper

Namespace Helper
    ''' <summary>
    ''' SmartDate, SmartTime, SmartDuration, SmartInt32, SmartPeriod and SmartFloat reading what a user
    ''' types.
    ''' </summary>
    Public Class SmartValueTests
        <Fact>
        Public Sub SmartDate_ReadsUserTextAndGivesDBValue()
            Using New ClientContextScope("DF", "dd/MM/yyyy")
                Assert.Equal("20240115", New SmartDate("20240115").DBValue)
                Assert.Equal("20240115", New SmartDate("2024-01-15").DBValue)
                Assert.Equal("20240115", New SmartDate("15/01/2024").DBValue)
                Assert.Equal(Today.ToString("yyyyMMdd"), New SmartDate("T").DBValue)
            End Using
        End Sub

        <Fact>
        Public Sub SmartDate_Shortcuts()
            Assert.Equal(Today.AddDays(7), New SmartDate("+7").Date)
            Assert.Equal(Today.AddDays(1), New SmartDate("+").Date)
            Assert.Equal(Today.AddDays(-2), New SmartDate("-2").Date)
            Assert.Equal(New Date(Today.Year, Today.Month, 1), New SmartDate("fm").Date)
            Assert.Equal(New Date(Today.Year, 12, 31), New SmartDate("LY").Date)
            Assert.Equal(New Date(Today.Year, Today.Month, 15), New SmartDate("15").Date)
            Assert.Equal("20240301", New SmartDate("03/2024").DBValue)
            Assert.Equal("20240301", New SmartDate("2024/03").DBValue)
            ' A range keeps its start.
            Assert.Equal("20240101", New SmartDate("20240101..20241231").DBValue)
        End Sub

        <Fact>
        Public Sub SmartDate_EmptyEntriesAndEmptyModes()
            For Each blank In {"", "0", "-", Nothing}
                Dim d As New SmartDate(blank)
                Assert.True(d.IsEmpty)
                Assert.Equal("", d.DBValue)
                Assert.Equal(0, d.DBValueInt)
            Next
            Dim maxEmpty As New SmartDate("", False)
            Assert.Equal(Date.MaxValue, maxEmpty.Date)
            ' Two empty dates are equal whatever their empty mode, and any date sorts after an
            ' empty minimum.
            Assert.True(New SmartDate("") = maxEmpty)
            Assert.True(New SmartDate("20240115") > New SmartDate(""))
        End Sub

        <Fact>
        Public Sub SmartDate_FollowsTheContextDateFormat()
            Using scope As New ClientContextScope("DF", "MM/dd/yyyy")
                Assert.Equal("20240115", New SmartDate("01/15/2024").DBValue)
                scope.Set("DF", "yyyy/MM/dd")
                Assert.Equal("20240115", New SmartDate("2024 1 15x").DBValue)
            End Using
        End Sub

        <Fact>
        Public Sub SmartTime_ReadsUserTextAndGivesDBValue()
            Assert.Equal("093000", New SmartTime("0930").DBValue)
            Assert.Equal("093015", New SmartTime("9:30:15").DBValue)
            Assert.Equal("140000", New SmartTime("14").DBValue)
            Assert.Equal("000000", New SmartTime("00:00").DBValue)
            Assert.Equal("", New SmartTime("").DBValue)
        End Sub

        <Fact>
        Public Sub SmartTime_WrapsOutOfRangeParts()
            ' 24 to 29 read as hour and minute digits; larger parts wrap.
            Assert.Equal("020500", New SmartTime("25").DBValue)
            Assert.Equal("011000", New SmartTime("25:70:00").DBValue)
            ' Text that is no time gives the empty minimum.
            Assert.True(New SmartTime("noon-ish").IsEmpty)
        End Sub

        <Fact>
        Public Sub SmartInt32_ReadsUserTextAndGivesDBValue()
            Assert.Equal(42, New SmartInt32("42").DBValue)
            Assert.Equal(-7, New SmartInt32(" -7 ").DBValue)
            Assert.Equal("", New SmartInt32("").DBValue)
            Assert.True(New SmartInt32("", False).IsEmpty)
            Assert.Equal(Int32.MaxValue, New SmartInt32("", False).Int)
            Assert.Equal((-1234).ToString("#,###"), New SmartInt32(-1234).Text)
        End Sub

        <Fact>
        Public Sub SmartInt32_RefusesText()
            Assert.Throws(Of ArgumentException)(Function() New SmartInt32("forty"))
        End Sub

        <Fact>
        Public Sub SmartPeriod_ReadsUserTextAndGivesDBValue()
            Assert.Equal(2015003, New SmartPeriod("3/2015").DBValue)
            Assert.Equal(2015003, New SmartPeriod("2015/3").DBValue)
            Assert.Equal("012/2015", New SmartPeriod("2015012").Text)
            Assert.Equal(0, New SmartPeriod("").DBValue)
        End Sub

        <Fact>
        Public Sub SmartPeriod_RelativeToTheCurrentPeriod()
            Using scope As New ClientContextScope("CP", "2015012", "MNP", 12)
                Assert.Equal(2016001, New SmartPeriod("+1").DBValue)
                Assert.Equal(2015009, New SmartPeriod("-3").DBValue)
                Assert.Equal(2015001, New SmartPeriod("F").DBValue)
                scope.Set("MNP", 13)
                Assert.Equal(2015013, New SmartPeriod("L").DBValue)
                ' With no current period set, the current one is today's month.
                scope.Set("CP", Nothing)
                Assert.Equal(Today.Year * 1000 + Today.Month, SmartPeriod.CurrentPeriod().DBValue)
            End Using
        End Sub

        <Fact>
        Public Sub SmartDuration_IsOrderedAgainstATimeOfDay()
            Dim d As New SmartDuration("01:30")
            Assert.True(d > New SmartTime("0100").Date)
            Assert.True(d < #2:00:00 AM#)
            Assert.True(d >= #1:30:00 AM# AndAlso d <= #1:30:00 AM# AndAlso d = #1:30:00 AM#)
        End Sub

        <Fact>
        Public Sub SmartPeriod_SunPeriodsAndBounds()
            Dim p = SmartPeriod.SunPeriod2SmartPeriod(2015003)
            Assert.Equal(3, p.Period)
            Assert.Equal(2015, p.Year)
            Assert.Equal(2015003, p.toSunPeriod())
            Assert.Equal("004/2015", SmartPeriod.Max("3/2015", "4/2015").Text)
            Assert.Equal("012/2014", SmartPeriod.Min("1/2015", "12/2014").Text)
            Assert.ThrowsAny(Of Exception)(Function() New SmartPeriod("no period"))
        End Sub

        <Fact>
        Public Sub SmartFloat_EvaluatesTypedExpressions()
            Assert.Equal(7D, SmartFloat.Parse("2*3+1").Float)
            Assert.Equal(2.5D, SmartFloat.Parse("(1+4)/2").Float)
            Assert.Throws(Of ArgumentException)(Function() SmartFloat.Parse("2*/3"))
        End Sub
    End Class
End Namespace
