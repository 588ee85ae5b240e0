Imports velvatix.Helper

Partial Public Class PRINTUI

    ''' <summary>The report template the document is made with.</summary>
    Friend TemplateID As String = String.Empty
    Private _xls As FlexCel.XlsAdapter.XlsFile
    Private _tables As List(Of DataTable)
    Private _QD As velvatix.BO.QueryDefinition
    ''' <summary>A workbook handed over is shown as it is, not made again from the template.</summary>
    Private _showXls As Boolean

    ''' <summary>
    ''' Shows as a PDF what the arguments hand over as BO: a workbook as it is, a query (its
    ''' report template its code) or a report's data (RD_ParamsBag).
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        AddHandler Load, AddressOf DGUI_Load
        If args Is Nothing Then Exit Sub
        If TypeOf args._RelatedData Is Dictionary(Of String, String) Then _dic = DirectCast(args._RelatedData, Dictionary(Of String, String))
        Select Case True
            Case TypeOf args.BO Is FlexCel.XlsAdapter.XlsFile
                _xls = DirectCast(args.BO, FlexCel.XlsAdapter.XlsFile)
                _showXls = True
                TemplateID = StrUtilities.Nz(args.ID, "PRINTUI")
            Case TypeOf args.BO Is velvatix.BO.QueryDefinition
                _QD = DirectCast(args.BO, velvatix.BO.QueryDefinition)
                TemplateID = _QD.QdId
            Case TypeOf args.BO Is RD_ParamsBag
                Dim bag = DirectCast(args.BO, RD_ParamsBag)
                TemplateID = bag.RdCode
                _tables = DGUI.ReportTables(bag.Data)
                If bag.Dic IsNot Nothing Then _dic = bag.Dic
        End Select
    End Sub
End Class
