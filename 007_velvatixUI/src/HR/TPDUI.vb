' Edits one TPD record, keyed by a preset code and a line number typed into two text boxes. The
' base part drives it through overrides. NewBO, GetBO, DeleteBO, Copy and BOExists each pass the
' trimmed key text to the matching TPD call. Any object they produce replaces _obj through _TPD
' and is rebound to TPDBindingSource. A commit either saves the edited object or hands the command
' to Execute, depending on the current state.
Imports velvatix.BO.HR
Imports velvatix.Helper

Namespace HR
Partial Public Class TPDUI
    Inherits UIGenPart

#Region "Common"

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("TPD")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base field _obj. Setting it only swaps the object, so the form keeps
    ''' showing the old one until BindBO runs.
    ''' </summary>
    Private Property _TPD() As TPD
        Get
            Return DirectCast(_obj, TPD)
        End Get
        Set(ByVal value As TPD)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the preset line the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _TPD = velvatix.BO.HR.TPD.BlankTPD
        ' When an ID is given, GetBO is called on the blank instance and its result replaces it.
        ' Binding is left to the Load handler.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub

    Private Sub TPDUI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.BindBO()
        Me.UIReset()
    End Sub


    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim cmd As Object = WP.Tag
        ' In DataAccept, Complete runs only if SaveTPD returns True. A failed save leaves the form
        ' as it is, with the error already sent through SendMsg.
        If Me._state = UIGenPart.State.DataAccept Then
            If SaveTPD() Then
                Me.Complete(cmd)
            End If
        Else
            Me.Execute(cmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only these four commands change the stored rows, so only they clear the cached list.
        If cmd = "Create" OrElse cmd = "Delete" OrElse _
            cmd = "Copy" OrElse cmd = "Amend" Then
            TPDInfoList.InvalidateCache()
        End If
    End Sub
#End Region

#Region "BO Specifics"

    Protected Overrides Function BOExists() As Boolean
        ' Trimming makes "A1 " and "A1" count as the same key.
        Return TPD.KeyDuplicated(Me.PresetCodeKryptonTextBox.Text.Trim(), Me.LineNoKryptonTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Try
            ' If cloning throws, _TPD keeps the original object and the form stays unchanged.
            Dim tPD_temp As TPD = _TPD.CloneTPD(Me.PresetCodeKryptonTextBox.Text.Trim(), Me.LineNoKryptonTextBox.Text.Trim())
            _TPD = tPD_temp
            Me.BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim _rtnFlag As Boolean = False
        Try
            _TPD = TPD.NewTPD(Me.PresetCodeKryptonTextBox.Text.Trim(), _
                Me.LineNoKryptonTextBox.Text.Trim())
            ' The flag is set before BindBO, so a failure while binding still returns True.
            _rtnFlag = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return _rtnFlag
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim _rtnFlag As Boolean = False
        Try
            _TPD = TPD.GetTPD( _
                Me.PresetCodeKryptonTextBox.Text.Trim(), _
                Me.LineNoKryptonTextBox.Text.Trim())
            _rtnFlag = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return _rtnFlag
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim _rtnFlag As Boolean = False
        Try
            ' Nothing is rebound here, so _TPD still refers to the deleted object afterwards.
            TPD.DeleteTPD( _
                Me.PresetCodeKryptonTextBox.Text.Trim(), _
                Me.LineNoKryptonTextBox.Text.Trim())
            _rtnFlag = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return _rtnFlag
    End Function

    Private Function SaveTPD() As Boolean
        Dim _rtnFlag As Boolean = False
        Try
            ' ApplyEdit comes before Save so that pending field edits are included in what gets
            ' saved.
            _TPD.ApplyEdit()
            _TPD.Save()
            _rtnFlag = True
            Me.BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return _rtnFlag
    End Function

    Protected Overrides Sub BindBO()
        Me.TPDBindingSource.DataSource = Me._TPD
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.PresetCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        Me._TPD.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return TPDInfoList.GetMyReportDataset()
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The two key property names and a blank TPD are passed in as the template for the
            ' rows being transferred.
            Dim transViewUI As New TIDL(Of TPD)("PresetCode", "LineNo", _
                TPD.BlankTPD(), SatResourceProxy.ResStr("TransferInPrompt"))
            transViewUI.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
