Imports velvatix.BO
Imports velvatix.Helper

Namespace FA
Public Class SLSUI
    Inherits UIQueryPart
    Public Overrides Function GetIdValue() As Object
        Return "SLSUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("AR")
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Asset Listing - Selection")
        End Get
    End Property

    ''' <summary>
    ''' The selection opens the user's saved asset listing the id names, once listed; its reports
    ''' are of the asset listing's layouts (SL).
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        SecurityKey = GetType(velvatix.BO.FA.AR).ToString
        _ReportLayoutType = "SL"
        ' A failure to build the query is only reported, so the part still opens.
        Try
            _QD = BO.SQLBuilder.QDFactory.BuildAssetListing()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _selectedID = args.ID
        _workingMode = BO.SQLBuilder.WorkingMode.StandAlone
    End Sub

    Private Sub SLSUI_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Protected Overrides Sub FlexcelOutput_Asked(cmd As String, _templateId As String)
        ' An empty template id means the template choice was cancelled, so no data is fetched.
        If String.IsNullOrEmpty(_templateId) Then
            Me.SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Exit Sub
        End If

        ' The listing data comes from the current query definition, under the table name "data".
        Dim datalist As List(Of DataTable) = DataSetFactory.GetSLDataset(_QD, "data")
        Me.FlexcelOuput_WithData(datalist, cmd, _templateId)
    End Sub
End Class
End Namespace
