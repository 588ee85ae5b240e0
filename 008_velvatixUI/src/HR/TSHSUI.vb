' Selection part for timesheet inquiry, built around a timesheet query definition. ExtractData
' sends a clone of that query to the "TSHQ" part once its criteria are valid. Report output uses
' the same query to build a timesheet dataset for the chosen template.
Imports velvatix.Helper
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Gateways
Namespace HR
Public Class TSHSUI
    Inherits UIQueryPart


    Sub New(ByVal Args As velvatixCmdArgs)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ReportLayoutType = "TSH"

        ' Access is keyed by the full type name of the TSH business object. A failure while
        ' building the query is reported, and _QD is then not assigned here.
        SecurityKey = GetType(BO.HR.TSH).ToString
        Try
            _QD = BO.SQLBuilder.QDFactory.BuildTimeSheetInquiry
        Catch ex As Exception
            SendMsg(ex)
        End Try

        'If Context preset a _SelectedID variable  should assign to _selecetedID variable here
        If Args IsNot Nothing Then
            ' An ID passed in the arguments becomes the preselected item.
            If Not String.IsNullOrEmpty(Args.ID) Then _selectedID = Args.ID
        End If


    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "TSHSUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("TSH")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("TimeSheet Inquiry - Selection")
        End Get
    End Property

    ''' <summary>
    ''' An empty template id means the layout choice was cancelled, so only a message is shown.
    ''' </summary>
    Protected Overrides Sub FlexcelOutput_Asked(cmd As String, _templateID As String)
        If String.IsNullOrEmpty(_templateID) Then
            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Exit Sub
        End If
        Dim _dataset As List(Of System.Data.DataTable) = BO.DataSetFactory.GetTimeSheetDataset(_QD)

        FlexcelOuput_WithData(_dataset, cmd, _templateID)

    End Sub


    Protected Overrides Sub ExtractData()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Try
            ' Invalid criteria stop with a message before anything is sent, and the cursor is
            ' still restored below.
            If Not _QD.IsValidForSQL Then
                SendMsg(SatResourceProxy.ResStr("Filter criteria are not valid yet"))
                Exit Try
            End If
            SendCmd("TSHQ", _QD.Clone)
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

End Class
End Namespace
