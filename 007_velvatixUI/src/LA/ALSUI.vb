' Builds the account-listing selection screen and its spreadsheet output. The constructor creates
' the query definition `_QD` and names it, and both output methods read it. `FlexcelOuput` first
' settles on a report layout, either directly or by asking the user, and `FlexcelOutput_Asked`
' then loads data shaped for that layout's type and passes it to the shared output routine.
Imports velvatix.Helper

Namespace LA
Public Class ALSUI

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _QD = BO.SQLBuilder.QDFactory.BuildLQByDic(New Dictionary(Of String, String))
        _QD.Descriptn = SatResourceProxy.ResStr("Account Listing")
    End Sub

	Public Overrides Function GetIdValue() As Object
		Return "ALSUI"
	End Function

	Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
		Get
			Return velvatixRes.ResImg("imgAQ", False, Nothing)
		End Get
	End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Account Listing - Selection")
        End Get
    End Property

    Private Sub ALSUI_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    Protected Overrides Sub FlexcelOuput(cmd As String)
        ' Only layouts whose type is AL or ALVAS are candidates here.
        Dim aryTemplate As List(Of BO.RDInfo) = (From info As BO.RDInfo In BO.RDInfoList.GetRDInfoList() Where (info.LayoutType = "AL" OrElse info.LayoutType = "ALVAS")).ToList
        Dim _templateId As String = String.Empty
        ' Precedence runs as follows: a default layout code on the query wins even when several
        ' layouts exist. With no candidates the code "AL" is used, and a single candidate is used
        ' directly.
        If (Not String.IsNullOrEmpty(_QD.DefaultRdCode)) Then
            _templateId = _QD.DefaultRdCode
            FlexcelOutput_Asked(cmd, _templateId)
        ElseIf aryTemplate.Count = 0 Then
            _templateId = "AL"
            FlexcelOutput_Asked(cmd, _templateId)
        ElseIf aryTemplate.Count = 1 Then
            _templateId = aryTemplate(0).Code
            FlexcelOutput_Asked(cmd, _templateId)
        Else
            ' With two or more candidates and no default, no output is produced here; the choice
            ' goes to the selector under the key "FlexcelSelectTemplate".
            UI.ValueSelector.SelectValue(aryTemplate, Me, SatResourceProxy.ResStr("Please select one layout below"), "FlexcelSelectTemplate", cmd, Nothing, "")
        End If
    End Sub

    Protected Overrides Sub FlexcelOutput_Asked(cmd As String, _templateId As String)
        Dim _rd As BO.RDInfo = BO.RDInfoList.GetRDInfo(_templateId)
        Dim aryData As List(Of DataTable)
        ' An ALVAS layout gets the ALVAS dataset, and every other type, including AL, gets the
        ' plain AL dataset.
        If _rd.LayoutType.Equals("ALVAS") Then
            aryData = BO.DataSetFactory.GetALVASDataset(_QD, "data")
        Else
            aryData = BO.DataSetFactory.GetALDataset(_QD, "data")
        End If
        FlexcelOuput_WithData(aryData, cmd, _templateId, Nothing)
    End Sub

End Class
End Namespace
