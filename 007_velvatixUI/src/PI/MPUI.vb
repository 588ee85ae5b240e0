' Edits one record keyed by the text in MvmntTypeTextBox and binds it to MPBindingSource. The base
' class drives the flow through the overridden hooks: BOExists, NewBO, GetBO, DeleteBO, Copy and
' CancelEdit each check, load, create, remove or revert the record through MP's shared methods,
' and rebind where the object changes. Errors are passed to SendMsg rather than thrown. The
' destination fields are shown or hidden from the movement type's lookup on load, on key
' validation and whenever the bound item changes.
Imports velvatix.BO
Imports velvatix.BO.PI
Imports velvatix.DAL
Imports Csla
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms


Namespace PI
Public Class MPUI

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Movement Preset")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base class's _obj; assigning it replaces what the base holds, so BindBO
    ''' must follow for the form to show the new object.
    ''' </summary>
    Private Property _MP() As MP
        Get
            Return CType(_obj, MP)
        End Get
        Set(ByVal value As MP)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens on a blank movement preset; the key entered picks the record.</summary>
    Public Sub New()
        InitializeComponent()
        ' Starting with a blank instance means _MP is never Nothing when the Load handler calls
        ' DecorateTextBoxes, which reads _MP.MvmntType.
        _MP = MP.BlankMP()
    End Sub

#Region " Load Subs"
    Private Sub MPUI_Load(
        ByVal sender As Object, _
        ByVal e As EventArgs _
        ) Handles MyBase.Load

        ' Binding comes first so the binding source holds the current object before the
        ' destination fields are decorated.
        Me.BindBO()
        UIReset()
        DecorateTextBoxes()

    End Sub
#End Region



    Private Sub MvmntTypeTextBox_Validated(sender As Object, e As EventArgs) Handles MvmntTypeTextBox.Validated
        DecorateTextBoxes()
    End Sub

    Private Sub MPBindingSource_CurrentChanged(sender As Object, e As EventArgs) Handles MPBindingSource.CurrentChanged
        DecorateTextBoxes()
    End Sub

    Private Sub DecorateTextBoxes()
        Dim isTransfer As Boolean

        ' Example: when the lookup's Rit is "T", the ten ToAnalM boxes, the location box and lbTo
        ' all become visible; any other value hides them.
        isTransfer = MDInfoList.GetMDinfo(_MP.MvmntType).Rit = "T"

            ToLocationTextBox.Visible = isTransfer
            ToAnalM0TextBox.Visible = isTransfer
            ToAnalM1TextBox.Visible = isTransfer
            ToAnalM2TextBox.Visible = isTransfer
            ToAnalM3TextBox.Visible = isTransfer
            ToAnalM4TextBox.Visible = isTransfer
            ToAnalM5TextBox.Visible = isTransfer
            ToAnalM6TextBox.Visible = isTransfer
            ToAnalM7TextBox.Visible = isTransfer
            ToAnalM8TextBox.Visible = isTransfer
            ToAnalM9TextBox.Visible = isTransfer
            lbTo.Visible = isTransfer
    End Sub

#Region " CRUD Handlers "

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim theNavigator As Object = WP.Tag

        ' Commit saves only in the DataAccept state, and Complete runs only if SaveMP succeeds, so
        ' a failed save leaves the form where it was; other states go to Execute.
        If _state = State.DataAccept Then
            If SaveMP() Then
                Complete(CStr(theNavigator))
            End If
        Else
            Execute(CStr(theNavigator))
        End If
    End Sub

    Protected Overrides Function BOExists() As Boolean
        Return MP.Exists(MvmntTypeTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone's key is upper-cased, unlike NewBO and GetBO, which use the trimmed text
            ' as typed.
            Dim aMP As MP = _MP.CloneMP(MvmntTypeTextBox.Text.Trim.ToUpper)
            _MP = aMP
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        Try
            _MP = MP.NewMP(MvmntTypeTextBox.Text.Trim)
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result As Boolean = False
        Try
            _MP = MP.GetMP(MvmntTypeTextBox.Text.Trim)
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim result As Boolean = False
        Try
            MP.DeleteMP(Trim(MvmntTypeTextBox.Text.Trim))
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Private Function SaveMP() As Boolean
        Dim result As Boolean = False
        Try
            ' ApplyEdit commits the pending edit level before Save. Save's return value replaces
            ' _MP, because the CSLA Save returns a new instance, and rebinding points the form at
            ' that saved object.
            _MP.ApplyEdit()
            _MP = _MP.Save()
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Sub BindBO()
        MPBindingSource.DataSource = _MP
    End Sub

    Protected Overrides Sub FocusFirstKey()
        MvmntTypeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        MvmntRefTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _MP.CancelEdit()
    End Sub


#End Region

#Region "ReportDelegate"
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)

        ' The cache is cleared so the report includes records just saved in this form.
        velvatix.BO.PI.MPInfoList.InvalidateCache()
        Dim SOList As List(Of BO.PI.MPInfo) = BO.PI.MPInfoList.GetMPInfoList().ToList()
        Dim shredder As ObjectShredder(Of BO.PI.MPInfo) = New ObjectShredder(Of BO.PI.MPInfo)
        'Create a single element list and add the main datatable
        Dim MyDataSet As List(Of System.Data.DataTable) = New List(Of System.Data.DataTable)
        ' The report receives a list holding this one table, with a column layout taken from
        ' MPInfo.
        MyDataSet.Add(shredder.Shred(SOList, Nothing, LoadOption.OverwriteChanges))

        Return MyDataSet

    End Function
#End Region

#Region " TransferInOut "
    Protected Overrides Sub TransferIn()

        Try
            ' The cache is cleared before the dialog so later lookups see transferred records; the
            ' dialog is given the key field name and a blank instance, and Using disposes it after
            ' the modal close.
            MPInfoList.InvalidateCache()
            Using dlg As New TIDL(Of MP)("MvmntType", MP.BlankMP, SatResourceProxy.ResStr("TransferInPrompt"))
                dlg.ShowDialog()
            End Using

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return
    End Sub


#End Region

End Class
End Namespace
