Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

Partial Public Class QDEX

    ''' <summary>The query whose result is shown.</summary>
    Private _QD As QD
    ''' <summary>The rows the result keeps from the user (its table's HiddenRows).</summary>
    Private _hiddenRows As Integer

    ''' <summary>Shows the result of the query the arguments hand over as BO, or of the query whose code is the id.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If TypeOf args?.BO Is QD Then
            _QD = DirectCast(args.BO, QD)
        ElseIf args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _QD = QD.GetQD(args.ID)
        End If
        miniPrint = New Gizmox.WebGUI.Forms.Button
        miniRefresh = New Gizmox.WebGUI.Forms.Button
        settings = New Gizmox.WebGUI.Forms.Button
        CmsGridEx1 = New cmsDataGridView With {.TargetDGV = GridEx1}
        AddHandler CmsGridEx1.MenuItemSelected, AddressOf CmsGridEx1_MenuItemSelected
        AddHandler Load, AddressOf QDEX_Load
    End Sub

    ''' <summary>Runs the query (its run-time parameters asked first where askParameters) into the grid.</summary>
    Private Sub LoadDataFromQD(ByVal qd As QD, Optional ByVal askParameters As Boolean = False)
        If askParameters Then AskRunTimeParameters(qd)
        Dim table As DataTable = qd.Extract(String.Empty, String.Empty)
        _hiddenRows = CInt(StrUtilities.DNz(table.ExtendedProperties("HiddenRows"), 0))
        GridEx1.DataSource = table
    End Sub
End Class
