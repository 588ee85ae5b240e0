' Shows a list of arbitrary items in a dialog and turns the rows the user picks into one code
' string for a target control. SelectValues is the shared entry point: it checks the target, works
' out a short command, filters the items, remembers the target's current text and opens the
' dialog. RouteCommand handles the "Select" and "SelectAll" commands. Both collect the chosen row
' objects into _returnList, join their codes, set ReturnID and Code, pass Code to FillReturnValue,
' save the list layout and close with OK.
#Region " Imports "

Imports velvatix.Remote
Imports DevExpress.XtraPivotGrid

Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Imports velvatix.Helper.DevxControlContext

#End Region 'Imports

Partial Public Class DiscretSelector

    Inherits ValueSelector

#Region " Constructor "

    ''' <summary>
    ''' Parameterless constructor: only sets up the designer controls and column generation, and
    ''' leaves the item list unset.
    ''' </summary>
    Friend Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call. 
        ListView1.AutoGenerateColumns = True
    End Sub
    ''' <summary>
    ''' The prompt becomes the dialog caption, and the filter only replaces filterCode when it is
    ''' non-empty.
    ''' </summary>
    Public Sub New(ByVal list As IEnumerable, Optional ByVal prompt As String = "", Optional ByVal filter As String = "")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call. 
        ListView1.AutoGenerateColumns = True

        ' Copies the enumerable into a List(Of Object) so the items are enumerated once and can
        ' later be matched back to list rows by DataRow(_list).
        Dim _InfoList = New List(Of Object)
        For Each i In list
            _InfoList.Add(i)
        Next
        Me._list = _InfoList
        Me.Text = prompt

        If Not String.IsNullOrEmpty(filter) Then
            Me.filterCode = filter
        End If

        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterParent
    End Sub

#End Region ' Constructor --------------------------------------------------------------

#Region " Properties "

    ''' <summary>
    ''' Holds the selected row objects, not their codes. Select and SelectAll fill it anew before
    ''' the dialog closes.
    ''' </summary>
    Public _returnList As New List(Of Object)

#End Region ' Properties --------------------------------------------------------------

#Region " Form Events "

    ''' <summary>
    ''' Turns on the checkbox column so several rows can be ticked for the "Select" command, and
    ''' gives the list keyboard focus.
    ''' </summary>
    Private Sub DiscretSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ListView1.ShowSelectColumn
        ListView1.Focus()
        btnSelectAll.Visible = True

    End Sub

#End Region ' Form Events -------------------------------------------------------------

    ''' <summary>
    ''' Handles only "Select" and "SelectAll" and passes every other command to the base class. An
    ''' exception is logged, so if it occurs before Close the dialog stays open.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "SelectAll"
                    _returnList.Clear()
                    For Each ltm As ListViewItem In ListView1.Items
                        ' DataRow(_list) maps a list row back to its object in _list. Rows without
                        ' a match are skipped instead of adding Nothing.
                        If ltm.DataRow(_list) IsNot Nothing Then
                            _returnList.Add(ltm.DataRow(_list))
                        End If
                    Next

                    ' IInfo items contribute their trimmed Code and other items their trimmed
                    ' ToString. For example, codes " A" and "B " give "<<A,B".
                    Dim Codes = New List(Of String)
                    For Each item In _returnList
                        If TypeOf (item) Is IInfo Then
                            Codes.Add(CType(item, IInfo).Code.Trim)
                        Else
                            Codes.Add(item.ToString.Trim)
                        End If
                    Next
                    ' With nothing collected, both values become empty instead of a bare "<<".
                    If Codes.Count > 0 Then
                        ReturnID = "<<" + String.Join(",", Codes.ToArray)
                        Code = "<<" + String.Join(",", Codes.ToArray)
                    Else
                        ReturnID = String.Empty
                        Code = String.Empty
                    End If
                    FillReturnValue(Code)

                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    ' The layout is saved under GetMyLayoutCode before closing, so the next
                    ' selector with that code can restore it.
                    ListView1.SaveLayout(GetMyLayoutCode)
                    Me.Close()
                Case "Select"
                    _returnList.Clear()
                    ' Unlike SelectAll, only the ticked rows are taken.
                    For Each ltm As ListViewItem In ListView1.GetCheckedRows
                        If ltm.DataRow(_list) IsNot Nothing Then
                            _returnList.Add(ltm.DataRow(_list))
                        End If
                    Next
                    ' If no row is ticked, the focused row is used, so a plain single pick still
                    ' returns a value.
                    If _returnList.Count = 0 AndAlso ListView1.CurrentRow IsNot Nothing AndAlso ListView1.CurrentRow.DataRow(_list) IsNot Nothing Then
                        _returnList.Add(ListView1.CurrentRow.DataRow(_list))
                    End If
                    Dim Codes = New List(Of String)
                    For Each item In _returnList
                        If TypeOf (item) Is IInfo Then
                            Codes.Add(CType(item, IInfo).Code.Trim)
                        Else
                            Codes.Add(item.ToString.Trim)
                        End If
                    Next
                    If Codes.Count > 0 Then
                        ReturnID = "<<" + String.Join(",", Codes.ToArray)
                        Code = "<<" + String.Join(",", Codes.ToArray)
                    Else
                        ReturnID = String.Empty
                        Code = String.Empty
                    End If
                    FillReturnValue(Code)

                    Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                    ListView1.SaveLayout(GetMyLayoutCode)
                    Me.Close()
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a selector for infoList bound to TargetControl; filters narrow the list first, and
    ''' pData travels with the dialog as _attachedData.
    ''' </summary>
    Public Shared Sub SelectValues(ByVal infoList As IEnumerable, ByVal TargetControl As Control,
                            Optional ByVal prompt As String = "",
                            Optional ByVal FromCommand As String = "",
                            Optional ByVal pData As Object = Nothing,
                            Optional ByVal filters As Dictionary(Of String, String) = Nothing,
                            Optional ByVal Shortcommand As String = "")
        ' A missing or disabled target makes the call do nothing, and no dialog appears.
        If TargetControl Is Nothing Then Exit Sub
        If Not TargetControl.Enabled Then Exit Sub

        ' An explicit Shortcommand wins; only an empty one is derived from the list.
        If String.IsNullOrEmpty(Shortcommand) Then ' possibly get the shortcommand from the infoList IEnumerable
            Shortcommand = DetectPartCommand(infoList)
        End If

        infoList = FilterInfoList(infoList, filters)

        ' store current Value as oldValue to know if the selected Value differs from the current Value
        Dim oldValue As String = String.Empty
        ' Only TextBox targets supply an old value; for any other control oldValue stays empty.
        If TypeOf TargetControl Is Gizmox.WebGUI.Forms.TextBox Then
            oldValue = TargetControl.Text
        End If

        ' now create and execute the selector

        Dim selector As New DiscretSelector(infoList, prompt) With {.oldValue = oldValue, .Name = FromCommand, ._attachedData = pData}
        With selector
            ._targetControl = TargetControl
            .InfoListShortCommand = Shortcommand
            .Name = StrUtilities.Nz(FromCommand, ._sourceCode)                                 ' just to identify the selector.

            ' include it in the modaless form array of the dialog in order to execute programms call from the dialog
            Dim parentDialogHandler As IDialogClosing = TargetControl.MyDialogHandler
            ' Hooks the parent dialog's DialogClosed to this selector's FormClosing, so the parent
            ' is told when the selector closes.
            If parentDialogHandler IsNot Nothing Then
                AddHandler .FormClosing, AddressOf parentDialogHandler.DialogClosed
            End If
            .ShowDialog()
            .ListView1.Focus()
        End With

    End Sub

End Class
