' Query-selection part for the ledger inquiry. It starts with a query built from an empty
' dictionary, which the user's filters then narrow. Once that query has at least one filter and is
' valid for SQL, it opens the "LQUI" part with a clone of the query. Spreadsheet output builds its
' dataset from the same query for the chosen template.
Imports velvatix.BO.SQLBuilder
Imports velvatix.BO
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Namespace LA
Public Class LQSUI
    Inherits UIQueryPart

    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' Every line of the ledger until the user's filters select.
        _QD = QDFactory.BuildLQByDic(New Dictionary(Of String, String))
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "LQSUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("LQ", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("Ledger Inquiry - Selection")
        End Get
    End Property

    Private Sub LQSUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Builds the ledger dataset straight from the current selection query, so the output follows
    ''' the filters even though no grid is shown here.
    ''' </summary>
    Protected Overrides Sub FlexcelOutput_Asked(cmd As String, _templateId As String)
        Dim _t = velvatix.BO.DataSetFactory.GetLQDataset(_QD)
        FlexcelOuput_WithData(_t, cmd, _templateId, Nothing)
    End Sub

    Protected Overrides Sub ExtractData()
        Cursor = Cursors.WaitCursor
        Try
            ' Both checks send a message and leave through Exit Try, so the cursor is still reset
            ' below. Exceptions become messages rather than escaping.
            If _QD.Filters.Count = 0 Then
                SendMsg(velvatix.Helper.SatResourceProxy.ResStr("You need to specify filter criteria first"))
                Exit Try
            End If

            If Not _QD.IsValidForSQL Then
                SendMsg(velvatix.Helper.SatResourceProxy.ResStr("Filter criteria are not valid yet"))
                Exit Try
            End If
            ' LQUI's constructor takes the clone as its query because the object is a QD.
            SendCmd("LQUI", _QD.Clone)
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Cursor = Cursors.Arrow
    End Sub
End Class
End Namespace
