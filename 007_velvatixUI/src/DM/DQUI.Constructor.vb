Imports velvatix.Helper

Namespace DM
Partial Public Class DQUI

    ''' <summary>The columns of the list of links.</summary>
    Public Shared ReadOnly GridExCol_DQ As velvatix.UI.GridExCol() = {
        New velvatix.UI.GridExCol("Id", False), New velvatix.UI.GridExCol("DocId", False),
        New velvatix.UI.GridExCol("Reference", False), New velvatix.UI.GridExCol("TransType", False),
        New velvatix.UI.GridExCol("LinkedBy", False)}

    ''' <summary>The reference whose documents are listed (new links attach to it), and its kind of transaction.</summary>
    Private _mainRef As String = String.Empty
    Private _transType As String = String.Empty
    ''' <summary>The references the list is about, as its description names them.</summary>
    Private _refSet As String = String.Empty
    ''' <summary>The query of the links: those of the reference, or all the entity's.</summary>
    Private _sqlText As String = String.Empty
    ''' <summary>The list made by the constructor is shown as it is on the first refresh.</summary>
    Private _firstLoad As Boolean = True
    ''' <summary>The documents ticked for a new keyword, and the links ticked for deletion.</summary>
    Private ReadOnly theDocs As New List(Of Integer)
    Private ReadOnly theDeletingIds As New List(Of Integer)

    ''' <summary>
    ''' Lists the document links of the reference the arguments give (a DQ_ParamsBag as BO, or the
    ''' reference as id); without one (DLUI), every link of the entity.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        Dim bag = TryCast(args?.BO, DQ_ParamsBag)
        If bag IsNot Nothing Then
            _mainRef = bag.Reference.Trim
            _transType = bag.TransType
        ElseIf args IsNot Nothing Then
            _mainRef = StrUtilities.Nz(args.ID, String.Empty).Trim
        End If
        _refSet = _mainRef
        If String.IsNullOrEmpty(_mainRef) Then
            _sqlText = "SELECT * FROM velvatix_DOL WHERE DTB = @DTB ORDER BY REFERENCE, DOL_ID"
        Else
            _sqlText = "SELECT * FROM velvatix_DOL WHERE DTB = @DTB AND REFERENCE = @REFERENCE ORDER BY DOL_ID"
        End If
        _List = BO.DM.DOLs.GetDOLs(_sqlText, _mainRef)
        AddHandler Load, AddressOf DQUI_Load
        AddHandler ListView1.DragEnter, AddressOf TargetForm_DragEnter
    End Sub
End Class
End Namespace
