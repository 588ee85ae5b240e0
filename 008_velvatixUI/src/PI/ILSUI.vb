' Drives the item listing selection screen. The constructor sets the security key and the IL
' report layout type, builds the listing query, and keeps an incoming ID as the selected one.
' FlexcelOutput_Asked turns the current query's data into the chosen output.
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO.SQLBuilder

Namespace PI
    Partial Public Class ILSUI
        Inherits UIQueryPart

        Public Sub New(ByVal Args As Helper.velvatixCmdArgs)
            Me.SecurityKey = "velvatix.BO.PI.IL"

            InitializeComponent()
            Me._ReportLayoutType = "IL"

            Try
                ' A failure building the query is reported, and construction still continues.
                _QD = QDFactory.Movement.BuildItemListing()
            Catch ex As Exception
                SendMsg(ex)
            End Try

            If Args IsNot Nothing AndAlso Not String.IsNullOrEmpty(Args.ID) Then
                _selectedID = Args.ID
            End If

            Me.ActionBar1.RemoveCommand("Extract")

            _workingMode = WorkingMode.StandAlone
        End Sub

        Public Overrides Function GetIdValue() As Object
            Return "ILS"
        End Function

        Public Overrides ReadOnly Property PartTitle As String
            Get
                Return SatResourceProxy.ResStr("Item Listing-Selection")
            End Get
        End Property

        Protected Overrides Sub FlexcelOutput_Asked(ByVal cmd As String, ByVal _templateId As String)
            ' An empty template id means no layout was chosen, so only a cancellation message is
            ' shown. Otherwise the data comes from the current query with its present filters.
            If String.IsNullOrEmpty(_templateId) Then
                SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Else
                Dim dtList As List(Of System.Data.DataTable) = DataSetFactory.GetILDataset(_QD, "data")
                Me.FlexcelOuput_WithData(dtList, cmd, _templateId, Nothing)
            End If
        End Sub
    End Class
End Namespace
