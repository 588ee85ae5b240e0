' A maintenance screen for DA records built on UIGenPart, whose command workflow calls the
' overrides here. Each lookup, create, copy or save replaces the held DA instance and then calls
' BindBO, so DABindingSource and OgBindingSource show the new object and its Og list. A commit
' saves only in the DataAccept state and otherwise passes the command tag to execute. Groups are
' added through a ValueSelector dialog whose result comes back in DialogClosed, and are removed
' from the current grid row.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms.ExtendedControls
Imports System.ComponentModel
Imports Gizmox.WebGUI.Common
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace PS
Partial Public Class DAUI
    Inherits velvatix.UI.UIGenPart

    ''' <summary>
    ''' Reads and writes the base field _obj, so the base class works on the same instance;
    ''' assigning it does not refresh the bindings, so each assignment is followed by BindBO.
    ''' </summary>
    Private Property _DA() As DA
        Get
            Return _obj
        End Get
        Set(ByVal value As DA)
            _obj = value
        End Set
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("imgDA")
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        ' DA.BlankDA gives the binding sources an object before any key is entered.
        _DA = DA.BlankDA
    End Sub

    Private Sub DAUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bindBO()
        MyBase.UIReset()
        ' Rows cannot be typed into the grid; groups enter only through the selector dialog.
        KryptonDataGridView1.AllowUserToAddRows = False
        ' Fills the leftover width, e.g. form 800, panel 200, role column 150 gives 800 - 200 -
        ' 150 - 50 = 400.
        DescriptionDataGridViewTextBoxColumn.Width = Me.Width - KryptonPanel2.Width - RoleIdDataGridViewTextBoxColumn.Width - 50
    End Sub
    Protected Overrides Sub UIAmend()
        MyBase.UIAmend()
        ' Set again after the base amend so the grid still blocks new rows while amending.
        KryptonDataGridView1.AllowUserToAddRows = False
    End Sub
#Region "UI"

    Private Sub commitCommand() Handles MyBase.onCommandCommit
        Dim strCmd As Object = WP.Tag
        ' The command completes only if SaveDA returns True; on failure SaveDA has already shown
        ' the error and complete is not called.
        If _state = State.DataAccept Then
            If Me.SaveDA Then Me.complete(strCmd)
        Else
            Me.execute(strCmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only these commands clear the DAInfoList cache, so its next read reloads.
        If cmd = "Create" OrElse _
            cmd = "Delete" OrElse _
            cmd = "Copy" OrElse _
            cmd = "Amend" Then
            DAInfoList.InvalidateCache()
        End If
    End Sub
#End Region

    Protected Overrides Function BOExists() As Boolean
        Return DA.Exists(DagIdTextBox.Text.Trim)
    End Function
    Protected Overrides Sub Copy()
        Try
            ' The new key is trimmed and upper-cased here, whereas NewBO and GetBO only trim it;
            ' amend mode then lets the clone be edited before saving.
            Dim cloned = _DA.CloneDA(DagIdTextBox.Text.Trim.ToUpper)
            _DA = cloned
            BindBO()
            UIAmend()
        Catch ex As Exception
            sendMsg(ex)
        End Try
    End Sub
    Protected Overrides Function NewBO() As Boolean
        ' kf becomes True only after the factory call returns; if it throws, _DA and the bindings
        ' keep the previous object.
        Dim kf As Boolean = False
        Try
            _DA = DA.NewDA(DagIdTextBox.Text.Trim)
            kf = True
            BindBO()
        Catch ex As Exception
            sendMsg(ex)
        End Try
        Return kf
    End Function
    Protected Overrides Function GetBO() As Boolean
        Dim kf As Boolean = False
        Try
            _DA = DA.GetDA(DagIdTextBox.Text.Trim)
            kf = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return kf
    End Function
    Protected Overrides Function DeleteBO() As Boolean
        Dim kf As Boolean = False
        Try
            DA.DeleteDA(Trim(DagIdTextBox.Text.Trim))
            kf = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return kf
    End Function
    Private Function SaveDA() As Boolean
        Dim kf As Boolean = False
        Try
            With _DA
                ' ApplyEdit commits pending field edits into the object before Save.
                .ApplyEdit()
                .Save()
                kf = True
            End With
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return kf
    End Function

    Protected Overrides Sub BindBO()
        With Me.DABindingSource
            .DataSource = _DA
        End With
        With Me.OgBindingSource
            .DataSource = _DA.Og
        End With
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.DagIdTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        Me.NameTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _DA.CancelEdit()
    End Sub

#Region "Reports"

    Protected Overrides Function GetMyReportDataset() As Generic.List(Of System.Data.DataTable)
        ' Clearing the cache first makes the report read current data rather than a cached list.
        DAInfoList.InvalidateCache()
        Dim list = DAInfoList.GetDAInfoList.ToList
        Dim os As New BO.ObjectShredder(Of DAInfo)
        Dim dta As New List(Of DataTable)
        ' ObjectShredder turns the DAInfo list into one DataTable, the only table in the returned
        ' list.
        dta.Add(os.Shred(list, Nothing, System.Data.LoadOption.OverwriteChanges))
        Return dta
    End Function

#End Region

    Protected Overrides Sub TransferIn()
        Dim ti As TIDL(Of DA)
        Try
            ' DagId names the key field and DA.BlankDA serves as the template for the transfer
            ' dialog.
            ti = New TIDL(Of DA)("DagId", DA.BlankDA, SatResourceProxy.ResStr("TransferInPrompt"))
            ti.ShowDialog()
        Catch ex As Exception
            sendMsg(ex)
        End Try
    End Sub

    Private Sub btnAddGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        velvatix.UI.ValueSelector.selectValue("OG", Me, SatResourceProxy.ResStr("Select Operator Group"), "OG", Nothing, Nothing, "")
    End Sub

    Private Sub btnRemoveGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' With no current row, an empty group id is still passed to RemoveDAOG.
        Dim groupId As String = String.Empty
        If Me.OgBindingSource.Current IsNot Nothing Then
            groupId = Me.OgBindingSource.Current.RoleId
        End If
        Try
            _DA.RemoveDAOG(groupId)
        Catch ex As Exception
            sendMsg(ex)
        End Try
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender Is Nothing Then Exit Sub
            If TypeOf Sender Is ValueSelector Then
                Dim vs As ValueSelector = CType(Sender, ValueSelector)
                ' Only an OK result from the selector named OG adds a group; cancelled selectors
                ' and other senders go to the base handler.
                If vs.Name = "OG" AndAlso vs.DialogResult = DialogResult.OK Then
                    Dim Id As String = CType(vs, ValueSelector).ReturnID
                    _DA.AddDAOG(Id)
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            ' Errors are both shown to the user and written to the log.
            sendMsg(ex.Message)
            TextLogger.Log(ex)
        End Try
    End Sub
End Class
End Namespace
