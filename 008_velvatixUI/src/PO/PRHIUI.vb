' A purchase requisition import screen built on a shared transaction-import base: it declares the
' master and detail grid columns, loads PRH records into the shared _List, binds them, and posts
' them. The constructor picks the source. A MasterDetailSet passed in args is stored in _dataset,
' and RefreshUIPart later converts it with ImportFromDataTable. Otherwise a file name drives
' ImportFromExcelFile, either in RefreshUIPart or in ReadFile. Every command reads _List as a
' PRHList, and posting runs PostRevision, then flagging and file processing, and then closes the
' form.
Imports System.Collections.Generic
Imports velvatix.BO.MasterDetailSet
Imports System.ComponentModel
Imports velvatix.BO
Imports Csla
Imports Csla.Core
Imports Csla.Serialization
Imports velvatix.BO.PPM
Imports velvatix.BO.PO
Imports velvatix.Helper
Imports velvatix.Helper.spcExtensions
Imports Gizmox.WebGUI.Forms
Namespace PO
Partial Public Class PRHIUI
    Inherits velvatix.UI.TransImportUI

    ''' <summary>
    ''' Master grid columns in display order; only PrNo carries an aggregate, a Count, so that
    ''' column summarises how many requisition headers were loaded.
    ''' </summary>
    Public Overrides Function GridExCol_Master() As velvatix.UI.ListViewExtension.GridExCol()
        Return New velvatix.UI.ListViewExtension.GridExCol() { _
            New velvatix.UI.ListViewExtension.GridExCol("PrNo", "", "", velvatix.UI.AggregateFunction.Count, False), _
            New velvatix.UI.ListViewExtension.GridExCol("ReqType", False), _
            New velvatix.UI.ListViewExtension.GridExCol("DateRequest", False), _
            New velvatix.UI.ListViewExtension.GridExCol("DateRequired", False), _
            New velvatix.UI.ListViewExtension.GridExCol("DepCharged", False), _
            New velvatix.UI.ListViewExtension.GridExCol("RequestedBy", False), _
            New velvatix.UI.ListViewExtension.GridExCol("RequestedFor", False), _
            New velvatix.UI.ListViewExtension.GridExCol("Telephone", False), _
            New velvatix.UI.ListViewExtension.GridExCol("DeliverTo", False), _
            New velvatix.UI.ListViewExtension.GridExCol("CtrAwardNo", False), _
            New velvatix.UI.ListViewExtension.GridExCol("AccntCode", False), _
            New velvatix.UI.ListViewExtension.GridExCol("Fund", False), _
            New velvatix.UI.ListViewExtension.GridExCol("BudgetCode", False), _
            New velvatix.UI.ListViewExtension.GridExCol("AfeNo", False), _
            New velvatix.UI.ListViewExtension.GridExCol("VendorCriteria1", False), _
            New velvatix.UI.ListViewExtension.GridExCol("VendorCriteria2", False), _
            New velvatix.UI.ListViewExtension.GridExCol("VendorCriteria3", False), _
            New velvatix.UI.ListViewExtension.GridExCol("VendorCriteria4", False), _
            New velvatix.UI.ListViewExtension.GridExCol("VendorCriteria5", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr0", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr1", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr2", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr3", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr4", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr5", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr6", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr7", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr8", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr9", False), _
            New velvatix.UI.ListViewExtension.GridExCol("ReqDate1", False), _
            New velvatix.UI.ListViewExtension.GridExCol("ReqDate2", False), _
            New velvatix.UI.ListViewExtension.GridExCol("ReqDate3", False), _
            New velvatix.UI.ListViewExtension.GridExCol("ReqDate4", False) _
            }
    End Function

    ''' <summary>
    ''' Detail grid columns; Val0 to Val9 are all hidden through _hide, and Val2 to Val9 differ from
    ''' Val0 and Val1 only in passing True as the second argument.
    ''' </summary>
    Public Overrides Function GridExCol_Detail() As velvatix.UI.ListViewExtension.GridExCol()
        Return New velvatix.UI.ListViewExtension.GridExCol() { _
            New velvatix.UI.ListViewExtension.GridExCol("LineNo", False), _
             New velvatix.UI.ListViewExtension.GridExCol("PrNo", False), _
            New velvatix.UI.ListViewExtension.GridExCol("ItemNo", False), _
            New velvatix.UI.ListViewExtension.GridExCol("ItemCode", False), _
            New velvatix.UI.ListViewExtension.GridExCol("ItemDesc", False), _
            New velvatix.UI.ListViewExtension.GridExCol("PartNo", False), _
            New velvatix.UI.ListViewExtension.GridExCol("ItemNotes", False), _
            New velvatix.UI.ListViewExtension.GridExCol("Quantity", False), _
            New velvatix.UI.ListViewExtension.GridExCol("PrUnit", False), _
            New velvatix.UI.ListViewExtension.GridExCol("UnitPrice", False), _
            New velvatix.UI.ListViewExtension.GridExCol("TxnAmount", False), _
            New velvatix.UI.ListViewExtension.GridExCol("ConvCode", False), _
            New velvatix.UI.ListViewExtension.GridExCol("ConvRate", False), _
            New velvatix.UI.ListViewExtension.GridExCol("Amount", False), _
            New velvatix.UI.ListViewExtension.GridExCol("Val0", False) With {._hide = True}, _
            New velvatix.UI.ListViewExtension.GridExCol("Val1", False) With {._hide = True}, _
            New velvatix.UI.ListViewExtension.GridExCol("Val2", True) With {._hide = True}, _
            New velvatix.UI.ListViewExtension.GridExCol("Val3", True) With {._hide = True}, _
            New velvatix.UI.ListViewExtension.GridExCol("Val4", True) With {._hide = True}, _
            New velvatix.UI.ListViewExtension.GridExCol("Val5", True) With {._hide = True}, _
            New velvatix.UI.ListViewExtension.GridExCol("Val6", True) With {._hide = True}, _
            New velvatix.UI.ListViewExtension.GridExCol("Val7", True) With {._hide = True}, _
            New velvatix.UI.ListViewExtension.GridExCol("Val8", True) With {._hide = True}, _
            New velvatix.UI.ListViewExtension.GridExCol("Val9", True) With {._hide = True}, _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr0", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr1", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr2", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr3", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr4", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr5", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr6", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr7", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr8", False), _
            New velvatix.UI.ListViewExtension.GridExCol("NcPr9", False) _
            }
    End Function

    ''' <summary>
    ''' A constant, so every instance of this screen reports the same id.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "PRHIUI"
    End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return DirectCast(Helper.SatResourceProxy.ResImg("PRHI", Nothing), System.Drawing.Image)
        End Get
    End Property

    ''' <summary>
    ''' Also used as the title of the invalid-records preview in ShowMarked.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            If Not String.IsNullOrEmpty(_customTitle) Then
                Return _customTitle
            End If
            Return "PRHImport"
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            ' With no custom title only the localized base title is shown; with a custom title "X"
            ' the result is the localized base title, a hyphen, then X localized, joined by
            ' String.Concat.
            If String.IsNullOrEmpty(_customTitle) Then
                Return Helper.SatResourceProxy.ResStr("Purchase Requisition Import")
            End If
            Return String.Concat(Helper.SatResourceProxy.ResStr("Purchase Requisition Import"), "-", Helper.SatResourceProxy.ResStr(_customTitle))
        End Get
    End Property

    Public Sub New(args As velvatixCmdArgs)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Permissions are keyed on the full name of the PRH business type rather than on this
        ' screen.
        Me.SecurityKey = GetType(BO.PO.PRH).ToString()
        If args IsNot Nothing AndAlso args.BO IsNot Nothing Then
            ' Only a MasterDetailSet is accepted; any other BO in args is ignored, which leaves
            ' the file-based import path in RefreshUIPart.
            If TypeOf (args.BO) Is BO.MasterDetailSet Then
                _dataset = args.BO
                _workingMode = "Preview"
            End If
        End If
        ' Starts as an empty PRHList, so the casts to PRHList in ShowMarked, Post and ProcessPRH
        ' have a list to work on until an import replaces it.
        _List = New BO.PO.PRHList

    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If _List Is Nothing Then Exit Sub
                    ' Keeps only records whose IsValid is false, so the preview dialog lists just
                    ' the rows that failed validation.
                    Dim invalids As List(Of PRH) = (From line As PRH In DirectCast(_List, PRHList) Where Not line.IsValid).ToList
                    Using pvlist As New PreviewList(invalids, IsolatedFileName, "")
                        pvlist.ShowDialog()
                    End Using
                Case "Post"
                    ' Posting is skipped in "PreviewOnly" mode; control still reaches the cursor
                    ' reset after the Try block.
                    If _workingMode = "PreviewOnly" Then
                        Exit Select
                    End If
                    Dim prhDocs As PRHList = DirectCast(_List, PRHList)
                    Cursor = Cursors.WaitCursor

                    'run commands
                    RunCommandBeforePosting()

                    ' PostRevision returns the ids of the posted documents; for ids PR1 and PR2
                    ' the status message reads "PR1,PR2", and the same list is passed to
                    ' ProcessFileAfterImporting.
                    Dim hids As List(Of String) = prhDocs.PostRevision(False)
                    SendMsg(String.Join(",", hids.ToArray))

                    ' Flagging and file processing run only after a successful post; if
                    ' PostRevision throws, the Catch runs instead and the form stays open.
                    RunFormFlaggingAfterPosting(_dic)
                    ProcessFileAfterImporting(hids)
                    Me.Close()

                    Cursor = Cursors.Arrow
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            ' Validation failures are both written to the status message and shown in an error
            ' dialog; any other exception only goes to the status message.
            If TypeOf ex Is Validation.ValidationException Then
                SendMsg(ex)
                ConfirmDialog.ShowError(ex)
            Else
                SendMsg(ex)
            End If
        End Try
        ' Reached on every path, including after an exception, so the wait cursor set for Post
        ' never stays on.
        Cursor = Cursors.Arrow
    End Sub

    Public Overrides Sub RefreshUIPart()
        ' "PreviewOnly" mode hides the action bar, so the user has no command buttons.
        If _workingMode = "PreviewOnly" Then
            Me.ActionBar1.Visible = False
        End If
        ' A dashboard dataset takes precedence over a file name; if neither is set, the base class
        ' refresh runs.
        If _dataset IsNot Nothing Then
            Try
                Cursor = Cursors.WaitCursor
                SendMsg(Helper.SatResourceProxy.ResStr("ImportingFromDashBoard"))
                ' Both tables of the set are converted in one call, replacing whatever _List held
                ' before.
                _List = velvatix.BO.PO.PRH.ImportFromDataTable(_dataset._master, _dataset._detail)
                BindBO()
                ' The message is filled with the number of imported headers and the localized
                ' source name "DashBoard".
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), _
                        (CType(_List, PRHList)).Count, _
                        SatResourceProxy.ResStr("DashBoard")))
            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try
            Cursor = Cursors.Arrow
        ElseIf String.IsNullOrEmpty(_IFileName) = False Then
            Try
                Cursor = Cursors.WaitCursor
                ' Only names ending in xls or xlsx are imported; any other name leaves _List
                ' unchanged, but BindBO still rebinds it.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = velvatix.BO.PO.PRH.ImportFromExcelFile(_IFileName)
                End If
                BindBO()
            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try
            Cursor = Cursors.Arrow
        Else
            MyBase.RefreshUIPart()
        End If
    End Sub

    ''' <summary>
    ''' Appends its result text to the caller's msg instead of replacing it, so several reads can
    ''' build one summary.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        Cursor = Cursors.WaitCursor
        ' Same extension check as RefreshUIPart; for any other file type only a status message is
        ' sent and _List keeps its previous contents.
        If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = velvatix.BO.PO.PRH.ImportFromExcelFile(_IFileName)
        Else
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile - not implemented yet"))
        End If
        BindBO()
        ' The count comes from whatever _List holds after the read; for example, 12 headers from
        ' an Excel file produce the localized transfer-in text with 12 and the file name.
        msg &= String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), (CType(_List, PRHList)).Count, _IFileName)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Turns the loaded requisitions into a single DataTable named "PRHList". When SaveReport is
    ''' set, it feeds that table to the report template command; otherwise it validates and updates
    ''' the business objects with it.
    ''' </summary>
    Private Sub ProcessPRH(info As BO.CMDInfo)
        If _List Is Nothing Then Exit Sub

        Dim dtPRH As System.Data.DataTable = BO.List2Table.CreateTable(DirectCast(_List, PRHList), "PRHList")
        Dim tables As List(Of System.Data.DataTable) = New List(Of System.Data.DataTable)
        tables.Add(dtPRH)
        ' The report path passes Nothing and False for the extra arguments, while the update path
        ' also receives the typed list itself.
        If info.SaveReport Then
            RunTemplateBaseCommand(info, tables, Nothing, False)
        Else
            Validate_UpdateBO(info, tables, DirectCast(_List, PRHList))
        End If
    End Sub

End Class
End Namespace
