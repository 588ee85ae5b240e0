' Lists the held movements in a grid and runs the user's commands on the selected row: amend,
' delete, report or Excel output. Row commands read the row's batch number and load the held
' movement. Most of them then open a confirmation or selection dialog, and the answer comes back
' later in DialogClosed. DialogClosed picks the next step from the dialog's Name, which is the
' command string passed when the dialog was opened. An amend can pass through two confirmations
' before the movement is sent on with "MED" and the list closes.
Imports velvatix.BO
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Namespace PI
Public Class MHUI
    Inherits UISheetDGV

#Region " UIPart "
    ''' <summary>The held movements, whose permissions are keyed by the movement's name.</summary>
    Public Sub New()
        InitializeComponent()
        ' GetType(...).ToString gives the namespace-qualified type name, so the key is
        ' "velvatix.BO.PI.M".
        SecurityKey = GetType(velvatix.BO.PI.M).ToString
    End Sub

    ''' <summary>The columns of the held movements' grid.</summary>
    Private Shared GridExCol_MH As GridExCol() = { _
        New GridExCol("BatchNo", False), _
        New GridExCol("MvmntType", False), _
        New GridExCol("MvmntRef", False), _
        New GridExCol("MvmntDate", False), _
        New GridExCol("Period", False), _
        New GridExCol("HeldBy", False), _
        New GridExCol("Lines", False)}

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            ' The title text is looked up through the resource proxy, so it follows the current
            ' language.
            Return SatResourceProxy.ResStr("Movements on Hold")
        End Get
    End Property


    Public Overrides Function GetIdValue() As Object
        ' The same "MHUI" string also serves as IsolatedFileName, under which the grid layout is
        ' saved and loaded.
        Return "MHUI"
    End Function
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Hold")
        End Get
    End Property
    Public Overrides ReadOnly Property IsolatedFileName() As String
        Get
            Return "MHUI"
        End Get
    End Property

    Private Sub MHUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' First tries the layout saved under IsolatedFileName. If that throws, the grid falls back
        ' to global properties and the default column arrangement, and a failure there is
        ' swallowed so the part still opens.
        Try
            DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_MH)
        Catch ex As Exception
            Try
                DGVExtension.SetGridGlobalProperties(GridEX1)
                DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_MH)
            Catch ex2 As Exception
            End Try
        End Try
        ' Runs on both layout paths, so filters are always cleared and the first cell is made
        ' current.
        DGVExtension.RemoveAllFilters(GridEX1)
        DGVExtension.SetFirstCurrentCell(GridEX1)
    End Sub

    Protected Sub ActionBox_KeyPress(ByVal Shortcut As String)
        ' S, D and X map to row commands. Any other shortcut is forwarded unchanged through
        ' SendCmd.
        Select Case Shortcut
            Case "S"
                RouteCommand("Select")
            Case "D"
                RouteCommand("Delete")
            Case "X"
                RouteCommand("Exit")
            Case Else
                SendCmd(Shortcut)
        End Select
    End Sub

    Private Sub FlexcelOuput(ByVal cmd As String, ByVal pM As velvatix.BO.PI.M)
        ' The template is chosen in this order: the movement type's DocFormat, then the single
        ' "ML" layout, then a user choice. With 0 layouts a message is shown, with 1 it is used
        ' directly, and with 3 a ValueSelector opens.
        Dim _template As String = pM.MvmntTypeInfo.DocFormat
        If Not String.IsNullOrEmpty(_template) Then
            FlexcelOuput_Asked(cmd, pM, _template)
        Else
            Dim availableTemplates As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("ML")
            If availableTemplates.Count = 1 Then
                _template = availableTemplates(0).ReportDefinition
                FlexcelOuput_Asked(cmd, pM, _template)
            ElseIf availableTemplates.Count > 1 Then
                ' The selector is named after cmd and carries pM, so DialogClosed can resume the
                ' output with the chosen template.
                ValueSelector.SelectValue(availableTemplates, Me, SatResourceProxy.ResStr("Movement doesn't have a default layout. Please select one layout below"), cmd, pM)
            Else
                SendMsg(SatResourceProxy.ResStr("No movement listing template defined"))
            End If
        End If
    End Sub

    Private Sub FlexcelOuput_Asked(ByVal cmd As String, ByVal pM As velvatix.BO.PI.M, ByVal _template As String)
        ' The wait cursor stays on until RouteCommand or DialogClosed sets it back to Arrow.
        Me.Cursor = Cursors.WaitCursor
        Dim dtList As List(Of DataTable) = velvatix.BO.DataSetFactory.GetMQDataset(pM)
        FlexcelOuput_WithData(dtList, cmd, _template)
    End Sub

    Protected Overrides Sub RouteCommand(ByVal command As String)
        Try
            Select Case command
                Case "Delete"
                    ' Each row command does nothing when there is no current row or the row has no
                    ' bound item.
                    If Me.GridEX1.CurrentRow Is Nothing OrElse DGVExtension.DataRow(Me.GridEX1.CurrentRow) Is Nothing Then Exit Select
                    Dim batchno As String = CType(DGVExtension.DataRow(Me.GridEX1.CurrentRow), velvatix.BO.PI.MInfo).BatchNo
                    ConfirmDialog.Confirm1(command, batchno, Me, SatResourceProxy.ResStr("DeleteHoldMovement"))
                Case "Amend", "Select"
                    If Me.GridEX1.CurrentRow Is Nothing OrElse DGVExtension.DataRow(Me.GridEX1.CurrentRow) Is Nothing Then Exit Select
                    Dim batchno As String = CType(DGVExtension.DataRow(Me.GridEX1.CurrentRow), velvatix.BO.PI.MInfo).BatchNo
                    Dim _m As velvatix.BO.PI.M = velvatix.BO.PI.M.GetHoldMovement(batchno)
                    ' For references "A" and "B" the loop builds "⏎ 1-A,⏎ 2-B,", because {2} is
                    ' the new line put before each numbered entry.
                    Dim ls As List(Of String) = _m.GetRefs_ToBeAppendTo()
                    If ls.Count > 0 Then
                        Dim strrefs As String = String.Empty
                        For count As Integer = 0 To ls.Count - 1
                            strrefs = strrefs & String.Format("{2} {0}-{1},", count + 1, ls(count), vbNewLine)
                        Next
                        ' The dialog is named "Amend" and carries the movement. On OK,
                        ' DialogClosed still runs the quantity check before editing.
                        ConfirmDialog.Confirm1("Amend", _m, Me, SatResourceProxy.ResStr("You are going to append to reference {0}"), strrefs)
                    Else
                        Dim _e As String = String.Empty
                        ' When the quantity is invalid, IsQuantityValid fills _e with the message.
                        ' The "CheckQty" dialog then lets the user go on anyway.
                        If Not _m.IsQuantityValid(_e) Then
                            ConfirmDialog.Confirm1("CheckQty", _m, Me, _e)
                        Else
                            ' Passes the movement on for editing, then closes this list.
                            SendCmd("MED", _m)
                            Me.Close()
                        End If
                    End If
                Case "Refresh"
                    RefreshUIPart()
                Case "Report", "Excel"
                    If Me.GridEX1.CurrentRow Is Nothing OrElse DGVExtension.DataRow(Me.GridEX1.CurrentRow) Is Nothing Then Exit Select
                    Dim batchno As String = CType(DGVExtension.DataRow(Me.GridEX1.CurrentRow), velvatix.BO.PI.MInfo).BatchNo
                    Dim _m As velvatix.BO.PI.M = velvatix.BO.PI.M.GetHoldMovement(batchno)
                    FlexcelOuput(command, _m)
                Case Else
                    MyBase.RouteCommand(command)
            End Select
        Catch ex As Exception
            SendMsg(ex)
            Me.Cursor = Cursors.Arrow
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' Reloads the held movements, binds them to the grid and resets the part, for example
        ' after a delete.
        _List = velvatix.BO.PI.MInfoList.GetHeldMovements
        BindBO()
        UIReset()
    End Sub

    Private Sub GridEX1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX1.DoubleClick
        ' A double-click behaves exactly like the Amend command.
        RouteCommand("Amend")
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Global.Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            ' Dialog results are sent on by dialog type and then by Name. Names not handled here
            ' go to the base class.
            If Not Sender Is Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                Dim _temp As ValueSelector = CType(Sender, ValueSelector)
                Select Case _temp.Name
                    Case "Report", "Print", "Excel", "Word"
                        If _temp.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' ReturnID is the chosen layout's value, and it is used as the
                            ' template path.
                            Dim _Path As String = _temp.ReturnID
                            Dim pM As velvatix.BO.PI.M = CType(_temp.GetAttachedData(), velvatix.BO.PI.M)
                            If _temp.GetAttachedData Is Nothing Then Exit Select
                            FlexcelOuput_Asked(_temp.Name, pM, _Path)
                        Else
                            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            ElseIf Not Sender Is Nothing AndAlso TypeOf (Sender) Is ConfirmDialog Then
                Dim cd As ConfirmDialog = CType(Sender, ConfirmDialog)
                Select Case cd.Name
                    Case "Delete"
                        If cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' The Delete confirmation carries the batch number as text. Deleting
                            ' is followed by a message and a reload of the list.
                            Dim batchno As String = cd.GetAttachedDataAsString
                            velvatix.BO.PI.M.DeleteM(batchno)
                            SendMsg(SatResourceProxy.ResStr("MDeleted"))
                            RefreshUIPart()
                        End If
                    Case "Amend"
                        If cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' The attached movement gets the same quantity check as the direct
                            ' path in RouteCommand. This keeps both routes to editing the same.
                            Dim x As Object = cd.GetAttachedData()
                            Dim _err As String = String.Empty
                            If Not x.IsQuantityValid(_err) Then
                                ConfirmDialog.Confirm1("CheckQty", x, Me, _err)
                            Else
                                SendCmd("MED", x)
                                Me.Close()
                            End If
                        End If
                    Case "CheckQty"
                        If cd.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' The user accepted the quantity warning, so editing goes ahead
                            ' without checking again.
                            Dim x As Object = cd.GetAttachedData()
                            SendCmd("MED", x)
                            Me.Close()
                        End If
                    Case Else
                        MyBase.DialogClosed(Sender, e)
                End Select
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Puts the cursor back after any output started from the template selector.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
End Namespace
