Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

Partial Public Class AnalyserUI

    ''' <summary>The query analysed: its fields are the tree's ticked nodes and the list's columns.</summary>
    Private _QD As QD
    ''' <summary>The entity and ledger the query runs for, as the part's description shows them.</summary>
    Private _DTB As String = velvatix.Helper.Context.velvatixContext.CurrentBECode
    Private _LDG As String = String.Empty
    ''' <summary>The rows the result keeps from the user (its table's HiddenRows).</summary>
    Private _hiddenRows As Integer
    ''' <summary>Every row of the result, kept by the first search so that each search runs over all of them.</summary>
    Private _originalListView As List(Of Gizmox.WebGUI.Forms.ListViewItem)
    Private ReadOnly _cmsListView As New cmsListView

    ''' <summary>Analyses the query the arguments hand over as BO, or the query whose code is the id.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If TypeOf args?.BO Is QD Then
            _QD = DirectCast(args.BO, QD)
        ElseIf args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _QD = QD.GetQD(args.ID)
        End If
        _LDG = If(args Is Nothing, String.Empty, args.GetValueByKey("LDG", String.Empty))
        _cmsListView.TargetList = GridEx1
        AddHandler Load, AddressOf Analyser_Load
    End Sub

    ''' <summary>Runs the query into the list, a row an item.</summary>
    Private Sub LoadDataFromQD(ByVal qd As QD)
        Dim table As DataTable = qd.Extract(String.Empty, String.Empty)
        _hiddenRows = CInt(StrUtilities.DNz(table.ExtendedProperties("HiddenRows"), 0))
        _originalListView = Nothing
        GridEx1.DataSource = table
    End Sub
End Class
