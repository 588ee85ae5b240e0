' Provides an editing form for one ART record, built on UIGenPart, which drives the command flow
' and calls the overridden hooks here. The constructor loads or blanks the record, and Load binds
' it to ARTBindingSource. The key text box supplies the id for the exists, new, get, copy and
' delete operations. Each operation that replaces the held object rebinds, so the controls follow
' the current instance. Commits either save the edit or hand the command to Execute, and reports
' read a freshly reloaded info list.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.FA

Namespace FA
Public Class ARTUI

    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("ART")
        End Get 
    End Property

    ''' <summary>
    ''' Wraps the base class's _obj typed as ART, so assigning here also replaces the object the
    ''' base class works on.
    ''' </summary>
    Private Property _ART() As BO.FA.ART
        Get
            Return _obj
        End Get
        Set(ByVal value As BO.FA.ART)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens the record the id names; without one (or one not on file) a blank record.</summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' The blank record is assigned first, so _ART is never Nothing even when the lookup below
        ' throws and the failure is only logged.
        _ART = BO.FA.ART.BlankART()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _ART = _ART.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    Private Sub NAUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()
        Me.UIReset()
    End Sub

#Region "Control Specific CMD Routines"

    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' WP.Tag holds the pending command as an Object, so the comparisons below are late-bound
        ' string comparisons.
        Dim lCmd As Object = WP.Tag
        ' On a failed save SendMsg has already reported the error and the form stays as it is. The
        ' Exit Sub means the cache check below runs only for commands passed to Execute.
        If _state = State.DataAccept Then
            If SaveART() Then
                Complete(lCmd)
            Else 'ART has errors, so redisplay
                
            End If
            Exit Sub
        Else
            Me.Execute(lCmd)
        End If
        'PCS-217 Cache invalidation after Create,Delete,Copy,Amend
        If lCmd = "Create" OrElse _
            lCmd = "Delete" OrElse _
            lCmd = "Copy" OrElse _
            lCmd = "Amend" Then

            ' These four commands change which records exist, so the shared list cache must be
            ' reloaded on its next read.
            BO.FA.ARTInfoList.InvalidateCache()
        End If
    End Sub


    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        ' PageDown and PageUp step through the ARTNavigator tabs, and any other command falls
        ' through to the base class routing.
        Select Case cmd
            Case "PageDown"
                TabControlExtension.SelectNextPage(ARTNavigator, True)
            Case "PageUp"
                TabControlExtension.SelectPreviousPage(ARTNavigator, True)
            Case Else
                MyBase.RouteCommand(cmd)
        End Select
    End Sub

#End Region

#Region "Overriden CORE Control Routines"

    Protected Overrides Function BOExists() As Boolean
        Return BO.FA.ART.Exists(AssetTemplateKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Dim oART As BO.FA.ART
        Try
            ' The clone takes its new key from the key text box, then goes straight to amend mode.
            oART = _ART.CloneART(AssetTemplateKryptonTextBox.Text.Trim)
            _ART = oART
            BindBO()
            UIAmend() 'go straight to amend so the old key is disabled 
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' Stays False unless creation succeeds; errors are shown through SendMsg rather than
        ' rethrown, so the base class only sees False.
        NewBO = False
        Try
            _ART = BO.FA.ART.NewART(AssetTemplateKryptonTextBox.Text.Trim)
            NewBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Function

    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            _ART = BO.FA.ART.GetART(AssetTemplateKryptonTextBox.Text.Trim)
            GetBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        DeleteBO = False
        Try
            BO.FA.ART.DeleteART(AssetTemplateKryptonTextBox.Text.Trim)
            DeleteBO = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Private Function SaveART() As Boolean
        SaveART = False
        Try
            ' ApplyEdit commits pending bound edits before Save. The object Save returns replaces
            ' _ART and is rebound, so later edits act on the saved instance.
            _ART.ApplyEdit()
            _ART = _ART.Save()
            SaveART = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Sub BindBO()
        ARTBindingSource.DataSource = _ART
    End Sub

    Protected Overrides Sub FocusFirstKey()
        AssetTemplateKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        LookupKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Discards the uncommitted edits on the held object.
        _ART.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        ' 1) get business objects collection from factory (or just one business object if report usess single object)
        ARTInfoList.InvalidateCache()

        Dim CList = ARTInfoList.GetARTInfoList().ToList

        ' 2) shred business objects collection into datatables
        Dim ol = New ObjectShredder(Of ARTInfo)()
        Dim ds = New List(Of DataTable)
        ' The whole list becomes a single table, so the report receives a one-element list.
        ds.Add(ol.Shred(CList, Nothing, LoadOption.OverwriteChanges))
        Return ds
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' Opens a modal transfer dialog keyed on the AssetTemplate field and seeded with a
            ' blank record.
            Dim oTrans As New TIDL(Of BO.FA.ART)("AssetTemplate", BO.FA.ART.BlankART(), SatResourceProxy.ResStr("TransferInPrompt"))
            oTrans.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

End Class
End Namespace
