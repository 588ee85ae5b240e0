' Hosts the editor for one recruitment request (HRQ). The request is held in the base class's
' shared _obj slot, reached through _HRQ, and HRQBindingSource is pointed at it so the form shows
' it. The base class drives the command flow and calls the overrides here to create, fetch, copy,
' delete, cancel and check that a request exists. CommitCommand either saves and completes the
' pending command taken from WP.Tag, or runs that command. Errors are caught and passed to
' SendMsg, and the Boolean overrides then return False.
Imports Csla.Validation
Imports velvatix.BO.HR
Imports velvatix.Helper

Namespace HR

    Public Class HRQUI
        Inherits UIGenPart

#Region "Properties"
        Public Overrides ReadOnly Property PartTitle() As String
            Get
                Return SatResourceProxy.ResStr("HRQ")
            End Get
        End Property
        ''' <summary>
        ''' Typed view of the base class's _obj, so writing either one changes the object the form
        ''' edits.
        ''' </summary>
        Private Property _HRQ() As HRQ
            Get
                Return _obj
            End Get
            Set(ByVal value As HRQ)
                _obj = value
            End Set
        End Property

        ''' <summary>
        ''' Opens on the recruitment request the arguments name, else on a blank one.
        ''' </summary>
        Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
            InitializeComponent()
            _HRQ = velvatix.BO.HR.HRQ.BlankHRQ
            ' A fetch happens only for a non-empty ID, and the fetched request replaces the blank
            ' one.
            If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
        End Sub
#End Region

        ''' <summary>
        ''' The object chosen in the constructor is first bound here, before UIReset sets the
        ''' controls' starting state.
        ''' </summary>
        Private Sub HRQUI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
            BindBO()
            UIReset()
        End Sub

        Private Sub CommitCommand() Handles MyBase.onCommandCommit
            Dim sCmd = WP.Tag
            ' In DataAccept state a failed save neither completes nor executes the command, and
            ' SaveHRQ has already reported the error; any other state executes the command
            ' directly.
            If _state = State.DataAccept AndAlso SaveHRQ() Then
                Complete(sCmd)
            ElseIf _state = State.DataAccept Then
                'Do Nothing
            Else
                Execute(sCmd)
            End If
        End Sub

        Protected Overrides Sub InvalidateInfoList(cmd As String)
            ' Only these four commands clear the cached HRQInfoList, and every other command keeps
            ' the cache.
            If cmd = "Create" _
                OrElse cmd = "Delete" _
                OrElse cmd = "Copy" _
                OrElse cmd = "Amend" Then
                HRQInfoList.InvalidateCache()
            End If
        End Sub

        Protected Overrides Function BOExists() As Boolean
            Return velvatix.BO.HR.HRQ.Exists(ReqIdKryptonTextBox.Text.Trim())
        End Function

        Protected Overrides Sub Copy()
            ' copy item
            Try
                ' The clone is bound and put in amend mode, so it is edited before anything is
                ' saved.
                Dim i As HRQ = _HRQ.CloneHRQ(0)
                _HRQ = i
                BindBO()
                UIAmend()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        Protected Overrides Function NewBO() As Boolean
            NewBO = False
            Try
                _HRQ = velvatix.BO.HR.HRQ.NewHRQ(0)
                NewBO = True
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        Protected Overrides Function GetBO() As Boolean
            GetBO = False
            Try
                _HRQ = velvatix.BO.HR.HRQ.GetBO(ReqIdKryptonTextBox.Text.Trim())
                GetBO = True
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        Protected Overrides Function DeleteBO() As Boolean
            DeleteBO = False
            Try
                ' The trimmed key is converted with ToInteger here, while GetBO and BOExists pass
                ' the trimmed string as it is.
                HRQ.DeleteHRQ(ReqIdKryptonTextBox.Text.Trim().ToInteger())
                DeleteBO = True
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        Private Function SaveHRQ() As Boolean
            SaveHRQ = False
            Try
                ' ApplyEdit commits the current edit before Save, and Save returns the saved
                ' object, so _HRQ is reassigned and rebound to keep the form from showing the
                ' pre-save instance.
                _HRQ.ApplyEdit()
                _HRQ = _HRQ.Save()
                SaveHRQ = True
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        Protected Overrides Sub BindBO()
            HRQBindingSource.DataSource = _HRQ
        End Sub

        Protected Overrides Sub FocusFirstKey()
            ReqIdKryptonTextBox.Focus()
        End Sub

        Protected Overrides Sub FocusDataFields()
            ReqNoKryptonTextBox.Focus()
        End Sub

        Protected Overrides Sub CancelEdit()
            _HRQ.CancelEdit()
        End Sub

        Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
            Return HRQInfoList.GetMyReportDataset()
        End Function

        Protected Overrides Sub TransferIn()
            Try
                ' The transfer-in dialog is keyed on ReqId and uses a blank request as its
                ' template, with _start and _seed both set to -1 before it is shown.
                Dim tidl As New TIDL(Of HRQ)("ReqId", HRQ.BlankHRQ, SatResourceProxy.ResStr("TransferInPrompt"))
                tidl._autoIndexColumn = "ReqId"
                tidl._start = -1
                tidl._seed = -1
                tidl.ShowDialog()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub
    End Class
End Namespace
