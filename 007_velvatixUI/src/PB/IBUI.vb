' Maintains item balance records, each keyed by item code and location, inside the generic part
' framework. The current business object is held in the base field _obj through the typed _IB
' property and is bound to IBBindingSource. Each load, create, copy and save replaces that object
' and rebinds it. Commits go through CommitCommand, which saves when the form is accepting data
' and otherwise executes the command. The Refresh and Reset commands rebuild stored balances.
Imports System.Data.SqlClient
Imports velvatix.Helper
Imports System.Windows.Forms
Imports Csla

Namespace PB
Public Class IBUI
    Inherits velvatix.UI.UIGenPart


#Region " PROPERTIES "
    ''' <summary>
    ''' Typed view of the base class field _obj; assigning it swaps the record the form edits.
    ''' </summary>
    Private Property _IB() As velvatix.BO.PB.IB
        Get
            Return _obj
        End Get
        Set(ByVal value As velvatix.BO.PB.IB)
            _obj = value
        End Set
    End Property

    ''' <summary>Opens on a blank item balance; the key entered picks the record.</summary>
    Public Sub New()
        InitializeComponent()
        _IB = velvatix.BO.PB.IB.BlankIB()
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Item Balance")
        End Get
    End Property
#End Region


    Private Sub IBUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The blank record is bound before UIReset so the controls already have a data source when
        ' the form is reset.
        BindBO()
        UIReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim command As Object = WP.Tag

        ' Complete runs only if the save succeeded, so a failed save leaves the user in the edit
        ' state with the message shown.
        If Me._state = State.DataAccept Then
            If SaveIB() Then
                Complete(command)
            End If
        Else
            Execute(command)
            ' These three commands change which records exist, so the cached info list is dropped
            ' and the next read reloads it.
            If command = "Create" OrElse command = "Delete" OrElse command = "Copy" Then
                BO.PB.IBInfoList.InvalidateCache()
            End If
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Refresh"
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
                    ' These three updates recalculate the stored balances for the key entered. The
                    ' cache is then cleared and GetBO reloads the record so the form shows the new
                    ' values.
                    BO.PB.IBInfo.Update_On_Order_Bal(ItemCodeTextBox.Text, LocationTextBox.Text)
                    BO.PB.IBInfo.Update_PhysicalQty_Bal(ItemCodeTextBox.Text, LocationTextBox.Text)
                    BO.PB.IBInfo.Update_IB_AVE_Value(ItemCodeTextBox.Text, LocationTextBox.Text)
                    BO.PB.IBInfoList.InvalidateCache()
                    GetBO()
                Case "Reset"
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

                    ' Recalculation for all item balances writes its messages into one builder,
                    ' which is shown as a single message.
                    Dim msg As New Text.StringBuilder
                    BO.PB.IBInfo.ReCalculateIBs(msg)
                    SendMsg(msg.ToString)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

        ' This runs after the Try block, so the cursor goes back to an arrow even when a command
        ' raised an error.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' The item code is trimmed and uppercased, but the location is only trimmed. Every key
        ' lookup in this class uses this same form.
        Return velvatix.BO.PB.IB.Exists(Me.ItemCodeTextBox.Text.Trim.ToUpper, _
                                    Me.LocationTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' Builds a copy of the current record under the key entered, binds it and opens it for
            ' amending.
            _IB = _IB.CloneIB(Me.ItemCodeTextBox.Text.Trim.ToUpper, _
                                Me.LocationTextBox.Text.Trim)
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' Stays False when creation throws, so the caller sees failure while the error is shown to
        ' the user.
        Dim success As Boolean = False
        Try
            _IB = velvatix.BO.PB.IB.NewIB(Me.ItemCodeTextBox.Text.Trim.ToUpper, _
                                    Me.LocationTextBox.Text.Trim)
            success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim success As Boolean = False
        Try
            _IB = velvatix.BO.PB.IB.GetIB(Me.ItemCodeTextBox.Text.Trim.ToUpper, _
                                    Me.LocationTextBox.Text.Trim)
            success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim success As Boolean = False
        Try
            velvatix.BO.PB.IB.DeleteIB(ItemCodeTextBox.Text.Trim.ToUpper, LocationTextBox.Text.Trim)
            success = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return success

    End Function

    Private Function SaveIB() As Boolean
        Dim success As Boolean = False
        Try
            ' ApplyEdit commits pending field edits before saving. Save returns a new object,
            ' which must replace _IB and be rebound, or later edits would go to the stale one.
            _IB.ApplyEdit()
            _IB = _IB.Save()
            success = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return success
    End Function

    Protected Overrides Sub BindBO()
        IBBindingSource.DataSource = _IB
    End Sub

    Protected Overrides Sub FocusFirstKey()
        ItemCodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        BinNameTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _IB.CancelEdit()
    End Sub


   
    Protected Overrides Function GetMyReportDataset() As Global.System.Collections.Generic.List(Of Global.System.Data.DataTable)
        ' The cache is cleared first so the report reflects current data. The whole list is then
        ' flattened into one DataTable.
        BO.PB.IBInfoList.InvalidateCache()

        Dim objList As List(Of velvatix.BO.PB.IBInfo) = velvatix.BO.PB.IBInfoList.GetIBInfoList.ToList
        Dim shredder As New velvatix.BO.ObjectShredder(Of velvatix.BO.PB.IBInfo)
        Dim dt As New List(Of DataTable)

        dt.Add(shredder.Shred(objList, Nothing, LoadOption.OverwriteChanges))
        Return dt
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer-in dialog uses ItemCode and Location as key fields and a blank record
            ' as its template.
            Dim TIDL As New velvatix.UI.TIDL(Of BO.PB.IB)(New String() {"ItemCode", "Location"}, velvatix.BO.PB.IB.BlankIB, _
                                                SatResourceProxy.ResStr("TransferInPrompt"))
            TIDL.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub
End Class
End Namespace
