' A multi-pick form built on ValueSelector: the given list is copied into _list, and the Load
' handler turns on the select column and multi-select. The "Select" command collects a code from
' every checked row, or from the current row if none is checked, and joins them with "|". The
' first SelectValues shows the form modally and returns the joined codes, or the start value if
' the dialog is not OK. The second binds the form to a target control and attaches a FormClosing
' handler, through which the result is delivered. Commands other than "Select" go to the base
' RouteCommand.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Partial Public Class MultiValueSelector
    Inherits ValueSelector

    ''' <summary>
    ''' Leaves _list unset, so a list must be assigned before use.
    ''' </summary>
    Friend Sub New()
        InitializeComponent()
        ListView1.AutoGenerateColumns = True
    End Sub

    Public Sub New(ByVal list As IEnumerable, Optional ByVal prompt As String = "", Optional ByVal filter As String = "")
        InitializeComponent()
        ListView1.AutoGenerateColumns = True
        '
        Dim theList As New List(Of Object)
        For Each Info As Object In list
            theList.Add(Info)
        Next
        _list = theList
        Me.Text = prompt
        If Not String.IsNullOrEmpty(filter) Then
            ' filterCode is replaced only when a filter is given.
            Me.filterCode = filter
        End If

        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>
    ''' The joined result, which the first SelectValues reads after the dialog closes.
    ''' </summary>
    Private _codes As String = String.Empty

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Select" ' Enter Key
                    Dim codes As New List(Of String)
                    ' Checked rows take priority; the current row is used only when nothing is
                    ' checked.
                    If ListView1.GetCheckedRows.Count > 0 Then
                        For Each vrow As ListViewItem In ListView1.GetCheckedRows
                            Dim r As Object = vrow.DataRow(_list)
                            If r Is Nothing Then Continue For
                            ' IInfo gives its Code, DataRowView the text of its first column, and
                            ' anything else its ToString; checked rows with codes "A1" and "B2"
                            ' give "A1|B2".
                            If TypeOf (r) Is IInfo Then
                                codes.Add(CType(r, IInfo).Code)
                            ElseIf TypeOf (r) Is DataRowView Then
                                Dim code As String = CType(r, DataRowView).Item(0).ToString
                                ' Assume that the first column is always value, this is code of list.
                                codes.Add(code)
                            Else
                                codes.Add(r.ToString)
                            End If
                        Next
                    Else
                        ' With nothing checked and no usable current row, codes stays empty, yet
                        ' the form still closes with OK and an empty result.
                        If Me.ListView1.CurrentRow Is Nothing OrElse Me.ListView1.CurrentRow.DataRow(_list) Is Nothing Then
                        Else
                            Dim r As Object = Me.ListView1.CurrentRow.DataRow(_list)

                            If TypeOf (r) Is IInfo Then
                                codes.Add(CType(r, IInfo).Code)
                            ElseIf TypeOf (r) Is DataRowView Then
                                Dim code As String = CType(r, DataRowView).Item(0).ToString
                                ' Assume that the first column is always value, this is code of list.
                                codes.Add(code)
                            Else
                                codes.Add(r.ToString)
                            End If
                        End If
                    End If
                    If codes.Count > 0 Then
                        _codes = String.Join("|", codes.ToArray)
                    Else
                        _codes = String.Empty
                    End If
                    FillReturnValue(_codes)
                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    ' The layout is saved under GetMyLayoutCode unless a reset was requested.
                    If _resetLayout = False Then Me.ListView1.SaveLayout(Me.GetMyLayoutCode)
                    Me.Close()

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' A failure is logged and the form closed; if it happened after DialogResult was set,
            ' the result is still OK.
            TextLogger.Log(ex)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The modal form, for callers that wait for the choice: the codes picked ("A1|B2"), or the
    ''' starting value when cancelled.
    ''' </summary>
    Public Shared Function SelectValues(ByVal infoList As IEnumerable, ByVal prompt As String, ByVal startValue As String) As String
        Using sel As New MultiValueSelector(infoList, prompt)
            sel.oldValue = startValue
            ' Any result other than OK returns startValue unchanged, e.g. "X" stays "X" on Cancel.
            If sel.ShowDialog() = Gizmox.WebGUI.Forms.DialogResult.OK Then Return sel._codes
        End Using
        Return startValue
    End Function

    Private Sub MultiValueSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ListView1.ShowSelectColumn

        Me.ListView1.MultiSelect = True

    End Sub

    Public Shared Sub SelectValues(ByVal infoList As IEnumerable, ByVal TargetControl As Control, _
                            Optional ByVal prompt As String = "", _
                            Optional ByVal FromCommand As String = "", _
                            Optional ByVal pData As Object = Nothing, _
                            Optional ByVal filters As Dictionary(Of String, String) = Nothing, _
                            Optional ByVal Shortcommand As String = "")
        ' A missing or disabled target, or a null list, returns without showing anything.
        If TargetControl Is Nothing Then Return
        If Not TargetControl.Enabled Then Return

        If infoList Is Nothing Then Return
        If String.IsNullOrEmpty(Shortcommand) Then
            Shortcommand = DetectPartCommand(infoList)
        End If
        infoList = FilterInfoList(infoList, filters)

        ' Panel targets start from an empty value; others start from their current Text.
        Dim oldValue As String = If(TypeOf (TargetControl) Is Panel, String.Empty, TargetControl.Text)

        Dim ValSel As MultiValueSelector = New MultiValueSelector(infoList, prompt)
        ValSel.oldValue = oldValue
        ValSel._attachedData = pData

        With ValSel
            ._targetControl = TargetControl
            .Name = velvatix.Helper.StrUtilities.Nz(FromCommand, "NoName")
            .InfoListShortCommand = Shortcommand
            ._sourceCode = Shortcommand
            ' The target's own dialog handler receives the closing event; without one, the main
            ' form, cast to IPartHost, receives it.
            Dim handler As IDialogClosing = ControlExtensions.MyDialogHandler(TargetControl)
            If Not handler Is Nothing Then
                AddHandler .FormClosing, AddressOf handler.DialogClosed
            Else
                AddHandler .FormClosing, AddressOf CType(VWGContext.Current.MainForm, IPartHost).DialogClosed
            End If
            ' The result is not read here; it reaches the caller through the FormClosing handler
            ' attached above.
            .ShowDialog()
            .ListView1.Focus()
        End With
    End Sub

End Class
