' Imports purchase requisitions (PRH records) into a master/detail grid and posts them. The
' constructor may receive a MasterDetailSet; RefreshUIPart then loads from it, or else from an
' Excel file named in _IFileName, and binds the result. RouteCommand acts on that loaded PRHList,
' either listing invalid lines or posting them and closing the form. All methods share _List,
' _dataset, _workingMode, _IFileName and _customTitle, so the list must be loaded before it is
' posted or exported.
Imports velvatix.BO
Imports velvatix.BO.PO
Imports velvatix.Helper
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.Paf
Imports velvatix.UI.Paf

Namespace PO
Partial Public Class PRHIUI
    Inherits TransImportUI

#Region "Overrides Implementation - GridExCol_Master, GridExCol_Detail"

    ''' <summary>
    ''' Master grid layout, one entry per header field; PrNo is the only column given an aggregate,
    ''' a Count, so the grid can total how many requisitions were read.
    ''' </summary>
    Public Overrides Function GridExCol_Master() As UI.GridExCol()

        Return {
                       New GridExCol("PrNo", "", "", AggregateFunction.Count, False),
                       New GridExCol("ReqType", False),
                       New GridExCol("DateRequest", False),
                       New GridExCol("DateRequired", False),
                       New GridExCol("DepCharged", False),
                       New GridExCol("RequestedBy", False),
                       New GridExCol("RequestedFor", False),
                       New GridExCol("Telephone", False),
                       New GridExCol("DeliverTo", False),
                       New GridExCol("CtrAwardNo", False),
                       New GridExCol("AccntCode", False),
                       New GridExCol("Fund", False),
                       New GridExCol("BudgetCode", False),
                       New GridExCol("AfeNo", False),
                       New GridExCol("VendorCriteria1", False),
                       New GridExCol("VendorCriteria2", False),
                       New GridExCol("VendorCriteria3", False),
                       New GridExCol("VendorCriteria4", False),
                       New GridExCol("VendorCriteria5", False),
                       New GridExCol("NcPr0", False),
                       New GridExCol("NcPr1", False),
                       New GridExCol("NcPr2", False),
                       New GridExCol("NcPr3", False),
                       New GridExCol("NcPr4", False),
                       New GridExCol("NcPr5", False),
                       New GridExCol("NcPr6", False),
                       New GridExCol("NcPr7", False),
                       New GridExCol("NcPr8", False),
                       New GridExCol("NcPr9", False),
                       New GridExCol("ReqDate1", False),
                       New GridExCol("ReqDate2", False),
                       New GridExCol("ReqDate3", False),
                       New GridExCol("ReqDate4", False)
                       }


    End Function

    ''' <summary>
    ''' Detail grid layout for requisition lines; Val0 to Val9 are built hidden through _hide, and
    ''' Val0 and Val1 pass False as the second argument where Val2 to Val9 pass True.
    ''' </summary>
    Public Overrides Function GridExCol_Detail() As UI.GridExCol()


        Return {
                       New GridExCol("LineNo", False),
                       New GridExCol("PrNo", False),
                       New GridExCol("ItemNo", False),
                       New GridExCol("ItemCode", False),
                       New GridExCol("ItemDesc", False),
                       New GridExCol("PartNo", False),
                       New GridExCol("ItemNotes", False),
                       New GridExCol("Quantity", False),
                       New GridExCol("PrUnit", False),
                       New GridExCol("UnitPrice", False),
                       New GridExCol("TxnAmount", False),
                       New GridExCol("ConvCode", False),
                       New GridExCol("ConvRate", False),
                       New GridExCol("Amount", False),
                       New GridExCol("Val0", False) With {._hide = True},
                       New GridExCol("Val1", False) With {._hide = True},
                       New GridExCol("Val2", True) With {._hide = True},
                       New GridExCol("Val3", True) With {._hide = True},
                       New GridExCol("Val4", True) With {._hide = True},
                       New GridExCol("Val5", True) With {._hide = True},
                       New GridExCol("Val6", True) With {._hide = True},
                       New GridExCol("Val7", True) With {._hide = True},
                       New GridExCol("Val8", True) With {._hide = True},
                       New GridExCol("Val9", True) With {._hide = True},
                       New GridExCol("NcPr0", False),
                       New GridExCol("NcPr1", False),
                       New GridExCol("NcPr2", False),
                       New GridExCol("NcPr3", False),
                       New GridExCol("NcPr4", False),
                       New GridExCol("NcPr5", False),
                       New GridExCol("NcPr6", False),
                       New GridExCol("NcPr7", False),
                       New GridExCol("NcPr8", False),
                       New GridExCol("NcPr9", False)
                       }

    End Function
#End Region

    ''' <summary>
    ''' Fixed identity string, so every instance of this form reports the same id.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "PRHIUI"
    End Function


#Region "Constructors"
    ''' <summary>
    ''' Icon comes from the "PRHI" image resource.
    ''' </summary>
    Public Overrides ReadOnly Property Image() As Global.Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return SatResourceProxy.ResImg("PRHI", Nothing)
        End Get
    End Property
    ''' <summary>
    ''' A non-empty _customTitle replaces the default "PRHImport" name, which also names the
    ''' invalid-line preview in ShowMarked.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            If Not String.IsNullOrEmpty(_customTitle) Then Return _customTitle
            Return "PRHImport"
        End Get
    End Property
    ''' <summary>
    ''' With _customTitle "North", the title is the localized "Purchase Requisition Import" plus "-"
    ''' plus the localized "North"; with no custom title only the first part is shown.
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle As String
        Get
            If String.IsNullOrEmpty(_customTitle) Then Return SatResourceProxy.ResStr("Purchase Requisition Import")
            Return SatResourceProxy.ResStr("Purchase Requisition Import") + "-" + SatResourceProxy.ResStr(_customTitle)
        End Get
    End Property

    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)

        InitializeComponent()

        ' The security key is the PRH business type name, so access rights follow PRH and not this
        ' form's type.
        Me.SecurityKey = GetType(PRH).ToString

        ' Only a MasterDetailSet is taken as input data; any other BO leaves _dataset Nothing, so
        ' RefreshUIPart falls through to file import or the base behaviour.
        If args IsNot Nothing AndAlso args.BO IsNot Nothing Then
            If TypeOf args.BO Is BO.MasterDetailSet Then
                _dataset = args.BO
                _workingMode = "Preview"
            End If
        End If

        ' _List is never Nothing after construction, even before anything is imported.
        _List = New PRHList
    End Sub


#End Region

#Region "Route Commands"


    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If _List Is Nothing Then Return
                    ' Keeps only the lines whose IsValid is False and shows them in a modal
                    ' preview; Using disposes the dialog once it closes.
                    Dim list As List(Of PRH) = CType(_List, PRHList).Where(Function(line) Not line.IsValid).ToList
                    Using p = New PreviewList(list, IsolatedFileName, "")
                        p.ShowDialog()
                    End Using
                Case "Post"
                    ' In "PreviewOnly" mode posting is skipped altogether and the form stays open.
                    If _workingMode = "PreviewOnly" Then Exit Select
                    Dim iList As PRHList = _List

                    Cursor = Cursors.WaitCursor

                    ' Pre-posting hooks must run before PostRevision so their effects are included
                    ' in what gets posted.
                    RunCommandBeforePosting()

                    ' PostRevision returns strings that are joined by commas for the message and
                    ' then passed on to file processing; for example, two entries "A" and "B" are
                    ' shown as "A,B".
                    Dim flag As List(Of String) = iList.PostRevision(False)
                    SendMsg(String.Join(",", flag.ToArray))
                    RunFormFlaggingAfterPosting(_dic)

                    ProcessFileAfterImporting(flag)
                    ' The form closes only when every posting step succeeded; an exception jumps
                    ' to Catch and leaves it open.
                    Me.Close()
                    Cursor = Cursors.Arrow
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Validation failures are both logged and shown in an error dialog; other exceptions
            ' are only sent as messages.
            If TypeOf ex Is Csla.Validation.ValidationException Then
                SendMsg(ex)
                ConfirmDialog.ShowError(ex)
            Else
                SendMsg(ex)
            End If
        End Try
        ' Runs after the Try, so the normal cursor comes back even when a command failed.
        Cursor = Cursors.Arrow
    End Sub
#End Region


    ''' <summary>
    ''' main Action
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub RefreshUIPart()

        If _workingMode = "PreviewOnly" Then ' hide all action buttons
            Me.ActionBar1.Visible = False
        End If

        ' Dashboard data takes priority over a file name; the base refresh runs only when neither
        ' source is present.
        If _dataset IsNot Nothing Then  ' DataTable, table imported from DashBoard

            Try
                Cursor = Cursors.WaitCursor

                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))
                ' Replaces whatever list was loaded before, so the grid shows only the dashboard
                ' rows.
                _List = BO.PO.PRH.ImportFromDataTable(_dataset._master, _dataset._detail)

                BindBO()

                ' For example, 12 imported requisitions give the "Result_Transfer_In" text filled
                ' with 12 and the localized "DashBoard" source.
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, PRHList).Count, SatResourceProxy.ResStr("DashBoard")))

            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try

            Cursor = Cursors.Arrow

        ElseIf Not String.IsNullOrEmpty(_IFileName) Then ' import from file

            Try

                Cursor = Cursors.WaitCursor

                ' Only names ending in xls or xlsx are read; for any other name _List keeps its
                ' earlier content, yet it is still rebound.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then

                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = BO.PO.PRH.ImportFromExcelFile(_IFileName)
                End If

                BindBO()

            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try

            Cursor = Cursors.Arrow
        Else
            MyBase.RefreshUIPart()

        End If

        Return

    End Sub


    ''' <summary>
    ''' read PRH from File
    ''' </summary>
    ''' <param name="msg"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub ReadFile(ByRef msg As String)

        ' Unlike RefreshUIPart this has no Try, so an import error goes to the caller before the
        ' cursor is reset.
        Cursor = Cursors.WaitCursor

        If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = PRH.ImportFromExcelFile(_IFileName)
        Else
            ' Non-Excel files are not read; only a message is sent, and the existing _List is
            ' bound and counted below.
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile - not implemented yet"))
        End If

        BindBO()
        ' Appends to the caller's ByRef text rather than replacing it; for example, 5 records from
        ' "pr.xlsx" add the result text with 5 and that path.
        msg += String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, PRHList).Count, _IFileName)


        Cursor = Cursors.Arrow

    End Sub


    ''' <summary>
    ''' Turns the loaded list into one DataTable named "PRHList" and routes it by SaveReport, either
    ''' to template-based report output or to validation and update against the same list.
    ''' </summary>
    Private Sub ProcessPRH(ByVal info As CMDInfo)

        ' With nothing loaded there is nothing to convert, so neither path runs.
        If _List Is Nothing Then Return

        Dim dt As DataTable = List2Table.CreateTable(CType(_List, PRHList), "PRHList")
        Dim filenames As List(Of DataTable) = New List(Of DataTable)
        filenames.Add(dt)

        If info.SaveReport Then
            RunTemplateBaseCommand(info, filenames, Nothing, False)
        Else
            Validate_UpdateBO(info, filenames, CType(_List, PRHList))
        End If

    End Sub

End Class
End Namespace
