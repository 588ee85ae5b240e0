' Edits one WFT record, keyed by the text in the task id box. The constructor loads the record
' named by the command arguments, and the Load handler binds it and resets the UI. The create,
' get, delete and copy overrides each read the key box and call a WFT factory. Each override
' except delete replaces the record and rebinds it. A commit saves and completes the pending
' command in the DataAccept state, or otherwise executes it.
Namespace WF
Public Class WFTUI
    Inherits velvatix.UI.UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("WFT")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base class's _obj. Every override replaces the record through it, and
    ''' BindBO must follow each replacement so the binding source shows the new object.
    ''' </summary>
    Private Property _WFT() As velvatix.BO.WF.WFT
        Get
            Return CType(_obj, velvatix.BO.WF.WFT)
        End Get
        Set(value As velvatix.BO.WF.WFT)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' The blank record is set first, so a missing, non-numeric or unknown id still leaves a
        ' usable object. In those cases the failure is only logged.
        _WFT = velvatix.BO.WF.WFT.BlankWFT()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _WFT = velvatix.BO.WF.WFT.GetWFT(CInt(args.ID.Trim))
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub WFTUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        BindBO()
        UIReset()
    End Sub

    '--------------------------------------------------------------------------------------------------
    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' The pending command name is read from WP.Tag before branching on the state.
        Dim ax As Object = WP.Tag
        If _state = State.DataAccept Then
            ' Complete runs only when the save succeeded. SaveWFT has already reported any error.
            If SaveWFT() Then
                Complete(CStr(ax))
            End If
        Else
            Execute(CStr(ax))
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(cmd As String)
        ' Only these four commands clear the cached info list. Other commands leave it as it is.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            velvatix.BO.WF.WFTInfoList.InvalidateCache()
        End If
    End Sub


    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.WF.WFT.Exists(TaskIdKryptonTextBox.Text.Trim())
    End Function


    Protected Overrides Sub Copy()
        Try
            ' The clone takes the key typed in the task id box. The UI then switches to amend mode
            ' on the copy.
            Dim bo As velvatix.BO.WF.WFT = _WFT.CloneWFT(TaskIdKryptonTextBox.Text.Trim())
            _WFT = bo
            BindBO()
            UIAmend()
        Catch e As Exception
            SendMsg(e)
        End Try
    End Sub


    Protected Overrides Function NewBO() As Boolean
        Dim ax As Boolean = False
        Try
            _WFT = velvatix.BO.WF.WFT.NewWFT(CInt(TaskIdKryptonTextBox.Text.Trim()))
            ' The flag is set once the factory call succeeds. An exception thrown later by BindBO
            ' is reported, but True is still returned.
            ax = True
            BindBO()
        Catch e As Exception
            SendMsg(e)
        End Try
        Return ax
    End Function


    Protected Overrides Function GetBO() As Boolean
        Dim ax As Boolean = False
        Try
            _WFT = velvatix.BO.WF.WFT.GetWFT(CInt(TaskIdKryptonTextBox.Text.Trim()))
            ax = True
            BindBO()
        Catch e As Exception
            SendMsg(e)
        End Try
        Return ax
    End Function


    Protected Overrides Function DeleteBO() As Boolean
        Dim ax As Boolean = False
        Try
            velvatix.BO.WF.WFT.DeleteWFT(CInt(TaskIdKryptonTextBox.Text.Trim()))
            ax = True
        Catch e As Exception
            SendMsg(e)
        End Try
        Return ax
    End Function


    Private Function SaveWFT() As Boolean
        Dim ax As Boolean = False
        Try
            ' Pending edits are applied before saving. Save returns the object that replaces _WFT
            ' and is rebound.
            _WFT.ApplyEdit()
            _WFT = _WFT.Save()
            ax = True
            BindBO()
        Catch e As Exception
            SendMsg(e)
        End Try
        Return ax
    End Function


    Protected Overrides Sub BindBO()
        WFTBindingSource.DataSource = _WFT
        ' The label shows the description found under the key "WfCode:WfStep". For example, code
        ' AP with step 3 looks up "AP:3".
        KryptonLabel1.Text = velvatix.BO.WF.WDTInfoList.GetDescription(String.Format("{0}:{1}", _WFT.WfCode, _WFT.WfStep))
    End Sub


    Protected Overrides Sub FocusFirstKey()
        TaskIdKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        WfCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _WFT.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of DataTable)
        Return velvatix.BO.WF.WFTInfoList.GetMyReportDataset()
    End Function


    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog works on WFT records keyed by TaskId, starting from a blank
            ' template.
            Using ax As New velvatix.UI.TIDL(Of velvatix.BO.WF.WFT)("TaskId", velvatix.BO.WF.WFT.BlankWFT(), velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
                ax._start = -1
                ax._seed = -1
                ax._autoIndexColumn = "TaskId"
                ax.ShowDialog()
            End Using
        Catch e As Exception
            SendMsg(e)
        End Try
    End Sub


    Private Sub WfCodeKryptonTextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles WfCodeKryptonTextBox.TextChanged
        ' The link source is filled with WDT entries whose code matches the typed text, ignoring
        ' case and surrounding spaces, sorted by step. For example, " ap " matches "AP".
        Dim ays As System.Collections.Generic.List(Of velvatix.BO.WF.WDTInfo) = (From st As velvatix.BO.WF.WDTInfo In velvatix.BO.WF.WDTInfoList.GetWDTInfoList Where st.WfCode.Trim.Equals(WfCodeKryptonTextBox.Text.Trim, StringComparison.OrdinalIgnoreCase) Order By st.WfStep).ToList
        QueryLink1.LinkSource = ays
    End Sub

End Class
End Namespace
