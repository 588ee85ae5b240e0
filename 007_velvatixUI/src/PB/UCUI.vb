' Edits one unit conversion record, keyed by the from and to units typed into two text boxes. The
' overridden hooks read both boxes trimmed, replace the held record through `_UC`, then rebind it
' so the fields show the new object. A commit either saves the record in the data-accept state or
' runs the command held in `WP.Tag`. Reports and transfer-in clear the cached info list before
' reading, so they see recent saves.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO.PB
Imports velvatix.BO
Imports System.Runtime.CompilerServices
Imports System.Collections.Generic
Imports System.Data
Imports Csla

Namespace PB
Public Class UCUI

#Region "Properties"
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Unit Conversion")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As ResourceHandle
        Get
            Return velvatixRes.ResImg("UnitConv")
        End Get
    End Property

    ''' <summary>
    ''' Typed view of the shared `_obj` field, so every record swap below is stored there as well.
    ''' </summary>
    Private Property _UC As UC
        Get
            Return _obj
        End Get
        Set(value As UC)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the unit conversion the arguments name ("from:to"), else on a blank one; the key entered
    ''' picks the record.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _UC = UC.GetBO(args.ID)
        Else
            _UC = UC.BlankUC()
        End If
    End Sub
#End Region

#Region "UI"
    Private Sub BCUI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Binding comes before `UIReset`, so the reset works on the record the constructor loaded.
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd = WP.Tag
        If _state = State.DataAccept Then
            ' The command completes only after a successful save; a failed save leaves the form as
            ' it was.
            If SaveUC() Then Complete(CStr(cmd))
        Else
            Execute(CStr(cmd))
            Select Case cmd
                ' These three commands change which keys exist, so the cached list is cleared;
                ' other commands keep it.
                Case "Create", "Delete", "Copy"
                    UCInfoList.InvalidateCache()
            End Select
        End If
    End Sub
#End Region

#Region "BO"
    Protected Overrides Function BOExists() As Boolean
        Return UC.Exists(ConvertFromTextBox.Text.Trim, ConvertToTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the keys now in the text boxes, so copying gives a record under the
            ' newly entered from:to pair.
            _UC = _UC.CloneUC(ConvertFromTextBox.Text.Trim, ConvertToTextBox.Text.Trim)
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' Errors go to `SendMsg` rather than being thrown, and the result stays False; `GetBO`,
        ' `DeleteBO` and `SaveUC` follow the same pattern.
        NewBO = False
        Try
            _UC = UC.NewUC(ConvertFromTextBox.Text.Trim, ConvertToTextBox.Text.Trim)
            NewBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function GetBO() As Boolean
        GetBO = False
        Try
            _UC = UC.GetUC(ConvertFromTextBox.Text.Trim, ConvertToTextBox.Text.Trim)
            GetBO = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        DeleteBO = False
        Try
            UC.DeleteUC(ConvertFromTextBox.Text.Trim, ConvertToTextBox.Text.Trim)
            DeleteBO = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Private Function SaveUC() As Boolean
        SaveUC = False
        Try
            _UC.ApplyEdit()
            ' CSLA's `Save` returns a new object, so the result replaces the held record and is
            ' rebound.
            _UC = _UC.Save()
            SaveUC = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Function

    Protected Overrides Sub BindBO()
        ' Needed after every swap of `_UC`, since the binding source would otherwise keep showing
        ' the old object.
        UCBindingSource.DataSource = _UC
    End Sub
#End Region

#Region "Cursor"
    Protected Overrides Sub FocusFirstKey()
        ConvertFromTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        ConvertOperatorTextBox.Focus()
    End Sub
#End Region

#Region "Transfer"
    Protected Overrides Sub CancelEdit()
        _UC.CancelEdit()
    End Sub
#End Region

#Region "Report"
    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        UCInfoList.InvalidateCache()
        Dim mylist = UCInfoList.GetUCInfoList.ToList
        Dim shredder As New ObjectShredder(Of UCInfo)
        Dim ret As New List(Of DataTable)
        ' The whole list becomes one table, and `OverwriteChanges` makes loaded values replace any
        ' existing ones.
        ret.Add(shredder.Shred(mylist, Nothing, LoadOption.OverwriteChanges))
        Return ret
    End Function
#End Region

#Region "Transfer"
    Protected Overrides Sub TransferIn()
        Try
            UCInfoList.InvalidateCache()
            ' The dialog gets the two key property names and a blank record as its template.
            Using f As New TIDL(Of UC)("ConvertFrom", "ConvertTo", UC.BlankUC(), SatResourceProxy.ResStr("TransferInPrompt"))
                f.ShowDialog()
            End Using
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

End Class
End Namespace
