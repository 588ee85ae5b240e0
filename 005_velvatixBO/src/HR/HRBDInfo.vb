Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only view of the current business entity's HR business definition (HRBD), cached until it
''' is saved again or the business entity changes. The rules of the timesheets, employee names and
''' payroll entries read their settings here.
''' </summary>
<Serializable()> _
Public Class HRBDInfo
    Inherits ReadOnlyBase(Of HRBDInfo)

    Private Shared _info As HRBDInfo
    Private Shared _DTB As String = String.Empty

    Private _abbrOnly As Boolean
    Private _allowDuplicationOfEPR As Boolean
    Private _allowDuplicationOfTimeSheetNo As Boolean
    Private _eventTypesRequiredRefChecking As String = String.Empty
    Private _hrAdmin As String = String.Empty
    Private _nameCombination As String = String.Empty
    Private _tsLevels As String() = {}
    Private _tsStartDate As String = String.Empty

    ''' <summary>Timesheet cells take abbreviations (ABBR) only, no other combination of codes.</summary>
    Public ReadOnly Property AbbrOnly() As Boolean
        Get
            Return _abbrOnly
        End Get
    End Property

    Public ReadOnly Property AllowDuplicationOfEPR() As Boolean
        Get
            Return _allowDuplicationOfEPR
        End Get
    End Property

    Public ReadOnly Property AllowDuplicationOfTimeSheetNo() As Boolean
        Get
            Return _allowDuplicationOfTimeSheetNo
        End Get
    End Property

    Public ReadOnly Property NameCombination() As String
        Get
            Return _nameCombination
        End Get
    End Property

    ''' <summary>
    ''' Whether the signed-in user is one of the HR administrators (HRAdmin lists user codes separated by
    ''' commas or semicolons).
    ''' </summary>
    Public Function ImHRAdmin() As Boolean
        Dim user As String = Context.velvatixContext.CurrentUserCode
        If String.IsNullOrEmpty(user) Then Return False
        Return SplitList(_hrAdmin).Contains(user, StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Whether timesheet code Ts{index} is one of the levels (TsLevel1 to TsLevel3, as "2", "Ts2" or
    ''' "TS2") that group timesheet entries into lines. With no level defined every code groups.
    ''' </summary>
    Public Function IsInGroupLevels(ByVal index As Integer) As Boolean
        If _tsLevels.Length = 0 Then Return True
        Return _tsLevels.Contains(CStr(index))
    End Function

    ''' <summary>Whether an employee event of this type must give its document number.</summary>
    Public Function RequiresRefChecking(ByVal eventType As String) As Boolean
        If String.IsNullOrEmpty(eventType) Then Return False
        Return SplitList(_eventTypesRequiredRefChecking).Contains(eventType.Trim, StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' An employee's name as NameCombination puts it ({0} first, {1} middle, {2} last name); without
    ''' one, the names that are given in that order. Spaces left by empty names are dropped.
    ''' </summary>
    Public Function CombineName(ByVal firstName As String, ByVal midName As String, ByVal lastName As String) As String
        Dim parts As String() = {If(firstName, String.Empty).Trim, If(midName, String.Empty).Trim, If(lastName, String.Empty).Trim}
        If String.IsNullOrEmpty(_nameCombination) Then
            Return String.Join(" ", parts.Where(Function(part) part.Length > 0).ToArray)
        End If
        Dim name As String = String.Format(_nameCombination, parts(0), parts(1), parts(2))
        Return System.Text.RegularExpressions.Regex.Replace(name, "\s+", " ").Trim
    End Function

    ''' <summary>
    ''' The day of the month on which a timesheet period starts (TsStartDate); 1, the calendar month,
    ''' when none or no day from 2 to 28 is set. A later day starts the period in the month before.
    ''' </summary>
    Public Function TsStartDay() As Integer
        Dim day As Integer
        If Integer.TryParse(_tsStartDate.Trim, day) AndAlso day >= 2 AndAlso day <= 28 Then Return day
        Return 1
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return HRBD.KEY_FIELDS
    End Function

    Private Sub New()
    End Sub

    Public Shared Function GetHRBDInfo() As HRBDInfo
        If _info Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            Dim definition As HRBD = HRBD.GetHRBD()
            Dim info As New HRBDInfo
            With info
                ._abbrOnly = definition.AbbrOnly
                ._allowDuplicationOfEPR = definition.AllowDuplicationOfEPR
                ._allowDuplicationOfTimeSheetNo = definition.AllowDuplicationOfTimeSheetNo
                ._eventTypesRequiredRefChecking = definition.EventTypesRequiredRefChecking
                ._hrAdmin = definition.HRAdmin
                ._nameCombination = definition.NameCombination
                ._tsStartDate = definition.TsStartDate
                ._tsLevels = (From level In {definition.TsLevel1, definition.TsLevel2, definition.TsLevel3}
                              Let digits = System.Text.RegularExpressions.Regex.Match(level, "[0-9]$").Value
                              Where digits.Length > 0 Select digits).ToArray
            End With
            _DTB = Context.velvatixContext.CurrentBECode
            _info = info
        End If
        Return _info
    End Function

    Public Shared Sub InvalidateCache()
        _info = Nothing
    End Sub

    Private Shared Function SplitList(ByVal text As String) As String()
        Return (From part In If(text, String.Empty).Split(","c, ";"c) Where part.Trim.Length > 0 Select part.Trim).ToArray
    End Function

End Class
End Namespace
