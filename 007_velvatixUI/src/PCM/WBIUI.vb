' Runs a screen for viewing, creating, copying, amending, deleting and unlocking a WBI item, which
' is held in the base class's shared _obj field and bound to a binding source. The constructor
' picks the item: the one handed in, one loaded by id, or a blank one. Load maps short commands,
' binds, then enters amend or reset mode. RouteCommand stores the pending command in WP.Tag and
' opens a ValueSelector named after that command when a parent must be picked. DialogClosed reads
' that name back to either clone the item or create a child, and CommitCommand later saves or
' executes the pending command.
Imports velvatix.BO
Imports velvatix.BO.PCM
Imports velvatix.Helper

Namespace PCM
Public Class WBIUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("WBI")
        End Get
    End Property

    'Local Data
    Private Property _WBI() As WBI
        Get
            ' Typed view over the base's _obj, so assigning _WBI changes the object every base
            ' routine works on.
            Return Me._obj
        End Get
        Set(ByVal value As WBI)
            Me._obj = value
        End Set
    End Property

    ''' <summary>Set where the screen is opened with a item to amend; a successful save clears it.</summary>
    Private _OpenInAmendMode As Boolean

    ''' <summary>
    ''' Opens the item handed on, for amending (as the inquiry hands a new or chosen one on), or
    ''' the one the id names; a blank one otherwise.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' Starting blank keeps _WBI from being Nothing when args is Nothing or the lookup fails,
        ' because BindBO and UIAmend read its fields.
        _WBI = WBI.BlankWBI()
        If args Is Nothing Then Return
        If TypeOf args.BO Is WBI Then
            _WBI = CType(args.BO, WBI)
            _OpenInAmendMode = True
        ElseIf Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' A failed fetch is only logged, so the screen opens on the blank item instead of
                ' failing.
                _WBI = WBI.GetWBI(args.ID.Trim)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub WBIUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Maps the short codes a user types to action-bar command names; for example "XLF" runs
        ' ExcelF and "ZU" runs UnLock.
        ActionBar1.ShortCmdMap = _
            <maps partID="WBI">
                <map shortCmd="C" barCmd="Create"/>
                <map shortCmd="A" barCmd="Amend"/>
                <map shortCmd="D" barCmd="Delete"/>
                <map shortCmd="O" barCmd="Copy"/>
                <map shortCmd="V" barCmd="Query"/>
                <map shortCmd="F" barCmd="First"/>
                <map shortCmd="N" barCmd="Next"/>
                <map shortCmd="B" barCmd="Previous"/>
                <map shortCmd="L" barCmd="Last"/>
                <map shortCmd="R" barCmd="Report"/>
                <map shortCmd="I" barCmd="Print"/>
                <map shortCmd="X" barCmd="Exit"/>
                <map shortCmd="XL" barCmd="Excel"/>
                <map shortCmd="XLF" barCmd="ExcelF"/>
                <map shortCmd="RAU" barCmd="ReportAudit"/>
                <map shortCmd="ZC" barCmd="ClearDown"/>
                <map shortCmd="ZV" barCmd="ZView"/>
                <map shortCmd="ZU" barCmd="UnLock"/>
                <map shortCmd="CS" barCmd="CreateSuppress"/>
            </maps>
        ' Binding comes before UIAmend because UIAmend reads WbsStatus from the bound item.
        Me.BindBO()
        If _OpenInAmendMode Then
            UIAmend()
        Else
            UIReset()
        End If
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' A refresh reloads by the id box, which would discard edits to an item handed in for
        ' amending, so it is skipped until a save clears the flag.
        If Not _OpenInAmendMode Then
            GetBO()
        End If
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' Holds the command that RouteCommand stored, such as "Create" or "Delete".
        Dim cmd As Object = WP.Tag
        ' In DataAccept state a commit saves, and Complete runs only when the save succeeded; a
        ' failed save leaves the screen in edit with the message shown.
        If _state = State.DataAccept Then
            If SaveWBI() Then
                Complete(cmd)
                ' This is reset only after a successful save, so RefreshUIPart reloads the item
                ' again.
                _OpenInAmendMode = False
            End If
        Else
            Execute(cmd)
            Select Case cmd
                Case "Create", "Delete", "Copy", "Amend"
                    ' These commands change the stored set, so the cached info list is cleared and
                    ' later pickers and titles reread it.
                    WBIInfoList.InvalidateCache()
            End Select
        End If
    End Sub

    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
        ' Only a status of exactly "Locked" keeps status, code and analysis read-only in amend;
        ' any other value, including empty, makes them editable.
        If _WBI.WbsStatus = "Locked" Then
            WbsStatusKryptonTextBox.ReadOnlyMode()
            WbsCodeKryptonTextBox.ReadOnlyMode()
            AnalysisPanel.ReadOnlyMode()
        Else
            WbsStatusKryptonTextBox.ToEditMode()
            WbsCodeKryptonTextBox.ToEditMode()
            AnalysisPanel.ToEditMode()
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' Recorded before the switch so CommitCommand can read the pending command later.
        WP.Tag = cmd
        Try
            Select Case cmd
                Case "Create"
                    ' The selector's name is set from cmd, and DialogClosed relies on it to tell
                    ' "Create" from "Copy".
                    ValueSelector.SelectValue( _
                        WBIInfoList.GetWBIInfoList_Non_BI, _
                        Me, _
                        SatResourceProxy.ResStr("Select Parent WBI Item"), _
                        cmd, Nothing, Nothing, "")
                Case "Copy"
                    If _WBI Is Nothing Then
                        SendMsg(SatResourceProxy.ResStr("Select an WBS element first"))
                    Else
                        ValueSelector.SelectValue( _
                        WBIInfoList.GetWBIInfoList_Non_BI, _
                        Me, _
                        SatResourceProxy.ResStr("Select Parent WBI Item"), _
                        cmd, Nothing, Nothing, "")
                    End If
                Case PCMAction._Milestones
                    ' BOExists checks the id in the text box, not _WBI, so both the stored item
                    ' and the budget flag must hold.
                    If BOExists() AndAlso _WBI.IsBdgItem Then
                        _WBI.CreateMyMilestones()
                        SendCmd("MST", String.Empty)
                    Else
                        SendMsg(SatResourceProxy.ResStr("Milestones used for budget item only"))
                    End If
                Case "UnLock"
                    ' Does nothing unless the item is locked; otherwise clears the status and
                    ' saves immediately, with no commit step.
                    If _WBI Is Nothing OrElse _WBI.WbsStatus <> "Locked" Then
                    Else
                        _WBI.WbsStatus = String.Empty
                        _WBI.ApplyEdit()
                        _WBI.Save(True)
                        SendMsg(SatResourceProxy.ResStr("WBS Itemt# {0} has been un-locked."), _WBI.WbsCode)
                    End If
                Case "Delete"
                    ' Delete runs through the commit path at once and then completes, with no
                    ' separate accept step.
                    CommitCommand()
                    Me.Complete(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Restores the cursor whether or not the command threw.
        Me.Cursor = Cursors.Arrow
    End Sub

    ' Oject Management
    Protected Overrides Function BOExists() As Boolean
        ' Existence is judged by the trimmed id typed in the box, not by the loaded item.
        Return WBI.Exists(WbsIdKryptonTextBox.Text.Trim())
    End Function

    Protected Overrides Function NewBO() As Boolean
        Dim res As Boolean = False
        Try
            ' On any exception this returns False after reporting it, and the previous _WBI stays
            ' bound.
            _WBI = WBI.NewWBI(WbsIdKryptonTextBox.Text.Trim())
            res = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return res
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim res As Boolean = False
        Try
            ' Reloads from the trimmed id text; on failure the old item stays and False is
            ' returned.
            _WBI = WBI.GetWBI(WbsIdKryptonTextBox.Text.Trim())
            res = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return res
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim res As Boolean = False
        Try
            ' Removes by id text only; _WBI is left as it was for the caller to replace.
            WBI.DeleteWBI(WbsIdKryptonTextBox.Text.Trim())
            res = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return res
    End Function

    Private Function SaveWBI() As Boolean
        Dim res As Boolean = False
        Try
            _WBI.ApplyEdit()
            ' Save returns the stored item, which replaces _WBI so the binding shows what was
            ' actually saved.
            _WBI = _WBI.Save()
            res = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return res
    End Function

    ' UI Management
    Protected Overrides Sub BindBO()
        WBIBindingSource.DataSource = _WBI
        ' An item with no id shows the plain part title; otherwise the title becomes "WBI(label)"
        ' using the cached info list.
        If String.IsNullOrEmpty(_WBI.WbsId) Then
            Me.Text = PartTitle
        Else
            Me.Text = String.Format( _
                "{0}({1})", _
                SatResourceProxy.ResStr("WBI"), _
                WBIInfoList.GetWBIInfo(_WBI.WbsId).GetMyLabel)
        End If
    End Sub

    Protected Overrides Sub FocusFirstKey()
        WbsCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        WbsCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Rolls the bound item back to its state before editing began.
        _WBI.CancelEdit()
    End Sub

    ' Reporting
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return WBIInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog works on the "WbsId" key with a blank WBI as template and is
            ' disposed when it closes.
            Using transferDialog As New TIDL(Of WBI)("WbsId", WBI.BlankWBI, SatResourceProxy.ResStr("TransferInPrompt"))
                transferDialog.ShowDialog()
            End Using
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is ValueSelector Then
                Dim valueselect As ValueSelector = CType(Sender, ValueSelector)
                Select Case valueselect.Name
                    Case "Copy"
                        Dim selectedStr As String = valueselect.ReturnID
                        ' With nothing picked, the current item's family is used as parent; for
                        ' example a parent "A.1" gives the new id "A.1._#Next#_".
                        If String.IsNullOrEmpty(selectedStr) Then
                            selectedStr = _WBI.WbsId.Family
                        End If
                        Dim newWbsId As String = String.Format("{0}.{1}", selectedStr, "_#Next#_")
                        Dim newwbi As WBI = _WBI.CloneWBI(newWbsId)
                        _WBI = newwbi
                        BindBO()
                        UIAmend()
                    Case "Create"
                        Dim NewWBI As WBI
                        Dim selectedStr As String = valueselect.ReturnID
                        ' The new child is bound before ApplyPreset and UIAmend run, so both act
                        ' on it.
                        NewWBI = WBI.NewChildWBI(selectedStr)
                        _WBI = NewWBI
                        BindBO()
                        ApplyPreset()
                        UIAmend()
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


End Class
End Namespace
