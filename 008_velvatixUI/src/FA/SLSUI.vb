' Selection part of the asset listing report: on a Flexcel output request it builds a dataset from
' _QD and passes it, with the command and template id, to FlexcelOuput_WithData.
Imports velvatix.Helper
Imports velvatix.BO

Namespace FA
Public Class SLSUI
    Inherits UIQueryPart
#Region "Core Root"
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
            Return ResStr("Asset Listing - Selection")
        End Get
    End Property

    Private Sub SLSUI_Load(sender As Object, e As EventArgs)

    End Sub

    Protected Overrides Sub FlexcelOutput_Asked(cmd As String, _templateId As String)

        ' A null or empty template id is treated as a cancelled preview, so only a notice is shown
        ' and no data is built.
        If String.IsNullOrEmpty(_templateId) Then
            SendMsg(ResStr("Cancel preview report"))
            Return
        End If

        Dim _dsList = DataSetFactory.GetSLDataset(_QD, "data")
        FlexcelOuput_WithData(_dsList, cmd, _templateId)

    End Sub

#End Region

End Class
End Namespace
