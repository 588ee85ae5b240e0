' Provides the purchase-listing selection part: the user edits the query criteria held in _QD,
' then either opens the criteria in another part or prints them through a Flexcel layout.
' RouteCommand sends the Extract and Query commands to other parts and handles status filtering
' locally, passing every other command to the base class. FlexcelOuput asks GetRdCode for a layout
' code and, when one is returned, builds the PO dataset from _QD.
Imports velvatix.Helper

Namespace PO
Partial Public Class PLSUI : Inherits UIQueryPart

    Public Overrides Function GetIdValue() As Object
        Return "PQSUI"
    End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("imgPQ", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("Purchase Listing - Selection")
        End Get
    End Property

    ''' <summary>
    ''' Shows the query button on load.
    ''' </summary>
    Private Sub PQSUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _specButtons.btnQuery.Visible = True
    End Sub

    Protected Overrides Sub FlexcelOuput(ByVal cmd As String)
        ' An empty layout code means no layout was chosen, so the user is only told the preview
        ' was cancelled.
        Dim rd As String = GetRdCode("PO", cmd)
        If String.IsNullOrEmpty(rd) Then
            SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Cancel preview report"))
        Else
            Dim ds As List(Of DataTable) = velvatix.BO.PO.DatasetFactory.GetPODataset(_QD)
            FlexcelOuput_WithData(ds, rd, cmd, Nothing)
        End If
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "Extract"
                    ' "PQUI" matches the id returned by PQUI.GetIdValue, so the criteria are sent
                    ' to the inquiry grid part.
                    SendCmd("PQUI", _QD.Clone)
                Case "Query"
                    SendCmd("QDEX", _QD.Clone)

                Case "FilterSelection"
                    Dim filterName As String = velvatix.Helper.SatResourceProxy.ResStr("Select Status")
                    Dim fl As velvatix.BO.SQLBuilder.Field = GetSelectedFilter()
                    ' The selected filter's code is passed through PascalConv before the
                    ' case-insensitive comparison. Only the Status filter gets a range picker
                    ' filled from the POHStatus enum. Any other filter falls back to the base
                    ' handling.
                    If fl.MyCode.PascalConv().Equals("Status", StringComparison.OrdinalIgnoreCase) Then
                        RangeSelector.SelectRangeFromInfoList(BO.SimpleInfoLists.Enum2InfoList(Of velvatix.BO.PO.POHStatus)(), Me, fl.FilterFrom, fl.FilterTo, filterName, fl.FilterFrom)
                        ' Rebinds the filter list so the new FilterFrom and FilterTo values show
                        ' in the grid.
                        FiltersBindingSource.ResetBindings(False)
                    Else
                        MyBase.RouteCommand(cmd)
                    End If

                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Runs after the Try as well as after the Catch, so the cursor is reset even when a
        ' command fails.
        Me.Cursor = Cursors.Arrow
    End Sub


End Class
End Namespace
