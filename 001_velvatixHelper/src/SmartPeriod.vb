Imports System
Imports System.Text.RegularExpressions
Imports Csla

' Der Typ SmartPeriod kann mit StringToPeriod angesprochen werden
' Die Periode kann bis zu 3 Stellen und das Jahr bis zu 4 Stellen haben
' Es können führende Nullen angegeben sein
'
' Folgende Eingabeformate werden mit StringToPeriod erkannt bzw konvertiert:
'
' Eingabeparameter      Jahr          Periode
' ----------------------------------------------
' [+|-][0-9]+           relativ zur aktuellen Periode
' yyyyp[p][p]           angegeben     angegeben
' p[p][p]               aktuell       angegeben
'
' Die Typen von Period und Year sind Integer, um alle Bereiche
' der Periodphase abzudecken.

''' <summary>
''' Accounting period plus year, held as a mutable reference type. It counts as empty when both are
''' 0. PeriodSpan changes the instance it is called on.
''' </summary>
<Serializable()> Public Class SmartPeriod
    Implements IComparable

    Private _period As Integer = 0
    Private _year As Integer = 0

    Public Sub New()
    End Sub

    Public Sub New(ByVal periodStr As String)
        Me.Text = periodStr
    End Sub

    Public Property Period() As Integer
        Get
            Return _period
        End Get
        Set(ByVal Value As Integer)
            Me._period = Value
        End Set
    End Property

    Public Property Year() As Integer
        Get
            Return _year
        End Get
        Set(ByVal Value As Integer)
            Me._year = Value
        End Set
    End Property

    Public Function IsEmpty() As Boolean
        Return Me._period = 0 AndAlso Me._year = 0
    End Function

    ' ermittelt die aktuelle Periode aus ApplicationContext
    Public Shared Function CurrentPeriod() As SmartPeriod
        ' StringToPeriod throws on text it cannot read. So the date-based fallback only covers a
        ' missing, empty or "0" client context value.
        Dim ret As SmartPeriod = StringToPeriod(ApplicationContext.ClientContext("CP"))
        If ret._period = 0 AndAlso ret._year = 0 Then
            ' Im Fall einer Fehlers geben wir die Periode des aktuellen Datums zurück
            Return New SmartPeriod(Now.ToSunPeriod)
        Else
            Return ret
        End If
    End Function

    Private Shared Function MaxPeriodPerYear() As Integer
        Dim buf As Integer = ApplicationContext.ClientContext("MNP")
        ' A missing or zero period count per year means 12 periods.
        If buf = 0 Then
            Return 12
        Else
            Return buf
        End If
    End Function

    ''' <summary>
    ''' With this format, period 3 of year 2015 prints as "003/2015".
    ''' </summary>
    Private Shared mDefaultFormat As String = "ppp/yyyy"
    Public Shared Sub SetDefaultFormatString(ByVal formatString As String)
        mDefaultFormat = formatString
    End Sub

    Public Property Text() As String
        Get
            Return Me.ToString(mDefaultFormat)
        End Get
        Set(ByVal Value As String)
            ' Wir ermitteln aufgrund des eingehenden Nutzer-Textes
            ' unsere Werte _Year und _Period
            Dim sp As SmartPeriod = StringToPeriod(Value)
            ' Wir legen nur dann neue Werte fest, wenn wir heraus bekommen
            ' wirklich neue Werte haben, die nicht bereits in der Instanz stehen
            If _period <> sp._period OrElse _year <> sp._year Then
                _period = sp._period
                _year = sp._year
            End If
        End Set
    End Property

    Public ReadOnly Property DBValue() As Integer
        Get
            If Me._year = 0 Or Me._period = 0 Then
                Return 0
            Else
                ' Period 3 of 2015 gives "2015003", converted implicitly to the Integer 2015003.
                Return Me.ToString("yyyyppp")
            End If
        End Get
    End Property

    ' Zeigt die Periode als String an, wobei die übergebene Formatierung unterstuetzt wird
    Public Overloads Function ToString(ByVal formatstr As String) As String
        ' Wenn die Periode nicht gesetzt ist, geben wir einen Leerstring zurueck
        If _period = 0 AndAlso _year = 0 Then Return String.Empty

        ' The steps run in order: "m" becomes "p", backslashes are dropped, then the year and
        ' period tokens are replaced. Tokens match in any case.
        Dim formatted As String = String.Copy(formatstr)

        ' Alle Perioden-Zeichen durch 'p' ersetzen
        formatted = formatted.Replace("m", "p")

        ' Alle Backslashes entfernen
        formatted = formatted.Replace("\", "")

        ' Alle Jahreszeichen aufsuchen
        ' und entsprechend der Eingabe substituieren
        Select Case _year.ToString.Length - 1
            ' "yyyy" must be replaced before "yy", or it would be consumed as two "yy" tokens. The
            ' same holds for "ppp" before "pp". Short years are padded: 15 gives "2015" and "15",
            ' and 5 gives "2005" and "05". Years of five or more characters throw.
            Case 3 'yyyy
                formatted = Regex.Replace(formatted, "yyyy", _year.ToString, RegexOptions.IgnoreCase)
                formatted = Regex.Replace(formatted, "yy", _year.ToString.Substring(2, 2), RegexOptions.IgnoreCase)
            Case 2 'yyy
                formatted = Regex.Replace(formatted, "yyyy", "2" + _year.ToString, RegexOptions.IgnoreCase)
                formatted = Regex.Replace(formatted, "yy", _year.ToString.Substring(1, 2), RegexOptions.IgnoreCase)
            Case 1 'yy
                formatted = Regex.Replace(formatted, "yyyy", "20" + _year.ToString, RegexOptions.IgnoreCase)
                formatted = Regex.Replace(formatted, "yy", _year.ToString, RegexOptions.IgnoreCase)
            Case 0 ' y
                formatted = Regex.Replace(formatted, "yyyy", "200" + _year.ToString, RegexOptions.IgnoreCase)
                formatted = Regex.Replace(formatted, "yy", "0" + _year.ToString, RegexOptions.IgnoreCase)
            Case Else
                Throw New Exception(SatResourceProxy.ResStr("ERRORPERIOD"))
        End Select

        ' Alle Perioden-Zeichen aufsuchen
        ' und entsprechend der Eingabe substituieren
        Select Case _period.ToString.Length - 1
            ' Period 3 gives "003" and "03". Period 123 gives "123" for "ppp" and "23" for "pp".
            ' Periods of four or more digits throw.
            Case 0 ' p
                formatted = Regex.Replace(formatted, "ppp", "00" + _period.ToString, RegexOptions.IgnoreCase)
                formatted = Regex.Replace(formatted, "pp", "0" + _period.ToString, RegexOptions.IgnoreCase)
            Case 1 'pp
                formatted = Regex.Replace(formatted, "ppp", "0" + _period.ToString, RegexOptions.IgnoreCase)
                formatted = Regex.Replace(formatted, "pp", _period.ToString, RegexOptions.IgnoreCase)
            Case 2 'ppp
                formatted = Regex.Replace(formatted, "ppp", _period.ToString, RegexOptions.IgnoreCase)
                formatted = Regex.Replace(formatted, "pp", _period.ToString.Substring(1, 2), RegexOptions.IgnoreCase)
            Case Else
                Throw New Exception(SatResourceProxy.ResStr("ERRORPERIOD"))
        End Select
        Return formatted
    End Function

    Public Overloads Function ToString() As String
        Return Me.ToString(mDefaultFormat)
    End Function

    Public Shared Function Max(ByVal period1 As String, ByVal period2 As String) As SmartPeriod
        Dim sd1 As New SmartPeriod(period1)
        Dim sd2 As New SmartPeriod(period2)
        ' Both inputs are parsed as text and unparseable text throws. On a tie Max returns the
        ' second value and Min returns the first.
        If sd1 > sd2 Then
            Return sd1
        Else
            Return sd2
        End If
    End Function

    Public Shared Function Min(ByVal period1 As String, ByVal period2 As String) As SmartPeriod
        Dim sd1 As New SmartPeriod(period1)
        Dim sd2 As New SmartPeriod(period2)
        If sd1 > sd2 Then
            Return sd2
        Else
            Return sd1
        End If
    End Function

    ' Wandelt SmartPeriod von einem String um
    Public Shared Function StringToPeriod(ByVal value As String) As SmartPeriod
        ' The checks run in order. Plain digit strings are tried before signed offsets and
        ' keywords, so "+2" and "-3" always take the relative branch.
        Dim tP As String
        Dim tJ As String
        Try
            If String.IsNullOrEmpty(value) Then
                Return New SmartPeriod
            End If
            value = value.Trim.ToUpper

            ' Standard Typen oberhalb der Auswertung behandeln
            If value = "0" Then Return New SmartPeriod()

            ' Five to seven digits read as a four-digit year followed by the period. "20153" gives
            ' 2015/3, and "2015012" gives 2015/12.
            If Regex.IsMatch(value, "^[0-9]{5,7}$") Then
                ' Ganze Perioden-Eingabe
                Dim Result As SmartPeriod = New SmartPeriod()
                Result.Year = Regex.Match(value, "^[0-9]{4}").Value
                Result.Period = Regex.Match(value, "(?<=^[0-9]{4})[0-9]{0,3}").Value
                Return Result
            ElseIf Regex.IsMatch(value, "^[0-9]{8}$") Then
                ' Ganze Perioden-Eingabe
                Dim Result As SmartPeriod = New SmartPeriod()
                Result.Year = Regex.Match(value, "^[0-9]{4}").Value
                Result.Period = Regex.Match(value, "(?<=^[0-9]{4})[0-9]{2}").Value
                Return Result
            ElseIf Regex.IsMatch(value, "^[+-][0-9]+$") Then
                ' Perioden relativ zur aktuellen Periode, z.B. +12, -3
                Return CurrentPeriod.PeriodSpan(CInt(value))
            Else
                Dim buf As String = value
                Select Case buf
                    Case "CP", "C" ' Aktuelle Periode
                        Return CurrentPeriod()
                    ' The calendar month is used as the period, whatever the configured number of
                    ' periods per year.
                    Case "T" ' heutiges Datum
                        Dim sp As New SmartPeriod
                        sp.Year = Today.Year
                        sp.Period = Today.Month
                        Return sp
                    Case "F", "YF" 'Erste Periode
                        Dim sp As New SmartPeriod
                        sp.Year = CurrentPeriod.Year
                        sp.Period = 1
                        Return sp
                    ' This is period 1 of next year stepped back by one, so it follows the
                    ' configured count. With 13 periods per year it gives period 13.
                    Case "YE", "L" 'Letzte Periode
                        Dim sp As New SmartPeriod
                        sp.Year = CurrentPeriod.Year + 1
                        sp.Period = 1
                        Return sp.PeriodSpan(-1)
                End Select

                ' Jetzt durchsuchen wir die verschiedenen Eingabetexte
                tP = Regex.Match(value, "[0-9]+").ToString
                tJ = Regex.Match(value, "[0-9]+").NextMatch.Value
                If tP.Length > 0 _
                    AndAlso tP.Length <= 3 _
                    AndAlso tJ.Length >= 0 _
                    And tJ.Length <= 4 Then
                    ' Periode voran, dann Jahr
                    Dim Result As New SmartPeriod
                    Result._period = CInt(tP)
                    Result._year = CInt(StrUtilities.Nz(tJ, CurrentPeriod.Year))
                    Return Result
                ElseIf tP.Length = 4 _
                    And tJ.Length > 0 _
                    And tJ.Length <= 3 Then
                    ' Jahr voran, dann Periode
                    Dim Result As New SmartPeriod
                    Result._period = CInt(tJ)
                    Result._year = CInt(tP)
                    Return Result
                End If
            End If
        Catch ex As Exception
            ' Wir leiten eine Fehlermeldung weiter, falls wir mit diesem Datum nichts anfangen können
            Throw New Exception(SatResourceProxy.ResStr("ERRORPERIOD"))
        End Try
        ' Wir leiten eine Fehlermeldung weiter, falls wir mit diesem Datum nichts anfangen können
        Throw New Exception(SatResourceProxy.ResStr("ERRORPERIOD"))
    End Function

    ' Spanne für Perioden-Menge berechnen
    Public Function PeriodSpan(ByVal i As Integer) As SmartPeriod
        ' The period is turned into a zero-based running index and then split back. With 12 per
        ' year, 2015/12 plus 1 gives 24193, and (24193 - 1) DivRem 12 is 2016 remainder 0, so the
        ' result is period 1 of 2016. This changes and returns Me.
        Dim PeriodPerYear As Integer = MaxPeriodPerYear()
        Dim Result As Integer = Me._year * PeriodPerYear + Me._period
        Result = Result + i
        If PeriodPerYear <> 0 Then
            _year = Math.DivRem(Result - 1, PeriodPerYear, _period)
            _period = _period + 1
        Else
            _period = 0
        End If
        Return Me
    End Function

    ' Wandeln in SunPeriod
    Public Shared Function SmartPeriodToSunPeriod(ByVal SP As SmartPeriod) As Integer
        If SP._year = 0 Or SP._period = 0 Then
            Return 0
        Else
            Return SP.ToString("yyyyppp")
        End If
    End Function

    ' Hilfsfunktion für Umwandlung Integer zu String
    ' und auch zu SmartPeriod
    Public Shared Function SunPeriod2SmartPeriod(ByVal SunPeriod As Integer) As SmartPeriod
        Return SunPeriod2SmartPeriod(CStr(SunPeriod))
    End Function

    ''' <summary>
    ''' Only seven-character input is read, as yyyyppp. Any other length returns an empty period
    ''' without error.
    ''' </summary>
    Public Shared Function SunPeriod2SmartPeriod(ByVal SunPeriod As String) As SmartPeriod
        Dim Result As New SmartPeriod
        If SunPeriod.Length = 7 Then
            Result._year = CInt(SunPeriod.Substring(0, 4))
            Result.Period = CInt(SunPeriod.Substring(4, 3))
        End If
        Return Result
    End Function

    ' Wandeln in SunPeriod
    Public Function toSunPeriod() As Integer
        If Me._year = 0 Or Me._period = 0 Then
            Return 0
        Else
            Return Me.ToString("yyyyppp")
        End If
    End Function

    ' Legt eine Identität mit der übergebenen Instanz fest
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        ' Equality compares text in the default format. If that format omits the year, periods of
        ' different years compare equal. Nothing and unparseable strings give False.
        If TypeOf (obj) Is SmartPeriod Then
            ' Wenn es sich direkt um eine SmartPeriod handelt, lassen wir einfach prüfen
            Dim otherDate As SmartPeriod = DirectCast(obj, SmartPeriod)
            If Me.ToString = otherDate.ToString Then Return True
        ElseIf TypeOf (obj) Is String Then
            ' Wenn es sich um einen String handelt, versuchen wir, die Periode zu ermitteln und hernach zu vergleichen
            Try
                Dim otherDate As SmartPeriod = SmartPeriod.StringToPeriod(CType(obj, String))
                If Me.ToString = otherDate.ToString Then Return True
            Catch ex As Exception
                ' Dann halt nicht, falls der String kein gültiges Periodenformat darstellte.
            End Try
        End If
        Return Nothing
    End Function

    ' Vergleicht mit einer SmartPeriod oder einem String
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        ' The order follows the yyyyppp number. Empty or half-set periods count as 0 and sort
        ' first. Unparseable strings and other types throw.
        If TypeOf (obj) Is SmartPeriod Then
            Dim otherDate As SmartPeriod = CType(obj, SmartPeriod)
            If Me.toSunPeriod > otherDate.toSunPeriod Then
                Return 1
            ElseIf Me.toSunPeriod = otherDate.toSunPeriod Then
                Return 0
            Else
                Return -1
            End If
        ElseIf TypeOf (obj) Is String Then
            Dim otherDate As SmartPeriod = SmartPeriod.StringToPeriod(CStr(obj))
            If Me.toSunPeriod = otherDate.toSunPeriod Then
                Return 0
            ElseIf Me.toSunPeriod > otherDate.toSunPeriod Then
                Return 1
            ElseIf Me.toSunPeriod < otherDate.toSunPeriod Then
                Return -1
            Else
            End If
        Else
            Throw New Exception(SatResourceProxy.ResStr("ERRORCOMPARE"))
        End If
    End Function

    ' Wenn zwei SmartPeriods gleich sind
    Public Shared Operator =(ByVal obj1 As SmartPeriod, ByVal obj2 As SmartPeriod) As Boolean
        Return obj1.Equals(obj2)
    End Operator

    ' Wenn zwei SmartPeriods ungleich sind
    Public Shared Operator <>(ByVal obj1 As SmartPeriod, ByVal obj2 As SmartPeriod) As Boolean
        Return Not obj1.Equals(obj2)
    End Operator

    ' Wenn eine SmartPeriod größer als die andere ist
    Public Shared Operator >(ByVal obj1 As SmartPeriod, ByVal obj2 As SmartPeriod) As Boolean
        Return obj1.CompareTo(obj2) = 1
    End Operator

    ' Wenn eine SmartPeriod kleiner als die andere ist
    Public Shared Operator <(ByVal obj1 As SmartPeriod, ByVal obj2 As SmartPeriod) As Boolean
        Return obj1.CompareTo(obj2) = -1
    End Operator

    ' Wenn eine SmartPeriod größer oder gleich der anderen ist
    Public Shared Operator >=(ByVal obj1 As SmartPeriod, ByVal obj2 As SmartPeriod) As Boolean
        Return obj1.CompareTo(obj2) >= 0
    End Operator

    ' Wenn eine SmartPeriod kleiner oder gleich der anderen ist
    Public Shared Operator <=(ByVal obj1 As SmartPeriod, ByVal obj2 As SmartPeriod) As Boolean
        Return obj1.CompareTo(obj2) <= 0
    End Operator


    ' die Differenz in Perioden für eine PeriodenSpanne
    Public Shared Operator -(ByVal obj1 As SmartPeriod, ByVal obj2 As SmartPeriod) As Integer
        ' The count is inclusive of both ends. With 12 per year, 2015/12 minus 2015/1 gives 12.
        Dim Result As Integer
        Dim end_date As Integer
        end_date = obj2._period + (obj2._year * MaxPeriodPerYear()) - 1
        Result = obj1._period + (obj1._year * MaxPeriodPerYear())
        Return Result - end_date
    End Operator

    ' Überlädt den + Operator um z.B. SmartPeriod += 2 zu ermöglichen.
    ' Ohne den Operator muss hier geschrieben werden SmartPeriod = SmartPeriod + 2
    'Kann auch mit Null added werden. Dann ergibt sich ein leeres Smartperiod
    Public Shared Operator +(ByVal obj1 As SmartPeriod, ByVal span As Integer) As SmartPeriod
        ' A zero span returns a new copy built from yyyyppp, never the same instance. Only a zero
        ' span accepts Nothing.
        If span = 0 Then
            If obj1 Is Nothing Then
                Return New SmartPeriod
            Else
                Return New SmartPeriod(obj1.toSunPeriod)
            End If
        End If

        ' MaxPeriodPerYear never returns 0, so the division below cannot fail on a zero divisor.
        Dim PeriodPerYear As Integer = MaxPeriodPerYear()
        Dim Result As Integer = obj1._year * PeriodPerYear + obj1._period
        Result = Result + span

        Dim n_sp As New SmartPeriod()
        n_sp._year = Math.DivRem(Result - 1, PeriodPerYear, n_sp._period)
        n_sp._period += 1
        Return n_sp
    End Operator

    ' Überlädt den - Operator um z.B. SmartPeriod -= 2 zu ermöglichen.
    Public Shared Operator -(ByVal obj1 As SmartPeriod, ByVal span As Integer) As SmartPeriod
        Return obj1 + (0 - span)
    End Operator

End Class
