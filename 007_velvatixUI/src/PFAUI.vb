' Provides the edit form part for a PFA business object keyed by a pbf code and an action code,
' filling in the create, fetch, delete, copy, bind and focus hooks of the UIGenPart base. Every
' hook reads both keys trimmed from the two key text boxes. Loading binds the object and then
' resets the UI. On commit, the form saves when it is in the DataAccept state and otherwise passes
' the command to the base Execute. Create, delete, copy and amend commands clear the cached PFA
' info list.
Imports velvatix.Helper
Imports Csla
Imports Csla.Validation
Imports PBO
Imports velvatix.BO

Partial Public Class PFAUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("FormActions")

        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("PFA")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the shared _obj field, so both names always refer to the same object.
    ''' </summary>
    Private Property _PFA() As PFA
        Get
            Return _obj
        End Get
        Set(ByVal value As PFA)
            _obj = value
        End Set
    End Property

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' A blank PFA is set first so _obj is never Nothing. When args carries a non-empty ID,
        ' that instance's own GetBO replaces it with the stored object.
        _PFA = PFA.BlankPFA
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub

    Private Sub PFAUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd As Object = WP.Tag
        If _state = State.DataAccept Then
            ' Complete runs only after a successful save. A failed save leaves the form in the
            ' accept state after SendMsg reports the error.
            If SavePFA() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                PFAInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return PFA.KeyDuplicated(PbfCodeKryptonTextBox.Text.Trim, ActionCodeKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes whatever keys are currently typed, then the form rebinds and
            ' switches to amend mode.
            Dim copyOf As PFA = _PFA.ClonePFA(PbfCodeKryptonTextBox.Text.Trim, ActionCodeKryptonTextBox.Text.Trim)
            _PFA = copyOf

            BindBO()
            UIAmend()

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim rv As Boolean = False
        ' Any exception is reported through SendMsg and makes this return False, so BindBO runs
        ' only when creation succeeded.
        Try
            _PFA = BO.PFA.NewPFA(PbfCodeKryptonTextBox.Text.Trim, ActionCodeKryptonTextBox.Text.Trim)
            rv = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return rv
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim rv As Boolean = False
        Try
            _PFA = BO.PFA.GetPFA(PbfCodeKryptonTextBox.Text.Trim, ActionCodeKryptonTextBox.Text.Trim)
            rv = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return rv
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim rv As Boolean = False
        Try
            BO.PFA.DeletePFA(PbfCodeKryptonTextBox.Text.Trim, ActionCodeKryptonTextBox.Text.Trim)
            rv = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return rv
    End Function

    Private Function SavePFA() As Boolean
        Dim rv As Boolean = False
        Try
            ' ApplyEdit commits pending edits before Save. Save returns a new instance, so _PFA is
            ' reassigned and rebound; otherwise the binding source would keep the stale object.
            _PFA.ApplyEdit()
            _PFA = _PFA.Save()

            rv = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return rv
    End Function

    Protected Overrides Sub BindBO()
        PFABindingSource.DataSource = _PFA

        ' The link list shows only entries with the current PbfCode, so every action code under
        ' that pbf code is listed.
        Dim pfaInfoList = (From info In BO.PFAInfoList.GetPFAInfoList() Where info.PbfCode = _PFA.PbfCode).ToList()

        QueryLink3.LinkSource = pfaInfoList

    End Sub

    Protected Overrides Sub FocusFirstKey()
        PbfCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _PFA.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return PFAInfoList.GetMyReportDataset
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The dialog names PbfCode and ActionCode as key fields and uses a blank PFA as its
            ' template.
            Dim tidl As New TIDL(Of PFA)("PbfCode", "ActionCode", PFA.BlankPFA, SatResourceProxy.ResStr("TransferInPrompt"))
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
