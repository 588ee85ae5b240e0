Namespace HR
Public Class EPDUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("EPD")
        End Get
    End Property

    Private Property _EPD As BO.HR.EPD
        Get
            Return Me._obj
        End Get
        Set(ByVal Value As BO.HR.EPD)
            Me._obj = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the posting profile line the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _EPD = velvatix.BO.HR.EPD.BlankEPD
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub

    ' ----------------------------------------------------------------------
    ' UI Load and initial set up
    ' ----------------------------------------------------------------------
    Private Sub EPDUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialise the source lookup
        SourceLink.LinkSource = BO.BOFactory.GetPropInfoList(GetType(BO.HR.EEVInfo))

        ' Bind the BO to the form
        BindBO()

        ' Set the UI to its initial state
        UIReset()
    End Sub
    ''' <summary>
    ''' The target lookup depends on the BO's MyTarget, so it is rebuilt on every bind, while the
    ''' source lookup is set once at load.
    ''' </summary>
    Private Sub LoadFields()

        ' Define the lookup targets from the BO's target type
        TargetLink.LinkSource = BO.BOFactory.GetPropInfoList(BO.BOFactory.GetBOType(_EPD.MyTarget))

    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd As Object = WP.Tag

        ' If the form is in DataAccept State, you want to save before completion, otherwise just execute the command
        If _state = State.DataAccept Then
            ' Complete runs only when the save succeeds. A failed save keeps the form in
            ' DataAccept and reports the error through SendMsg.
            If SaveEPD() Then Complete(CStr(cmd))
        Else
            Execute(CStr(cmd))
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Invalidate the Info list caches if anything might have changed
        Select Case cmd
            ' Only these commands can change the stored lines, so other commands keep the cached
            ' list.
            Case "Create", "Delete", "Copy", "Amend"
                BO.HR.EPDInfoList.InvalidateCache()
        End Select
    End Sub
    ' ----------------------------------------------------------------------
    ' BO Management 
    ' ----------------------------------------------------------------------

    Protected Overrides Function BOExists() As Boolean
        ' The key is "EphId:LineNo" built from the trimmed key boxes, the same form Copy passes to
        ' CloneEPD.
        Return BO.HR.EPD.Exists(String.Format("{0}:{1}", EphIdKryptonTextBox.Text.Trim, LineNoKryptonTextBox.Text.Trim))
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The copy takes its new key from the key boxes, so for example EphId "A1" and LineNo
            ' "3" give "A1:3".
            Dim work As BO.HR.EPD = _EPD.CloneEPD(String.Format("{0}:{1}", EphIdKryptonTextBox.Text.Trim, LineNoKryptonTextBox.Text.Trim))
            ' The copy replaces the current BO. The source line is left as it was and is not
            ' saved.
            _EPD = work

            ' Bind the BO to the form controls
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' The result defaults to False, so any exception reports failure after SendMsg.
        NewBO = False
        Try
            ' create the BO and bind to the form
            _EPD = BO.HR.EPD.NewEPD(EphIdKryptonTextBox.Text.Trim, LineNoKryptonTextBox.Text.Trim)
            NewBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            ' Get the BO and bind to the form
            _EPD = BO.HR.EPD.GetEPD(EphIdKryptonTextBox.Text.Trim, LineNoKryptonTextBox.Text.Trim)
            GetBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        DeleteBO = False
        Try
            'Delete is a static method so no need to create an instance and databind
            BO.HR.EPD.DeleteEPD(EphIdKryptonTextBox.Text.Trim, LineNoKryptonTextBox.Text.Trim)
            DeleteBO = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Private Function SaveEPD() As Boolean
        SaveEPD = False
        Try
            ' End the BO edit and attempt save (unbinding is unnecessary)
            _EPD.ApplyEdit()
            _EPD.Save()
            SaveEPD = True

            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function
    Protected Overrides Sub BindBO()
        ' LoadFields reads _EPD, so the data source must be set first.
        Me.EPDBindingSource.DataSource = _EPD

        ' Load all fields once DataSource is set
        LoadFields()
    End Sub

    ' ----------------------------------------------------------------------
    ' Focus Management
    ' ----------------------------------------------------------------------

    Protected Overrides Sub FocusFirstKey()
        EphIdKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        TargetKryptonTextBox.Focus()
    End Sub

    ' ---------------------------------------------------------------------
    ' Any other management routines
    ' ---------------------------------------------------------------------

    Protected Overrides Sub CancelEdit()
        _EPD.CancelEdit()
    End Sub

    ' Returns the report dataset for this BO
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return BO.HR.EPDInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The key field names must match the EPD property names used for the key.
            Dim x As New TIDL(Of BO.HR.EPD)("EphId", "LineNo", BO.HR.EPD.BlankEPD, velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))

            x.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
