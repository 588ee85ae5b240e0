Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

Namespace LA
''' <summary>
''' Journal listing - selection (JL): the ledger lines the filters select, reported through the
''' journal listing layouts (layout type JL) or extracted as the ledger inquiry's selection is.
''' </summary>
Public Class JLSUI
    Inherits UIQueryPart

    Public Sub New(ByVal args As velvatixCmdArgs)
        _QD = QDFactory.BuildLQByDic(New Dictionary(Of String, String))
        _QD.Descriptn = SatResourceProxy.ResStr("Journal Listing")
        _ReportLayoutType = "JL"
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "JLSUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("JQ", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Journal Listing - Selection")
        End Get
    End Property

    Protected Overrides Sub FlexcelOutput_Asked(cmd As String, _templateId As String)
        FlexcelOuput_WithData(velvatix.BO.DataSetFactory.GetLQDataset(_QD), cmd, _templateId, Nothing)
    End Sub
End Class
End Namespace
