' Edits the weekend days and the holiday list through BO.WorkingDay. On load, the holidays are
' bound to a grid through HolidayBindingSource and each weekend day ticks its checkbox. Add opens
' a DateSelector, and DialogClosed turns the picked date into a Holiday row. Save writes the
' holidays, rebuilds the weekend from the checkboxes, saves it and closes. Load must run first,
' because Save and DialogClosed both use _list and _weekend.
Imports Gizmox.WebGUI.Forms
Imports PAF
Imports velvatix.Helper
Imports velvatix.BO

Public Class HolidaysUI
    Inherits UIPart

    Public Overrides Function GetIdValue() As Object
        Return "Holidays"
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return "Weekend and Holidays"
        End Get
    End Property


    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            'Holiday save
            BO.WorkingDay.SaveHolidays(_list)


            'WeekEnd Save
            _weekend.Clear()
            ' The weekend list is cleared first, so an unchecked day drops out of it.
            If chkFri.Checked Then
                _weekend.Add(DayOfWeek.Friday)
            End If
            If ckhMon.Checked Then
                _weekend.Add(DayOfWeek.Monday)
            End If
            If chkSat.Checked Then
                _weekend.Add(DayOfWeek.Saturday)
            End If
            If chkSun.Checked Then
                _weekend.Add(DayOfWeek.Sunday)
            End If
            If chkThu.Checked Then
                _weekend.Add(DayOfWeek.Thursday)
            End If
            If chkTue.Checked Then
                _weekend.Add(DayOfWeek.Tuesday)
            End If
            If chkWed.Checked Then
                _weekend.Add(DayOfWeek.Wednesday)
            End If

            BO.WorkingDay.SaveWeekend(_weekend)

            ' The dialog closes only if both saves return; on an exception it stays open and the
            ' error goes to SendMsg.
            Me.Close()
        Catch ex As Exception
            SendMsg(ex)
        End Try



    End Sub

    ''' <summary>
    ''' This is the grid's data source, so DialogClosed adds to it directly.
    ''' </summary>
    Dim _list As List(Of Holiday)
    Dim _weekend As List(Of DayOfWeek)

    Private Sub HolidaysUI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _list = BO.WorkingDay.LoadHolidays
        Me.HolidayBindingSource.DataSource = _list


        'weekend
        _weekend = BO.WorkingDay.GetWeekEnd()

        chkSun.Checked = _weekend.Contains(DayOfWeek.Sunday)
        ckhMon.Checked = _weekend.Contains(DayOfWeek.Monday)
        chkTue.Checked = _weekend.Contains(DayOfWeek.Tuesday)
        chkWed.Checked = _weekend.Contains(DayOfWeek.Wednesday)
        chkThu.Checked = _weekend.Contains(DayOfWeek.Thursday)
        chkFri.Checked = _weekend.Contains(DayOfWeek.Friday)
        chkSat.Checked = _weekend.Contains(DayOfWeek.Saturday)

    End Sub

   
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        ' The picked date comes back through DialogClosed, with the DateSelector as the sender.
        DateSelector.SelectValue(Me, "Add", Nothing)
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        If cmd = "Escape" Then
            Me.Close()
        Else
            MyBase.RouteCommand(cmd)
        End If
    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing Then
                If TypeOf (Sender) Is DateSelector Then
                    Dim Sel As DateSelector = CType(Sender, DateSelector)
                    Dim day As Date = Sel._SelectStart.Date

                    ' The year is dropped and the day and month are kept as two-digit strings; 5
                    ' March gives Day "05" and Month "03". Duplicate dates are not checked.
                    _list.Add(New Holiday With {.Day = String.Format("{0:00}", day.Day), .Month = String.Format("{0:00}", day.Month)})
                    ' The row was added to the list and not through the binding source, so the
                    ' grid is refreshed here.
                    Me.HolidayBindingSource.ResetBindings(False)
                Else
                    ' A sender of Nothing is ignored.
                    MyBase.DialogClosed(Sender, e)
                End If
            End If
        Catch ex As Exception
            ' Unlike Save, this only logs the error and shows the user nothing.
            TextLogger.Log(CType(ex, Exception))
        End Try
    End Sub

End Class
