Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A preset line (JP) as journal entry applies it to a new line: the line takes the preset's
''' account, side, amounts, currency, period, dates, asset and analysis wherever the preset gives
''' them. A line entered without its preset (JLine._SuppressPreset) is left as it is.
''' </summary>
<Serializable()> _
Public Class JPLInfo
    Inherits ReadOnlyBase(Of JPLInfo)
    Implements IInfo

    Private _preset As JPInfo
    Private _lineNo As Integer

    ''' <summary>The preset line, or Nothing where the preset has no line of that number.</summary>
    Public ReadOnly Property Preset() As JPInfo
        Get
            Return _preset
        End Get
    End Property

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _lineNo.ToString
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            If _preset Is Nothing Then Return String.Empty
            Return _preset.AccntCode
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            If _preset Is Nothing Then Return String.Empty
            Return _preset.LinePrompt
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        JPLInfoList.InvalidateCache()
    End Sub

    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

    Friend Sub New(ByVal preset As JPInfo, ByVal lineNo As Integer)
        _preset = preset
        _lineNo = lineNo
    End Sub

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Gives a new line the preset's values and prompt, and the preset line number the next line
    ''' follows on from. Where the preset names a base line, the line takes that line's amount, on the
    ''' other side unless the preset gives a side; a preset amount is then a percentage of it.
    ''' </summary>
    Public Sub ApplyPreset(ByVal line As JLine)
        If line Is Nothing OrElse line._SuppressPreset Then Return
        line.SetPreset(If(_preset Is Nothing, String.Empty, _preset.LinePrompt), _lineNo)
        If _preset Is Nothing Then Return
        With _preset
            If .AccntCode.Length > 0 Then line.AccntCode = .AccntCode
            If .Descriptn.Length > 0 Then line.Descriptn = .Descriptn
            If .D_C.Length > 0 Then line.D_C = .D_C
            If .ConvCode.Length > 0 Then line.ConvCode = .ConvCode
            If .ConvRate <> 0 Then line.ConvRate = .ConvRate
            If .Period.Length > 0 Then line.Period = .Period
            If .TransDate.Length > 0 Then line.TransDate = .TransDate
            If .AssetCode.Length > 0 Then line.AssetCode = .AssetCode
            If .OtherAmt <> 0 Then line.OtherAmt = .OtherAmt
            Dim baseLine As JLine = Nothing
            If .BaseLineNo > 0 AndAlso line._lines IsNot Nothing Then baseLine = line._lines.FirstOrDefault(Function(l) l.ReferenceLine = .BaseLineNo AndAlso l IsNot line)
            If baseLine IsNot Nothing Then
                If .D_C.Length = 0 Then line.D_C = If(baseLine.D_C = "D", "C", "D")
                line.Amount = If(.Amount <> 0, Math.Round(baseLine.Amount * .Amount / 100, Context.velvatixContext.DecimalPlaces), baseLine.Amount)
            ElseIf .Amount <> 0 Then
                line.Amount = .Amount
            End If
        End With
        ApplyPresetForTCode(line)
        ApplyDueDatePreset(line)
    End Sub

    ''' <summary>
    ''' Gives the line the preset's analysis T0 to T9: those it has none of, or every one the preset
    ''' gives when the preset forces its values.
    ''' </summary>
    Public Sub ApplyPresetForTCode(ByVal line As JLine)
        If line Is Nothing OrElse line._SuppressPreset OrElse _preset Is Nothing Then Return
        For i As Integer = 0 To 9
            Dim name As String = "AnalT" & i
            Dim preset As String = CStr(CallByName(_preset, name, CallType.Get))
            If preset.Length > 0 AndAlso (_preset.Force OrElse CStr(CallByName(line, name, CallType.Get)).Length = 0) Then
                CallByName(line, name, CallType.Let, preset)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Gives the line the preset's due date: a number of days after the line's date, or a date.
    ''' </summary>
    Public Sub ApplyDueDatePreset(ByVal line As JLine)
        If line Is Nothing OrElse line._SuppressPreset OrElse _preset Is Nothing OrElse _preset.DueDate.Length = 0 Then Return
        Dim days As Integer
        If Integer.TryParse(_preset.DueDate, days) Then
            line.DueDate = New Helper.SmartDate(New Helper.SmartDate(line.TransDate).Date.AddDays(days)).Text
        Else
            line.DueDate = _preset.DueDate
        End If
    End Sub
End Class

''' <summary>
''' The preset lines of the current entity by preset code and line number, as journal entry asks
''' for them; read from JPInfoList.
''' </summary>
<Serializable()> _
Public Class JPLInfoList
    Inherits ReadOnlyListBase(Of JPLInfoList, JPLInfo)

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The preset line of that number; one without values (applying only its number) where there is
    ''' none.
    ''' </summary>
    Public Shared Function GetJPLInfo(ByVal presetCode As String, ByVal lineNo As Integer) As JPLInfo
        Dim preset As JPInfo = Nothing
        If Not String.IsNullOrEmpty(presetCode) AndAlso JPInfoList.ContainsCode(presetCode, lineNo, preset) Then Return New JPLInfo(preset, lineNo)
        Return New JPLInfo(Nothing, lineNo)
    End Function

    ''' <summary>The lines of a preset, in line order.</summary>
    Public Shared Function GetJPInfoListByJrnalType(ByVal presetCode As String) As JPLInfoList
        Dim lines As New JPLInfoList
        lines.RaiseListChangedEvents = False
        lines.IsReadOnly = False
        For Each preset As JPInfo In JPInfoList.GetJPInfoList
            If preset.JrnalType = If(presetCode, String.Empty).Trim Then lines.Add(New JPLInfo(preset, preset.LineNo))
        Next
        lines.IsReadOnly = True
        lines.RaiseListChangedEvents = True
        Return lines
    End Function

    Public Shared Sub InvalidateCache()
        JPInfoList.InvalidateCache()
    End Sub
End Class
End Namespace
