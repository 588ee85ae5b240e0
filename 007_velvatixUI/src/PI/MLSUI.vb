' A selection screen for the movement listing. The constructor sets the security key, the report
' layout type "ML" and a query from BuildMovementListing, keeps any ID from the arguments as the
' selection, runs stand-alone and drops Extract. Output with a chosen template builds the movement
' data from that query and passes it to the base part.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.SQLBuilder
Imports velvatix.BO.PB
Imports velvatix.Helper

Namespace PI
Public Class MLSUI
  Inherits UIQueryPart

  Protected Overrides Sub FlexcelOutput_Asked(ByVal cmd As String, ByVal _templateId As String)
    If String.IsNullOrEmpty(_templateId) Then
      SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
      Exit Sub
    End If

    '#Initialize dataset
    Dim dtlist As List(Of DataTable) = velvatix.BO.DataSetFactory.GetMLDataset(_QD, "data")
    MyBase.FlexcelOuput_WithData(dtlist, cmd, _templateId, Nothing)

  End Sub

  Public Sub New(Args As velvatixCmdArgs)
    SecurityKey = "velvatix.BO.PI.ML"
    InitializeComponent()
    _ReportLayoutType = "ML"

    ' A failure to build the query is reported, and construction goes on.
    Try
      ' Add any initialization after the InitializeComponent() call.
      _QD = QDFactory.Movement.BuildMovementListing
    Catch ex As Exception
      SendMsg(ex)
    End Try

    If Not Args Is Nothing AndAlso Not String.IsNullOrEmpty(Args.ID) Then
      _selectedID = Args.ID
    End If

    _workingMode = WorkingMode.StandAlone
    ActionBar1.RemoveCommand("Extract")

  End Sub



  '#Get the Classname range(uniquely identify) of the UIPanelPart
  Public Overrides Function GetIdValue() As Object
    Return "MLS"
  End Function

  Public Overrides ReadOnly Property PartTitle() As String
    Get
      Return SatResourceProxy.ResStr("Movement Listing-Selection")
    End Get
  End Property

End Class
End Namespace
