' A selection part for purchase order queries. It keeps one query definition in _QD, either the
' one the arguments carry or a new purchase order query. The user edits that query's filters here,
' and for the Status field the choice comes from a range picker over the order statuses. Extract
' and Query hand a clone of _QD to other parts, and report output builds its data from the whole
' query.
Imports velvatix.Helper
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms


Namespace PO
Public Class PLSUI
    Inherits UIQueryPart

    ''' <summary>
    ''' The selection works on the purchase order query (one the arguments carry, else a new one);
    ''' an id among the arguments names a saved query of the user's to open.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' A query that arrives in the arguments is used as it stands; an id is only taken when a
        ' new query is built.
        If args IsNot Nothing AndAlso TypeOf args.BO Is BO.SQLBuilder.QD Then
            _QD = CType(args.BO, BO.SQLBuilder.QD)
        Else
            ' A failure to build the query is only reported, so the part still opens.
            Try
                _QD = BO.SQLBuilder.QDFactory.BuildPOH_QD()
            Catch ex As Exception
                SendMsg(ex)
            End Try
            ' The id is only stored here; a Nothing args or an empty ID leaves _selectedID
            ' untouched.
            If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _selectedID = args.ID
        End If
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "PQSUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("imgPQ")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Purchase Listing - Selection")
        End Get
    End Property

    Private Sub PQSUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Query button is made visible so that it can raise the "Query" command handled in
        ' RouteCommand.
        Me._specButtons.btnQuery.Visible = True
    End Sub

    Protected Overrides Sub FlexcelOuput(ByVal cmd As String)
        ' GetRdCode gives the layout for report type "PO" and this command; an empty result is
        ' treated as a cancelled choice.
        Dim reportLayoutID As String = Me.GetRdCode("PO", cmd)
        If String.IsNullOrEmpty(reportLayoutID) Then
            Me.SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Return
        End If
        ' The dataset covers every order the query selects, not just one order.
        Dim list_ds As List(Of DataTable) = BO.PO.DatasetFactory.GetPODataset(_QD)
        FlexcelOuput_WithData(list_ds, reportLayoutID, cmd, Nothing)
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "Extract" 'To Extract Listing
                    ' PQUI's constructor reads a QD argument as its query, so the listing shows
                    ' the orders this selection describes.
                    SendCmd("PQUI", Me._QD.Clone)
                Case "Query" 'To Query Definition
                    SendCmd("QDEX", Me._QD.Clone)
                Case "FilterSelection"
                    Dim tit = SatResourceProxy.ResStr("Select Status")
                    Dim uibfs As BO.SQLBuilder.Field = GetSelectedFilter()
                    ' Only a field whose PascalConv code equals "Status", ignoring case, gets the
                    ' status picker; every other field falls back to the base handling.
                    If uibfs.MyCode.PascalConv.Equals("Status", StringComparison.OrdinalIgnoreCase) Then
                        Dim List = SimpleInfoLists.Enum2InfoList(Of BO.PO.POHStatus)()
                        ' The list offered is built from the POHStatus enum, and the field's
                        ' FilterFrom and FilterTo are passed in as the current range.
                        RangeSelector.SelectRangeFromInfoList(List, DirectCast(Me, IDialogClosing), uibfs.FilterFrom, uibfs.FilterTo, tit, uibfs.FilterFrom)
                        ' The filter grid is rebound so that it shows the field's values after the
                        ' picker call.
                        FiltersBindingSource.ResetBindings(False)
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        ' The cursor is reset after every command, including one that failed and was reported
        ' above.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
