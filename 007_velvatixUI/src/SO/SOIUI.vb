' Imports sales order headers with their lines, shows them in master and detail grids for review,
' and posts them. The data comes from one of two places: a master/detail dataset passed in at
' construction, or an xls/xlsx file named in _IFileName. Either way the import replaces _List with
' an SOHList and calls BindBO, so each command that follows works on the most recently imported
' list. RouteCommand handles showing rows that fail validation and posting the list, and passes
' any other command to the base class.
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace SO
Partial Public Class SOIUI
    Inherits velvatix.UI.TransImportUI

    ''' <summary>
    ''' Header grid layout: OrderNo carries a Count aggregate, M0 to M9 get short captions, and the
    ''' Ex* columns are created but kept hidden through _hide.
    ''' </summary>
    Public Overrides Function GridExCol_Master() As GridExCol()
        Return {
            New GridExCol("OrderNo", "", "", AggregateFunction.Count, False),
            New GridExCol("CustCode", False),
            New GridExCol("OrderDate", String.Empty, False),
            New GridExCol("CustRef", False),
            New GridExCol("TransCode", False),
            New GridExCol("DelivAdd", False),
            New GridExCol("Comments", False),
            New GridExCol("PickDate", False),
            New GridExCol("AckDate", False),
            New GridExCol("DelDate", False),
            New GridExCol("AnalM0", "M0", True),
            New GridExCol("AnalM1", "M1", True),
            New GridExCol("AnalM2", "M2", True),
            New GridExCol("AnalM3", "M3", True),
            New GridExCol("AnalM4", "M4", True),
            New GridExCol("AnalM5", "M5", True),
            New GridExCol("AnalM6", "M6", True),
            New GridExCol("AnalM7", "M7", True),
            New GridExCol("AnalM8", "M8", True),
            New GridExCol("AnalM9", "M9", True),
            New GridExCol("ExCustCode1", True) With {._hide = True},
            New GridExCol("ExCustCode2", True) With {._hide = True},
            New GridExCol("ExText1", True) With {._hide = True},
            New GridExCol("ExText2", True) With {._hide = True},
            New GridExCol("ExText3", True) With {._hide = True},
            New GridExCol("ExText4", True) With {._hide = True},
            New GridExCol("ExText5", True) With {._hide = True},
            New GridExCol("ExText6", True) With {._hide = True},
            New GridExCol("ExText7", True) With {._hide = True},
            New GridExCol("ExVal1", True) With {._hide = True},
            New GridExCol("ExVal2", True) With {._hide = True},
            New GridExCol("ExVal3", True) With {._hide = True}
        }
    End Function

    ''' <summary>
    ''' Line grid layout: Value1 to Value20 and the trailing DNoteNo to MovementValue columns are
    ''' hidden, while the ten analysis columns stay visible with captions M0 to M9.
    ''' </summary>
    Public Overrides Function GridExCol_Detail() As GridExCol()
        Return {
            New GridExCol("TransLine", True),
            New GridExCol("Location", True),
            New GridExCol("ItemCode", True),
            New GridExCol("Descriptn", True),
            New GridExCol("SaleQty", True),
            New GridExCol("UnitSale", True),
            New GridExCol("StkQty", True),
            New GridExCol("Value1", True) With {._hide = True},
            New GridExCol("Value2", True) With {._hide = True},
            New GridExCol("Value3", True) With {._hide = True},
            New GridExCol("Value4", True) With {._hide = True},
            New GridExCol("Value5", True) With {._hide = True},
            New GridExCol("Value6", True) With {._hide = True},
            New GridExCol("Value7", True) With {._hide = True},
            New GridExCol("Value8", True) With {._hide = True},
            New GridExCol("Value9", True) With {._hide = True},
            New GridExCol("Value10", True) With {._hide = True},
            New GridExCol("Value11", True) With {._hide = True},
            New GridExCol("Value12", True) With {._hide = True},
            New GridExCol("Value13", True) With {._hide = True},
            New GridExCol("Value14", True) With {._hide = True},
            New GridExCol("Value15", True) With {._hide = True},
            New GridExCol("Value16", True) With {._hide = True},
            New GridExCol("Value17", True) With {._hide = True},
            New GridExCol("Value18", True) With {._hide = True},
            New GridExCol("Value19", True) With {._hide = True},
            New GridExCol("Value20", True) With {._hide = True},
            New GridExCol("AnalM0", "M0", True),
            New GridExCol("AnalM1", "M1", True),
            New GridExCol("AnalM2", "M2", True),
            New GridExCol("AnalM3", "M3", True),
            New GridExCol("AnalM4", "M4", True),
            New GridExCol("AnalM5", "M5", True),
            New GridExCol("AnalM6", "M6", True),
            New GridExCol("AnalM7", "M7", True),
            New GridExCol("AnalM8", "M8", True),
            New GridExCol("AnalM9", "M9", True),
            New GridExCol("DNoteNo", True) With {._hide = True},
            New GridExCol("AccntCode", True) With {._hide = True},
            New GridExCol("AssetCode", True) With {._hide = True},
            New GridExCol("AssetSub", True) With {._hide = True},
            New GridExCol("AssetInd", True) With {._hide = True},
            New GridExCol("MovementValue", True) With {._hide = True}
        }
    End Function

    ''' <summary>
    ''' Returns the fixed identifier "SOIUI" for this screen.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "SOIUI"
    End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("SOE", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' A non-empty _customTitle replaces the default name entirely, rather than being appended to
    ''' it as in PartTitle.
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            If Not String.IsNullOrEmpty(_customTitle) Then
                Return _customTitle
            End If
            Return "Sales Order Import"
        End Get
    End Property

    ''' <summary>
    ''' Each part is passed through ResStr separately, so a custom title "Weekly" gives the resolved
    ''' "Sales Order Import", then "-", then the resolved "Weekly".
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            If String.IsNullOrEmpty(_customTitle) Then
                Return (SatResourceProxy.ResStr("Sales Order Import"))
            End If
            Return (SatResourceProxy.ResStr("Sales Order Import") & "-" & SatResourceProxy.ResStr(_customTitle))
        End Get
    End Property

    Public Sub New(args As velvatixCmdArgs)
        MyBase.New()

        ' This call is required by the Control Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _commandContext = GetType(BO.SO.SOH).ToString
        ' The command context and the security key both come from the full type name of SOH; the
        ' key adds the ".Import" suffix.
        SecurityKey = GetType(BO.SO.SOH).ToString & ".Import"

        ' Only a MasterDetailSet switches the source to the dataset; null args or any other BO
        ' leave _dataset as Nothing, so RefreshUIPart falls back to the file or to the base
        ' behaviour.
        If args IsNot Nothing AndAlso args.BO IsNot Nothing AndAlso TypeOf args.BO Is BO.MasterDetailSet Then
            _dataset = CType(args.BO, BO.MasterDetailSet)
            _workingMode = "Preview"
        End If

        ' _List is given an SOHList here so that the casts in ShowMarked and Post have an object
        ' to work on before any import has run.
        _List = New BO.SO.SOHList

    End Sub

    Protected Overloads Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "ShowMarked"
                    If _List Is Nothing Then Exit Sub
                    ' Marked rows are the headers whose IsValid is False; only these go to the
                    ' preview dialog, which is titled with IsolatedFileName.
                    Dim l As List(Of BO.SO.SOH) = CType(_List, BO.SO.SOHList).Where(Function(line) Not line.IsValid).ToList
                    Using dlg As New PreviewList(l, IsolatedFileName, "")
                        dlg.ShowDialog()
                    End Using
                    Exit Select

                Case "Post"
                    ' In "PreviewOnly" mode Post does nothing, so the screen can show data without
                    ' writing it.
                    If _workingMode = "PreviewOnly" Then Exit Select
                    Dim soiList = CType(_List, BO.SO.SOHList)
                    Me.Cursor = Cursors.WaitCursor
                    ' The order matters: the pre-posting hook runs first, then
                    ' PostRevision(False); its returned strings are joined by commas into one
                    ' message and also passed on for file handling, and only after that is the
                    ' form closed.
                    RunCommandBeforePosting()
                    Dim m As List(Of String) = soiList.PostRevision(False)
                    SendMsg(String.Join(",", m.ToArray))

                    RunFormFlaggingAfterPosting(Nothing)

                    ProcessFileAfterImporting(m)

                    Me.Close()
                    Me.Cursor = Cursors.Arrow
                    Exit Select

                Case Else
                    MyBase.RouteCommand(cmd)
                    Exit Select
            End Select
        Catch ex As Exception
            ' Validation exceptions are both reported and shown in an error dialog; any other
            ' exception is only reported through SendMsg.
            If TypeOf ex Is Csla.Validation.ValidationException Then
                SendMsg(ex)
                ConfirmDialog.ShowError(ex)
            Else
                SendMsg(ex)
            End If
        End Try
        ' Because this line sits outside the Try, the cursor is reset after every command,
        ' including one that threw before Close was reached.
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Overrides Sub RefreshUIPart()

        ' Hiding the action bar in PreviewOnly mode takes away the buttons that start commands
        ' such as Post.
        If _workingMode = "PreviewOnly" Then
            ActionBar1.Visible = False
        End If

        ' A dataset takes precedence over a file name; when neither is set, the base class refresh
        ' runs instead.
        If _dataset IsNot Nothing Then
            Try
                Me.Cursor = Cursors.WaitCursor

                SendMsg(SatResourceProxy.ResStr("ImportingFromDashBoard"))
                ' The new list is built from the dataset's master and detail tables, and the count
                ' in the result message below is read from that new list.
                _List = BO.SO.SOH.ImportFromDataTable(_dataset._master, _dataset._detail)

                BindBO()
                SendMsg(String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, BO.SO.SOHList).Count, SatResourceProxy.ResStr("DashBoard")))
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        ElseIf Not String.IsNullOrEmpty(_IFileName) Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Only names ending in xls or xlsx are imported; any other name leaves _List as it
                ' was, but BindBO still runs.
                If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
                    SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
                    _List = BO.SO.SOH.ImportFromExcelFile(_IFileName)
                End If
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
            Me.Cursor = Cursors.Arrow
        Else
            MyBase.RefreshUIPart()
        End If
    End Sub

    ''' <summary>
    ''' Appends the result text to the caller's msg rather than replacing it; for a non-Excel file
    ''' _List is unchanged, so the count reported is that of the list already loaded.
    ''' </summary>
    Protected Overrides Sub ReadFile(ByRef msg As String)
        Me.Cursor = Cursors.WaitCursor

        If _IFileName.MatchesRegExp("xls$|xlsx$", True) Then
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile"))
            _List = BO.SO.SOH.ImportFromExcelFile(_IFileName)
        Else
            SendMsg(SatResourceProxy.ResStr("ImportingFromFile - not implemented yet"))
        End If

        BindBO()
        msg &= String.Format(SatResourceProxy.ResStr("Result_Transfer_In"), CType(_List, BO.SO.SOHList).Count, _IFileName)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Turns the current header list into a single table named "SOHList"; when SaveReport is set,
    ''' only the template command runs, otherwise the table goes to validation and update together
    ''' with the list.
    ''' </summary>
    Private Sub ProcessSOI(info As BO.CMDInfo)
        If _List Is Nothing Then Exit Sub

        Dim tbl As DataTable = BO.List2Table.CreateTable(CType(_List, BO.SO.SOHList), "SOHList")
        Dim tbls As New List(Of DataTable)
        tbls.Add(tbl)

        If info.SaveReport Then
            RunTemplateBaseCommand(info, tbls, Nothing, False)
            Exit Sub
        End If

        Validate_UpdateBO(info, tbls, CType(_List, BO.SO.SOHList))
    End Sub

End Class
End Namespace
