Imports velvatix.Helper

Partial Public Class DGUI

    ''' <summary>The report template the preview is made with (a query's own code for a query).</summary>
    Friend TemplateID As String = String.Empty

    ''' <summary>
    ''' Previews what the arguments hand over as BO: a workbook as it is (named after its file), a
    ''' query (its report template its code), or a report's data (RD_ParamsBag: its template,
    ''' tables and variables); the related data are the report's variables.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If args Is Nothing Then Exit Sub
        _dic = TryCast(args._RelatedData, Dictionary(Of String, String))
        Select Case True
            Case TypeOf args.BO Is FlexCel.XlsAdapter.XlsFile
                _xls = DirectCast(args.BO, FlexCel.XlsAdapter.XlsFile)
                TemplateID = _xls.ActiveFileName.ShortFileName(True)
            Case TypeOf args.BO Is velvatix.BO.QueryDefinition
                _QD = DirectCast(args.BO, velvatix.BO.QueryDefinition)
                TemplateID = _QD.QdId
                _CalledByQD = True
            Case TypeOf args.BO Is RD_ParamsBag
                Dim bag = DirectCast(args.BO, RD_ParamsBag)
                TemplateID = bag.RdCode
                _tables = ReportTables(bag.Data)
                If bag.Dic IsNot Nothing Then _dic = bag.Dic
        End Select
    End Sub

    ''' <summary>The tables of a report's data: a list of tables, a data set's or a single table.</summary>
    Friend Shared Function ReportTables(ByVal data As Object) As List(Of DataTable)
        If TypeOf data Is List(Of DataTable) Then Return DirectCast(data, List(Of DataTable))
        If TypeOf data Is DataSet Then Return DirectCast(data, DataSet).Tables.Cast(Of DataTable).ToList
        If TypeOf data Is DataTable Then Return New List(Of DataTable) From {DirectCast(data, DataTable)}
        Return New List(Of DataTable)
    End Function
End Class
