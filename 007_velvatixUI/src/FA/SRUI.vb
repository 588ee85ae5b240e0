' A web form for maintaining SR records, each keyed by the text in the ratio code box. The base
' form calls the overridden hooks below to create, fetch, copy or delete a record. Each hook that
' loads a record replaces the object in the shared _obj field and rebinds it. CommitCommand either
' saves the edited record or runs the chosen command. Commands that change the set of records, and
' the report and transfer-in paths, clear the cached SRInfoList so that later reads fetch it
' again.
Imports Gizmox.WebGUI.Forms
Imports System.Text.RegularExpressions
Imports velvatix.BO.FA
Imports velvatix.BO.LA
Imports velvatix.BO
Imports Csla.Validation

Namespace FA
Public Class SRUI

    ''' <summary>
    ''' Typed view over the base form's _obj field. After any assignment, BindBO must run, or the
    ''' controls keep showing the old object.
    ''' </summary>
    Private Property _SR() As SR
        Get
            Return CType(_obj, SR)
        End Get
        Set(ByVal value As SR)
            _obj = value
        End Set
    End Property

#Region "Load"
    ''' <summary>The screen starts on a blank record.</summary>
    Public Sub New()
        InitializeComponent()
        _SR = SR.BlankSR()
    End Sub

    Private Sub SRUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call BindBO()
        Call UIReset()
        Call DecorateTextBoxes()
    End Sub

    Private Sub DecorateTextBoxes()
        Dim iNoPds As Integer = LDInfo.MaxNumOfPeriod
        ' Only shows controls and never hides them. A control in WP is shown when the first one-
        ' or two-digit run in its name is at most MaxNumOfPeriod. For example, with 12 periods,
        ' Amt05 is shown (5 ≤ 12) and Amt13 is left as it was.
        For Each ctrl As Gizmox.WebGUI.Forms.Control In WP.Controls
            If (Regex.IsMatch(ctrl.Name, "[0-9]{1,2}")) Then
                If CInt(Regex.Match(ctrl.Name, "[0-9]{1,2}").ToString) <= iNoPds Then
                    ctrl.Visible = True
                End If
            End If
        Next
    End Sub

#End Region

#Region "Database Operations"

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim sCommand As Object = WP.Tag
        ' In the data-accept state the command is completed only after a successful save. If the
        ' save fails, the error is sent and the screen stays in its current state.
        If _state = State.DataAccept Then
            If SaveSR() Then
                Complete(sCommand)
            End If
        Else
            Execute(sCommand)
            Select Case sCommand
                Case "Create", "Delete", "Copy"
                    ' These commands add or remove records, so the cached list would otherwise be
                    ' stale.
                    SRInfoList.InvalidateCache()
            End Select
        End If
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return SR.Exists(Me.RatioCodeTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The copy takes the typed code upper-cased, while NewBO and GetBO pass it only
            ' trimmed.
            Dim newBO As SR = _SR.CloneSR(RatioCodeTextBox.Text.Trim.ToUpper)
            _SR = newBO
            Call BindBO()
            Call UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim bRtn As Boolean = False
        Try
            _SR = SR.NewSR(Me.RatioCodeTextBox.Text.Trim)
            bRtn = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRtn
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim bRtn As Boolean = False
        Try
            _SR = SR.GetSR(Me.RatioCodeTextBox.Text.Trim)
            bRtn = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRtn
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim bRtn As Boolean = False
        Try
            SR.DeleteSR(Trim(Me.RatioCodeTextBox.Text.Trim))
            bRtn = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRtn
    End Function

    Private Function SaveSR() As Boolean
        Dim bRtn As Boolean = False
        Try
            _SR.ApplyEdit()
            ' Save returns a new object, which is stored and rebound. If Save throws, _SR still
            ' holds the edited object and False is returned.
            _SR = _SR.Save()
            bRtn = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return bRtn
    End Function
#End Region

#Region "UI"

    Protected Overrides Sub BindBO()
        SRBindingSource.DataSource = _SR()
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.RatioCodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.RatioNameTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _SR.CancelEdit()
    End Sub
#End Region

#Region "Report"

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        ' Cleared first so that the report lists the records as they stand now rather than a
        ' cached copy.
        SRInfoList.InvalidateCache()
        Dim iList As New List(Of SRInfo)(SRInfoList.GetSRInfoList)
        Dim s As New ObjectShredder(Of SRInfo)
        GetMyReportDataset = New List(Of DataTable)
        ' ObjectShredder flattens the SRInfo list into a single DataTable, the report's only
        ' table.
        GetMyReportDataset.Add(s.Shred(iList, Nothing, LoadOption.OverwriteChanges))
    End Function
#End Region


#Region "Transfer In Window"
    Protected Overrides Sub TransferIn()
        Try
            SRInfoList.InvalidateCache()
            Dim wTIDL As New TIDL(Of SR)("RatioCode", SR.BlankSR, velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            wTIDL.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
