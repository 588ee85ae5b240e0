' Edits one PRT record, identified by the PrType text box, through a form bound to
' PRTBindingSource. The constructor starts from a blank PRT. Load binds that object and resets the
' form. Each command override then replaces _PRT by creating, fetching, cloning or saving it. Each
' replacement is followed by BindBO, so the controls show the new instance. Failures in these
' commands are caught and reported through SendMsg, and the Boolean ones return False.
Imports velvatix.BO
Imports Csla
Imports velvatix.Helper
Namespace PO
Public Class PRTUI
#Region " General Part Properties "
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("PRT")
        End Get
    End Property
#End Region

#Region " BO Property and Field "
    ''' <summary>
    ''' Typed access to _obj. Replacing the object here does not update the controls by itself,
    ''' which is why every method that assigns _PRT then calls BindBO.
    ''' </summary>
    Private Property _PRT() As velvatix.BO.PO.PRT
        Get
            Return _obj
        End Get
        Set(ByVal Value As velvatix.BO.PO.PRT)
            _obj = Value
        End Set
    End Property
#End Region

#Region " Custom Method "
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _PRT = velvatix.BO.PO.PRT.BlankPRT()
        ' An id among the arguments opens that requisition type; one not found leaves the blank one.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _PRT = velvatix.BO.PO.PRT.GetPRT(args.ID)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Binds whichever object the constructor left in _PRT, which is the blank one when no id was
    ''' given or the fetch failed.
    ''' </summary>
    Private Sub PRTUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()
        UIReset()
    End Sub
    ' for delete, lock, unlock and other immediate commit command
    Private Sub CommitCommand() Handles Me.onCommandCommit
        ' The Tag holds the command name. In DataAccept state the pending edit is saved first, and
        ' the command completes only if SavePRT returned True; in any other state the command runs
        ' straight away.
        Dim actionCommand As Object = WP.Tag
        If _state = State.DataAccept Then
            If SavePRT() Then
                Complete(CStr(actionCommand))
            End If
        Else
            Execute(CStr(actionCommand))
        End If
    End Sub
    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only these four command names clear the cached PRTInfoList; any other command, such as a
        ' lock, leaves the cache as it is.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" OrElse cmd = "Amend" Then
            velvatix.BO.PO.PRTInfoList.InvalidateCache()
        End If
    End Sub
    Protected Overrides Function BOExists() As Boolean
        Return velvatix.BO.PO.PRT.Exists(PrTypeKryptonTextBox.Text.Trim())
    End Function
#End Region

#Region " Standard Business Object Execute Command "
    Protected Overrides Sub Copy()
        Try
            ' On failure the catch leaves _PRT as the original object and the form is not put into
            ' amend mode.
            Dim c As velvatix.BO.PO.PRT = _PRT.ClonePRT(PrTypeKryptonTextBox.Text.Trim())
            _PRT = c
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        Dim ok As Boolean = False
        Try
            ' These three methods use the trimmed key text, so " A " and "A" name the same record.
            _PRT = velvatix.BO.PO.PRT.NewPRT(PrTypeKryptonTextBox.Text.Trim())
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim ok As Boolean = False
        Try
            _PRT = velvatix.BO.PO.PRT.GetPRT(PrTypeKryptonTextBox.Text.Trim())
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim ok As Boolean = False
        Try
            velvatix.BO.PO.PRT.DeletePRT(PrTypeKryptonTextBox.Text.Trim())
            ok = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function
    Private Function SavePRT() As Boolean
        Dim ok As Boolean = False
        Try
            ' ApplyEdit commits the open CSLA edit level before saving. Save returns a new object,
            ' so it is reassigned and rebound; otherwise the form would keep showing the pre-save
            ' instance.
            _PRT.ApplyEdit()
            _PRT = _PRT.Save()
            ok = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ok
    End Function
    Protected Overrides Sub BindBO()
        PRTBindingSource.DataSource = _PRT
    End Sub
    Protected Overrides Sub FocusFirstKey()
        PrTypeKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.Focus()
    End Sub
    Protected Overrides Sub CancelEdit()
        _PRT.CancelEdit()
    End Sub
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return velvatix.BO.PO.PRTInfoList.GetMyReportDataset()
    End Function
#End Region

#Region " Import & Export "
    Protected Overrides Sub TransferIn()
        Try
            ' The import dialog is given the key field name "PrType", a blank PRT as its template,
            ' and a localized prompt.
            Dim t As UI.TIDL(Of velvatix.BO.PO.PRT) = New UI.TIDL(Of velvatix.BO.PO.PRT)( _
            "PrType", _
            velvatix.BO.PO.PRT.BlankPRT(), _
            SatResourceProxy.ResStr("TransferInPrompt"))
            t.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
