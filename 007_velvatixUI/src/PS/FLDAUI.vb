' Shows the field authorizations of one operator group in a grid, and exports them to Excel or a
' report. The constructor takes the group from the arguments and starts with an empty list, which
' RefreshUIPart loads and binds to the grid. Commands arrive in RouteCommand. Query and Search
' open dialogs whose results come back through DialogClosed, which then switches the group or
' filters the list and refreshes it. The search, refresh, save and export paths all share _List
' and _originalList.
Imports System.Collections.Generic
Imports System.Drawing
Imports Gizmox.WebGUI.Forms

Imports velvatix.BO
Imports velvatix.BO.PS
Imports velvatix.Helper
Imports velvatix.UsrMan
Namespace PS
Partial Public Class FLDAUI
    Inherits UISheetDGV
    ''' <summary>
    ''' Column layout used by the load path. Only CanRead and CanWrite pass True as the second
    ''' argument, and only those two get a light yellow background.
    ''' </summary>
    Friend Shared GridEXCol_FLDA() As GridExCol = New GridExCol() {
            New GridExCol("TypeName", False), New GridExCol("FieldDescription", False),
            New GridExCol("CanRead", True) With {._ColorBG = Color.LightYellow},
            New GridExCol("CanWrite", True) With {._ColorBG = Color.LightYellow},
            New GridExCol("TypeCode", False), New GridExCol("FieldName", False)}

    ''' <summary>
    ''' Group whose authorizations are loaded; the Query dialog can replace it.
    ''' </summary>
    Private _operatorGroup As String
    ''' <summary>
    ''' Stays Nothing until the first non-empty search.
    ''' </summary>
    Private _originalList As FieldAuthorizators

    ''' <summary>The list of the operator group the arguments name, filled by the first refresh.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' An empty list means ExtendedDescriptn and the first refresh have a list to work on
        ' before any data is loaded.
        _List = FieldAuthorizators.EmptyAuthorizators()
        If args IsNot Nothing Then _operatorGroup = args.ID
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "FLDAUI"
    End Function

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            Return _List.ExtendedDescriptn()
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("FLDA")
        End Get
    End Property

    Private Sub FLDAUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Tries the saved layout first; any exception falls back to building the layout from
            ' GridEXCol_FLDA.
            DGVExtension.LoadLayout(Me.GridEX1, Me.IsolatedFileName)
            DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridEXCol_FLDA)
        Catch ex As Exception
            ' A failure in the fallback is swallowed, so the part still opens with the grid as it
            ' is.
            Try
                Call DGVExtension.SetGridGlobalProperties(Me.GridEX1)
                Call DGVExtension.ArrangeMyColumnsWithLayout(Me.GridEX1, GridEXCol_FLDA)
                Localization.Localize(Me.GridEX1)
                Call DGVExtension.DecorateMeWithLayout(Me.GridEX1, GridEXCol_FLDA)
            Catch exc As Exception
            End Try
        End Try
        Call velvatix.UI.DGVExtension.SetFirstCurrentCell(GridEX1)
        ' Query is shown and Search added on every load, so the group and search dialogs are
        ' reachable from the part.
        _specButtons.btnQuery.Visible = True
        Me.ActionBar1.AddCommand("Search")
        Me.ActionBar1.MakeupMyButtons()
    End Sub
    Public Overrides Sub RefreshUIPart()
        ' Under the "***" business entity, nothing is loaded and the grid keeps its current data.
        If Context.velvatixContext.CurrentBECode() = "***" Then
            SendMsg(SatResourceProxy.ResStr("Please change to working Business Entity"))
            Return
        End If
        Me.Cursor = Cursors.WaitCursor

        With DirectCast(_List, FieldAuthorizators)
            ' Passes True as the second argument only when the list is empty, as on the first
            ' refresh after construction or after a search that matched nothing.
            .LoadData(_operatorGroup, .Count = 0)
        End With

        Call BindBO()
        Call velvatix.UI.DGVExtension.SetFirstCurrentCell(GridEX1)
        Call UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim filename As String = _List.myFullName()
        Me.Cursor = Cursors.WaitCursor
        Dim dtList As List(Of DataTable) = New List(Of DataTable)
        Dim dt As DataTable
        Dim myyl As BO.ObjectShredder(Of FieldAuthorizator) = New BO.ObjectShredder(Of FieldAuthorizator)
        ' Flattens the list shown now, which may be a search result, into one table for either
        ' output.
        dt = myyl.Shred(DirectCast(_List, IEnumerable(Of FieldAuthorizator)), Nothing, LoadOption.OverwriteChanges)
        dtList.Add(dt)
        ' For any command other than Excel or Report, the table is built but not used.
        If cmd = "Excel" Then
            Dim t As String = FlexelReporter.CreateReport(dtList, filename, Nothing)
            Process_Start(t)
            SendMsg(SatResourceProxy.ResStr("Field Authorization data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), filename)
        Else
            If cmd = "Report" Then
                Call SendCmd("DGUI", New RD_ParamsBag With {.RdCode = filename, .Data = dtList})
            End If
        End If
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                ' Select is handled here on purpose, so it never reaches the base class.
                Case "Select"
                Case "Search"
                    Call velvatix.UI.GetUserInputValue.GetStringMatchRegex(cmd, Me, ".*", Helper.SatResourceProxy.ResStr("Search for:"), Helper.SatResourceProxy.ResStr("Search for:"), String.Empty)
                ' Only opens the group selector; the chosen group is applied in DialogClosed.
                Case "Query"
                    Call velvatix.UI.ValueSelector.SelectValue("OG", Me, SatResourceProxy.ResStr("Select Group"), cmd, Nothing, Nothing, "")
                Case "Report", "Excel"
                    Call FlexcelOuput(cmd)
                Case ("SaveQD")
                    ' Posts the changes and then reloads, so the grid shows the saved state.
                    Call _List.PostRevision(True)
                    Call RefreshUIPart()
                Case ("Exit")
                    ' Before closing, the cache is dropped and the shared group is reset to the
                    ' current user's role id.
                    Call FieldAuthorizatorInfo.InvalidateCache()
                    FieldAuthorizatorInfo.OG = ODInfoList.GetODInfo(Context.velvatixContext.CurrentUserCode).RoleId
                    MyBase.RouteCommand(cmd)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            Call SendMsg(ex)
        End Try
        ' Runs after every command, including one that threw, so the wait cursor from a refresh or
        ' export is cleared.
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        Try
            If Sender Is Nothing Then Return
            If TypeOf (Sender) Is ValueSelector Then
                With DirectCast(Sender, ValueSelector)
                    If .DialogResult = DialogResult.OK Then
                        Select Case .ReturnID
                            ' Picking the group already shown does nothing, which avoids a
                            ' needless reload.
                            Case _operatorGroup               'operator group
                            Case Else
                                _operatorGroup = .ReturnID
                                RefreshUIPart()
                        End Select
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End With
            ElseIf TypeOf (Sender) Is GetUserInputValue Then
                With DirectCast(Sender, velvatix.UI.GetUserInputValue)
                    If .DialogResult = DialogResult.OK Then
                        Dim searchText As String = .TextBox1.Text
                        Select Case True
                            Case Not String.IsNullOrEmpty(searchText)
                                ' Keeps the list shown before the first search so that a later
                                ' empty search can put it back.
                                If _originalList Is Nothing Then _originalList = DirectCast(_List, FieldAuthorizators)
                                ' Each search filters _originalList, not the previous result. A
                                ' search for "Read" followed by one for "Write" shows only the
                                ' matches for "Write".
                                _List = _originalList.SearchFor(searchText)
                                Call RefreshUIPart()
                            ' An empty search restores the saved list. If no search has been done
                            ' yet, an empty search does nothing.
                            Case _originalList IsNot Nothing
                                _List = _originalList
                                Call RefreshUIPart()
                        End Select
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                End With
            Else
                ' Dialogs of any other type go to the base class.
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            Call SendMsg(ex)
        End Try
    End Sub
End Class
End Namespace
