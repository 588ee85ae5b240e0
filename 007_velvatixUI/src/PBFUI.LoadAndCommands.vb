' Edit part for a PBF object, held in the base class's _obj field. The constructor starts from a
' blank object and may load one by ID. Load binds that object to PBFBindingSource and resets the
' UI. The base-class hooks for new, get, delete and copy all use the trimmed code textbox and
' rebind after replacing the object. Commit saves while in the DataAccept state and otherwise
' executes the command in WP.Tag; errors go to SendMsg instead of propagating.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper
Partial Public Class PBFUI
    Inherits velvatix.UI.UIGenPart

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("UserForm")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("PBF")
        End Get
    End Property

    ''' <summary>
    ''' This wraps the inherited _obj, so assigning it replaces the object the base class works on;
    ''' BindBO must follow before the form shows the new object.
    ''' </summary>
    Private Property _PBF() As PBF
        Get
            Return _obj
        End Get
        Set
            _obj = Value
        End Set
    End Property

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _PBF = PBF.BlankPBF
        ' The load is called on the blank instance; with null args or an empty ID the blank object
        ' is kept.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub

    Private Sub PBFUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetNavBehaviours(PBFNavigator)
        PBFNavigator.SelectedTab = navForm
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd As Object = WP.Tag
        If _state = State.DataAccept Then
            ' Complete runs only after a successful save, but ReloadUDF below is still sent for
            ' Create or Copy when the save failed.
            If SavePBF() Then
                Complete(cmd)
            End If
            If cmd = "Create" OrElse cmd = "Copy" Then
                SendCmd("ReloadUDF")
            End If
        Else
            Execute(cmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only commands that change records clear the cached info list; any other command
            ' leaves it as is.
            Case "Create", "Delete", "Copy", "Amend"
                PBFInfoList.InvalidateCache()
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Design"
                    If BOExists() Then
                        ' With no report template, design goes to FDUI for this code; otherwise a
                        ' dummy template is made if absent and then its resolved path is opened.
                        If String.IsNullOrEmpty(_PBF.ReportTemplate) Then
                            SendCmd("FDUI", _PBF.PbfCode)
                        Else
                            FlexelReporter.BuildDummyTemplateIfNotExists(_PBF.ReportTemplate)
                            Dim templatePath As String = FlexcelRepository.GetTemplateName(_PBF.ReportTemplate)

                            Process_Start(templatePath)
                        End If

                    End If
                Case "FormActions"
                    If BOExists() Then
                        SendCmd("PFAUI", _PBF.PbfCode)
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' This checks the typed code, trimmed, not the code of the bound object.
        Return PBF.Exists(PbfCodeKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the typed code as its new key, and UIAmend then leaves it open for
            ' editing.
            Dim x = _PBF.ClonePBF(PbfCodeKryptonTextBox.Text.Trim)
            _PBF = x
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' ok stays False when an exception is caught, so the caller sees failure after the message
        ' is shown.
        Dim ok As Boolean
        Try
            _PBF = PBF.NewPBF(PbfCodeKryptonTextBox.Text.Trim)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean
        Try
            _PBF = PBF.GetPBF(PbfCodeKryptonTextBox.Text.Trim)
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim ok As Boolean
        Try
            PBF.DeletePBF(PbfCodeKryptonTextBox.Text.Trim)
            ' ReloadUDF is sent only if the delete did not throw.
            SendCmd("ReloadUDF")
            ok = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function

    Private Function SavePBF() As Boolean
        Dim ok As Boolean = False
        Try
            ' Pending edits are applied before Save; if either throws, ok stays False and the form
            ' is not rebound.
            _PBF.ApplyEdit()
            _PBF.Save()
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)

        End Try
        Return ok
    End Function

    Protected Overrides Sub BindBO()
        PBFBindingSource.DataSource = _PBF
    End Sub

    Protected Overrides Sub FocusFirstKey()
        PbfCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _PBF.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return PBFInfoList.GetMyReportDataset
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog gets its own blank PBF and is shown modally, apart from the
            ' bound object.
            Dim x = New TIDL(Of velvatix.BO.PBF)("PbfCode", PBF.BlankPBF, SatResourceProxy.ResStr("TransferInPrompt"))
            x.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Sub MarketKryptonTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DocValue1NameKryptonTextBox.Enter, P1KryptonTextBox.Enter
        ' Only in the Edit stage does entering either textbox bring up the tab that holds it.
        If _uiStage = PartStages.Edit Then
            velvatix.UI.TabControlExtension.ShowPageContainsControl(DirectCast(sender, Gizmox.WebGUI.Forms.Control))
        End If
    End Sub

End Class
