Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper

Namespace CSM
Partial Public Class WOQSUI
    Inherits velvatix.UI.UIQueryPart

    Public Overrides Function GetIdValue() As Object
        Return "WOQSUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("WO")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Work Order Inquiry - Selection")
        End Get
    End Property

    ''' <summary>
    ''' The selection starts on the work order query, with the filters the caller hands over fixed;
    ''' its reports are of the work order layouts (WO).
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        SecurityKey = GetType(velvatix.BO.CSM.WO).ToString
        _ReportLayoutType = "WO"
        ' A query that can not be built is told, and the part closes for want of one.
        Try
            _QD = BO.SQLBuilder.QDFactory.BuildWorkOrderInquiryByDic(If(args Is Nothing, New Dictionary(Of String, String), args.GetNonEmptyDictionary))
        Catch ex As Exception
            SendMsg(ex)
        End Try
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _selectedID = args.ID
        _workingMode = BO.SQLBuilder.WorkingMode.StandAlone
    End Sub

    Private Sub WOSUI_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Output to Excel
    ''' </summary>
    Protected Overrides Sub FlexcelOutput_Asked(cmd As String, _templateID As String)
        ' An empty template ID means the choice was cancelled, so no data is fetched.
        If String.IsNullOrEmpty(_templateID) Then
            SendMsg(ResStr("Cancel preview report"))
            Return
        End If
        Dim dataTables As List(Of DataTable) = DataSetFactory.GetWODataset(_QD)

        FlexcelOuput_WithData(dataTables, cmd, _templateID)
    End Sub


    Protected Overrides Sub ExtractData()
        Me.Cursor = Cursors.WaitCursor
        Try
            If _QD.Filters.Count = 0 Then
                SendMsg(ResStr("You need to specify filter criteria first"))
                ' Exit Try skips opening the result view but still reaches the cursor reset.
                Exit Try
            End If

            If Not _QD.IsValidForSQL Then
                SendMsg(ResStr("Filter criteria are not valid yet"))
                Exit Try
            End If

            ' The result view gets a copy, so later filter edits here leave its criteria
            ' unchanged.
            SendCmd("WOQUI", _QD.Clone)

        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Reached on every path, caught exceptions included, so the wait cursor is always cleared.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
