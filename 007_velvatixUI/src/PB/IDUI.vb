' Edits one record of a business object keyed by an item code and a record number, hosted in a
' UI.UIGenPart base form. The constructor loads the record named in the arguments, or a blank one,
' and the Load handler binds it to IDBindingSource. The base class drives the overridden hooks,
' and each hook reads its keys from the two key text boxes and reports failures through SendMsg
' instead of throwing. A commit either saves the pending edit or runs the command held in WP.Tag,
' then drops the cached info list when the set of records changes.
Namespace PB
''' <summary>
''' VELVATIX IDUI UI
''' </summary>
Partial Public Class IDUI
    Inherits UI.UIGenPart

    ''' <summary>
    ''' Typed view over the base field _obj; the cast expects _obj to hold a BO.PB.ID, so values are
    ''' stored through this setter.
    ''' </summary>
    Private Property _ID() As BO.PB.ID
        Get
            Return CType(_obj, BO.PB.ID)
        End Get
        Set(ByVal value As BO.PB.ID)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the item description the arguments name ("item:record"), else on a blank one; the key entered
    ''' picks the record.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _args = args
        ' A null args or an empty ID both lead to a blank record rather than a lookup.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _ID = BO.PB.ID.GetBO(args.ID)
        Else
            _ID = BO.PB.ID.BlankID()
        End If
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return Helper.SatResourceProxy.ResStr("Item Description")
        End Get
    End Property
#Region "Form Load"

    Private Sub IDUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binds first, so the controls already show the constructor's record when UIReset runs.
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit

        Dim cmd As Object = Me.WP.Tag

        ' In DataAccept the edit is saved, and the command completes only if the save succeeds; a
        ' failed save leaves the part as it is.
        If _state = UIGenPart.State.DataAccept Then
            If SaveID() Then Me.Complete(cmd) : Exit Sub
        Else
            Me.Execute(cmd)

            ' Create, Delete and Copy change which records exist, so the cached list is dropped;
            ' other commands keep it.
            Select Case cmd
                Case "Create", "Delete", "Copy"
                    BO.PB.IDInfoList.InvalidateCache()
            End Select
        End If

    End Sub


#End Region

#Region "BO"

    Protected Overrides Function BOExists() As Boolean

        Return (BO.PB.ID.Exists(ItemCodeTextBox.Text.Trim(), RecordNumberTextBox.Text.Trim))
    End Function

    Protected Overrides Sub Copy()

        Try

            ' Only Copy upper-cases the item code, so " ab1 " becomes "AB1" here but "ab1" in
            ' NewBO.
            Dim x As BO.PB.ID = _ID.CloneID(ItemCodeTextBox.Text.Trim.ToUpper(), RecordNumberTextBox.Text.Trim)
            ' The clone replaces the current object, so later edits go to the copy, not the source
            ' record.
            _ID = x

            BindBO()
            UIAmend()

        Catch ex As Exception

            SendMsg(ex)

        End Try

    End Sub

    Protected Overrides Function NewBO() As Boolean

        Dim Success As Boolean = False

        ' If NewID throws, _ID is never assigned, so the previous object stays bound and False is
        ' returned.
        Try
            _ID = BO.PB.ID.NewID(ItemCodeTextBox.Text.Trim(), RecordNumberTextBox.Text.Trim)
            Success = True
            BindBO()

        Catch ex As Exception

            SendMsg(ex)
        End Try

        Return Success

    End Function

    Protected Overrides Function GetBO() As Boolean

        Dim Success As Boolean = False

        Try
            _ID = BO.PB.ID.GetID(ItemCodeTextBox.Text.Trim(), RecordNumberTextBox.Text.Trim)

            Success = True
            BindBO()

        Catch ex As Exception

            SendMsg(ex)

        End Try

        Return Success

    End Function

    Protected Overrides Function DeleteBO() As Boolean

        Dim Success As Boolean = False

        Try
            ' Deletes by the typed keys rather than by _ID, so the loaded object need not match
            ' them.
            BO.PB.ID.DeleteID(ItemCodeTextBox.Text.Trim, RecordNumberTextBox.Text.Trim)
            Success = True
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return Success

    End Function

    Private Function SaveID() As Boolean

        Dim Success As Boolean = False

        Try
            ' Save returns an object that replaces _ID and is rebound; otherwise the binding
            ' source would keep the pre-save instance.
            _ID.ApplyEdit()
            _ID = _ID.Save()
            Success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return Success
    End Function

    Protected Overrides Sub BindBO()
        Me.IDBindingSource.DataSource = _ID
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.ItemCodeTextBox.Focus()
    End Sub
    Protected Overrides Sub FocusDataFields()
        Me.DescriptnTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _ID.CancelEdit()
    End Sub


#End Region

#Region "Reporting"

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)

        ' The cache is cleared first so the report is built from a fresh read.
        BO.PB.IDInfoList.InvalidateCache()
        Dim Results As List(Of BO.PB.IDInfo) = BO.PB.IDInfoList.GetIDInfoList().ToList
        Dim oDataShredder As BO.ObjectShredder(Of BO.PB.IDInfo) = New BO.ObjectShredder(Of BO.PB.IDInfo)
        Dim dt As DataTable
        Dim dts As New List(Of DataTable)

        ' Each IDInfo becomes one row of a single DataTable, which is the only table returned.
        dt = oDataShredder.Shred(Results, Nothing, System.Data.LoadOption.OverwriteChanges)
        dts.Add(dt)

        Return dts

    End Function


#End Region


#Region "Other UI"

    Protected Overrides Sub TransferIn()
        Try
            BO.PB.IDInfoList.InvalidateCache()

            ' The dialog receives the two key property names and a blank instance to work from.
            Dim t As New UI.TIDL(Of BO.PB.ID)(New String() {"ItemCode", "RecordNumber"}, BO.PB.ID.BlankID(), Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            t.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region


    Private Sub ItemCode_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemCode.LinkClicked
        ' Sends the item code untrimmed, unlike the other key reads.
        SendCmd("IR", ItemCodeTextBox.Text)
    End Sub
End Class
End Namespace
