Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace ModalDialog
''' <summary>
''' Modal picker of several records of a list: SelectValues returns the codes of the checked rows
''' (or of the current row where none is checked) joined by "|"; on any result other than OK, the
''' starting value unchanged.
''' </summary>
Public Class MultiValueSelector
    Inherits ValueSelector

    Sub New(ByVal list As Object, Optional ByVal prompt As String = "")
        MyBase.New(list, prompt)
    End Sub

    Private Sub MultiValueSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ListView1.ShowSelectColumn()
        Me.ListView1.MultiSelect = True
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        If cmd <> "Select" Then
            MyBase.RouteCommand(cmd)
            Exit Sub
        End If
        Dim rows As List(Of ListViewItem) = ListView1.GetCheckedRows
        If rows.Count = 0 AndAlso ListView1.CurrentRow IsNot Nothing Then rows.Add(ListView1.CurrentRow)
        Dim codes As New List(Of String)
        For Each row As ListViewItem In rows
            Dim r As Object = row.DataRow(_list)
            If r Is Nothing Then Continue For
            If TypeOf r Is IInfo Then
                codes.Add(DirectCast(r, IInfo).Code)
            ElseIf TypeOf r Is DataRow Then
                codes.Add(DirectCast(r, DataRow).Item(0).ToString)
            ElseIf TypeOf r Is DataRowView Then
                codes.Add(DirectCast(r, DataRowView).Item(0).ToString)
            Else
                codes.Add(r.ToString)
            End If
        Next
        Code = String.Join("|", codes)
        ReturnID = Code
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Public Shared Function SelectValues(ByVal infoList As System.Collections.IEnumerable,
                                        Optional ByVal prompt As String = "",
                                        Optional ByVal pStartingValue As String = "",
                                        Optional ByVal filters As Dictionary(Of String, String) = Nothing,
                                        Optional ByVal ShortCommand As String = "") As String
        If infoList Is Nothing Then Return String.Empty
        Dim theCommand As String = If(String.IsNullOrEmpty(ShortCommand), DetectPartCommand(infoList), ShortCommand)
        infoList = FilterInfoList(infoList, filters)
        Using se As New MultiValueSelector(infoList, prompt)
            se.oldValue = pStartingValue
            se.InfoListShortCommand = theCommand
            If se.ShowDialog() = DialogResult.OK Then Return se.Code
            Return se.oldValue
        End Using
    End Function
End Class

''' <summary>
''' Modal date picker over the calendar of velvatix.UI.DateSelector: SelectValue returns the date
''' picked as yyyy-MM-dd; SelectValues adds it to the dates already given (joined by "|"). On any
''' result other than OK, the starting value unchanged.
''' </summary>
Public NotInheritable Class DateSelector
    Private Sub New()
    End Sub

    Public Shared Function SelectValue(Optional ByVal oldValue As String = "") As String
        Dim target As New TextBox With {.Text = oldValue}
        Using p As New velvatix.UI.DateSelector(SmartDate.Parse(oldValue).Date)
            p._targetControl = target
            If p.ShowDialog() = DialogResult.OK Then Return target.Text
        End Using
        Return oldValue
    End Function

    Public Shared Function SelectValues(ByVal prompt As String, Optional ByVal oldValues As String = "") As String
        Dim dates As New List(Of String)(oldValues.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries))
        Dim target As New TextBox
        Using p As New velvatix.UI.DateSelector(If(dates.Count = 0, Date.MinValue, SmartDate.Parse(dates.Last).Date))
            p.Text = prompt
            p._targetControl = target
            If p.ShowDialog() <> DialogResult.OK Then Return oldValues
        End Using
        If Not dates.Contains(target.Text) Then dates.Add(target.Text)
        Return String.Join("|", dates)
    End Function
End Class
End Namespace
