Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

''' <summary>
''' Provides for selecting a Date using a MonthCalendar as a popup
''' </summary>
Partial Public Class DateSelector

    ''' <summary>
    ''' Opens on the given date (today where it is empty); Esc and Enter typed on the form act as
    ''' on the calendar.
    ''' </summary>
    Public Sub New(selectStart As Date)
        InitializeComponent()
        _SelectStart = New SmartDate(selectStart)
        AddHandler Load, AddressOf Calendar_Load
        AddHandler KeyPress, AddressOf Calendar_KeyDown
    End Sub

    ''' <summary>
    ''' Opaque caller data, set only by the first SelectValue overload and handed back unchanged
    ''' through these getters. The string and integer getters fall back to an empty string and 0.
    ''' </summary>
    Public _attachedData As Object
    Public Function GetAttachedData() As Object
        Return _attachedData
    End Function
    Public Function GetAttachedDataAsString() As String
        Return StrUtilities.DNz(_attachedData, String.Empty)
    End Function
    Public Function GetAttachedDataAsInteger() As Integer
        Return StrUtilities.DNz(_attachedData, 0).ToInteger
    End Function
    Private Sub Calendar_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)

        Select Case e.KeyChar
            Case ChrW(27)
                DialogResult = DialogResult.Cancel
                Close()
            Case ControlChars.Cr
                btnOK_Click(Nothing, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Esc cancels without writing to the target. Enter behaves exactly like the OK button.
    ''' </summary>
    Private Sub MonthCalendar1_KeyPress(sender As System.Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles MonthCalendar1.KeyPress

        Select Case e.KeyChar
            Case ChrW(27)
                DialogResult = DialogResult.Cancel
                Close()
            Case ControlChars.Cr
                btnOK_Click(Nothing, Nothing)
        End Select
    End Sub

    Public _targetControl As Object


    ''' <summary>
    ''' A null target writes nothing, and a target that is neither a Control nor a DataGridViewCell
    ''' is ignored. For 28 Aug 2011 a Control receives the text "2011-08-28".
    ''' </summary>
    Private Sub FillReturnDate()

        If _targetControl Is Nothing Then
            ' no filling required
            Return
        End If

        If TypeOf _targetControl Is Control Then
            DirectCast(_targetControl, Control).Text = MonthCalendar1.Value.ToString("yyyy-MM-dd")

        ElseIf TypeOf _targetControl Is DataGridViewCell Then
            Dim ctr = DirectCast(_targetControl, DataGridViewCell)
            ctr.Value = MonthCalendar1.Value.ToSunDate

        End If

    End Sub

    Private Sub Calendar_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If _SelectStart.IsEmpty Then
            _SelectStart.Date = Today
        End If

        MonthCalendar1.Value = _SelectStart.Date
        MonthCalendar1.Focus()

    End Sub

    ''' <summary>
    ''' The target's text is parsed as the initial date. The command in Tag lets the closing handler
    ''' tell requests apart, so the handler must be attached before ShowDialog.
    ''' </summary>
    Shared Sub SelectValue(TargetControl As Control, Optional cmd As String = "", Optional pData As Object = Nothing)
        Dim ds = SmartDate.Parse(TargetControl.Text).Date

        Dim p As New DateSelector(ds)
        p._targetControl = TargetControl
        p._attachedData = pData
        p.Tag = cmd

        Dim h As IDialogClosing = TargetControl.MyDialogHandler()
        If Not (h Is Nothing) Then
            AddHandler p.FormClosing, AddressOf h.DialogClosed
        End If

        p.ShowDialog()

    End Sub
    ''' <summary>
    ''' This overload attaches no data and no closing handler, so the result reaches the caller only
    ''' through the cell value.
    ''' </summary>
    Shared Sub SelectValue(ctr As DataGridViewCell)
        Dim ds = SmartDate.Parse(ctr.Value).Date
        Dim p2 As New DateSelector(ds)

        p2._targetControl = ctr

        p2.ShowDialog()
    End Sub

    ''' <summary>
    ''' The modal form, for callers that wait for the date: it opens on the date the text gives and
    ''' returns the one chosen ("2011-08-28"), or the text unchanged when cancelled.
    ''' </summary>
    Shared Function SelectValue(startValue As String) As String
        Using p As New DateSelector(SmartDate.Parse(startValue).Date)
            If p.ShowDialog() = DialogResult.OK Then Return p.MonthCalendar1.Value.ToString("yyyy-MM-dd")
        End Using
        Return startValue
    End Function

    ''' <summary>
    ''' The modal form for several dates: the days of the range chosen, joined as the multi-value
    ''' selector joins its codes ("2011-08-28|2011-08-29"), or the text unchanged when cancelled.
    ''' </summary>
    Shared Function SelectValues(prompt As String, startValue As String) As String
        Using p As New DateSelector(SmartDate.Parse(startValue.Split("|"c)(0)).Date)
            p.Text = prompt
            If p.ShowDialog() <> DialogResult.OK Then Return startValue
            Dim days As New List(Of String)
            Dim day As Date = p.MonthCalendar1.SelectionStart.Date
            Do While day <= p.MonthCalendar1.SelectionEnd.Date
                days.Add(day.ToString("yyyy-MM-dd"))
                day = day.AddDays(1)
            Loop
            Return String.Join("|", days)
        End Using
    End Function

    Public _SelectStart As SmartDate


    ''' <summary>
    ''' The target is filled before Close, so FormClosing handlers already see the new value.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        _SelectStart.Date = MonthCalendar1.Value
        FillReturnDate()
        DialogResult = DialogResult.OK
        Close()

    End Sub
End Class
