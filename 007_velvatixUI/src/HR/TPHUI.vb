' An editing form for one TPH record, keyed by the text in the preset code box, that plugs into
' the UIGenPart command cycle. The constructor starts from a blank or loaded object, Load binds it
' to TPHBindingSource and resets the screen, and the base class calls the overrides to create,
' fetch, copy, delete, cancel or check existence. Each override that replaces the object calls
' BindBO again so the controls follow the new instance. Commit either saves, in DataAccept state,
' or runs the command kept in the Tag of WP.
Imports VELVATIX.BO.HR
Imports VELVATIX.Helper
Imports Csla.Core
Imports Csla.Validation
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports Gizmox.WebGUI.Forms

Namespace HR
Partial Public Class TPHUI
    Inherits UI.UIGenPart

#Region "Private Fields"

#End Region

#Region "Properities"

    ' Part Title
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("TPH")

        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base field _obj, so setting either one changes what BindBO binds.
    ''' </summary>
    Private Property _TPH() As TPH
        Get
            Return _obj
        End Get
        Set(ByVal value As TPH)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the timesheet preset the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _TPH = velvatix.BO.HR.TPH.BlankTPH
        ' The loaded object replaces the blank one only when args and a non-empty ID are both
        ' given.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
    End Sub


#End Region

#Region "Private Functions etc"
    Private Sub TPHUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Standard Code
        BindBO()

        ' Binding comes first so the reset runs with the object already attached.
        UIReset()

    End Sub

#End Region

#Region "Overrides of UIGenPart"


    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim CallingCommand = Me.WP.Tag

        ' A failed save skips Complete, so the form keeps its state and the error is shown through
        ' SendMsg.
        If _state = State.DataAccept Then
            If SaveTPH() Then
                Complete(CallingCommand)
            End If
        Else
            Execute(CallingCommand)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)

        ' Only these four commands clear the cached TPHInfoList; other commands leave it as it is.
        If cmd = "Create" _
            OrElse cmd = "Delete" _
            OrElse cmd = "Copy" _
            OrElse cmd = "Amend" Then


            TPHInfoList.InvalidateCache()
        End If

    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' The key is trimmed, so " A1 " is checked as "A1", as in every override here that reads
        ' the key.
        Return VELVATIX.BO.HR.TPH.Exists(PresetCodeKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the key now typed in the box, then UIAmend opens it for editing.
            Dim nbo As TPH = _TPH.CloneTPH(PresetCodeKryptonTextBox.Text.Trim)
            _TPH = nbo
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' Returns False when the factory throws, leaving _TPH unchanged and reporting the error
        ' instead of rethrowing.
        Dim rev = False
        Try
            _TPH = VELVATIX.BO.HR.TPH.NewTPH(PresetCodeKryptonTextBox.Text.Trim)
            rev = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return rev
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim rev = False
        Try
            _TPH = VELVATIX.BO.HR.TPH.GetTPH(PresetCodeKryptonTextBox.Text.Trim)
            rev = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return rev
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim rev = False
        Try
            ' Deletes by key only and does not clear or rebind _TPH.
            TPH.DeleteTPH(PresetCodeKryptonTextBox.Text.Trim)
            rev = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return rev
    End Function

    Private Function SaveTPH() As Boolean
        Dim rev = False
        Try
            _TPH.ApplyEdit()
            ' Save returns the saved instance, so it must replace _TPH and be rebound, or the
            ' controls keep showing the old reference.
            _TPH = _TPH.Save()
            rev = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return rev
    End Function


    Protected Overrides Sub BindBO()
        TPHBindingSource.DataSource = _TPH
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.PresetCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptnKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _TPH.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        Return TPHInfoList.GetMyReportDataset
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The dialog gets the key field name and a blank object as its template.
            Dim dlg As New TIDL(Of TPH)("PresetCode", TPH.BlankTPH, SatResourceProxy.ResStr("TransferInPrompt"))
            dlg.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

End Class
End Namespace
