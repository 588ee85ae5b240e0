' Selection screen for the timesheet inquiry. It builds a timesheet query when constructed and, on
' Extract, sends a clone of that query under the "TSHQ" command once the filters are valid. Report
' output reads its data from the same query through DataSetFactory.
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO.HR
Imports velvatix.BO.SQLBuilder

Namespace HR
Public Class TSHSUI
    Inherits velvatix.UI.UIQueryPart

#Region "Construction "

    Public Sub New(ByVal Args As velvatixCmdArgs)

        ' This call is required by the Windows Form Designer.
        Call InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me._ReportLayoutType = "TSH"
        ' The security check keys on the full name of the TSH type.
        Me.SecurityKey = GetType(TSH).ToString
        Try
            ' A failure to build the query is shown as a message, and construction carries on.
            _QD = BO.SQLBuilder.QDFactory.BuildTimeSheetInquiry()
        Catch ex As Exception
            Call SendMsg(ex)
        End Try


        If Args IsNot Nothing AndAlso Not String.IsNullOrEmpty(Args.ID) Then
            _selectedID = Args.ID
        End If

    End Sub
#End Region

    Public Overrides Function GetIdValue() As Object
        Return "TSHSUI"
    End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("TSH", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("TimeSheet Inquiry - Selection")
        End Get
    End Property

    Protected Overrides Sub FlexcelOutput_Asked(ByVal cmd As String, ByVal _templateID As String)
        ' An empty template id is treated as a cancelled preview, so no data is fetched.
        If String.IsNullOrEmpty(_templateID) Then
            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Exit Sub
        End If

        Dim ds As List(Of DataTable) = DataSetFactory.GetTimeSheetDataset(_QD)

        Call MyBase.FlexcelOuput_WithData(ds, cmd, _templateID)
    End Sub


    Protected Overrides Sub ExtractData()
        Me.Cursor = Cursors.WaitCursor

        Try
            ' With invalid filters, only a message is shown and nothing is sent; Exit Try still
            ' lets the cursor be reset below.
            If Not _QD.IsValidForSQL Then
                Call SendMsg(SatResourceProxy.ResStr("Filter criteria are not valid yet"))
                Exit Try
            End If

            Call SendCmd("TSHQ", _QD.Clone())

        Catch ex As Exception
            Call SendMsg(ex)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub


End Class
End Namespace
