' Shows and edits the field-level read and write permissions of one operator group in a grid,
' through a FieldAuthorizators list. Picking a group with Query stores it in _operatorGroup, and
' RefreshUIPart reloads and rebinds the list for that group. A search swaps in a filtered list but
' keeps the unfiltered one so it can be restored. SaveQD posts edits and reloads, Report and Excel
' turn the list into a DataTable for output, and Exit clears the authorization cache before the
' base class handles it. Dialog results come back later through DialogClosed, which acts on the
' type of dialog that closed.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Data.SqlClient

Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.PS
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace PS

    Public Class FLDAUI
        Inherits velvatix.UI.UISheetDGV

        ''' <summary>
        ''' Group whose permissions are loaded; it is Nothing until one is picked, and DialogClosed
        ''' compares against it to skip reloading the same group.
        ''' </summary>
        Private _operatorGroup As String
        ''' <summary>
        ''' Unfiltered list, saved at the first non-empty search and bound again when a search comes
        ''' back empty.
        ''' </summary>
        Private _originalList As FieldAuthorizators

        ''' <summary>
        ''' Only the CanRead and CanWrite columns get True and a light yellow background; the other
        ''' four get False.
        ''' </summary>
        Private Shared GridExCol_FLDA() As ListViewExtension.GridExCol = { _
            New ListViewExtension.GridExCol("TypeName", False), _
            New ListViewExtension.GridExCol("FieldDescription", False), _
            New ListViewExtension.GridExCol("CanRead", True) With {._ColorBG = Color.LightYellow}, _
            New ListViewExtension.GridExCol("CanWrite", True) With {._ColorBG = Color.LightYellow}, _
            New ListViewExtension.GridExCol("TypeCode", False), _
            New ListViewExtension.GridExCol("FieldName", False) _
                                            }

        Public Overrides Function GetIdValue() As Object
            Return "FLDAUI"
        End Function

        Public Overrides ReadOnly Property ExtendedDescriptn() As String
            Get
                Return _List.ExtendedDescriptn
            End Get
        End Property

        Public Overrides ReadOnly Property PartTitle() As String
            Get
                Return SatResourceProxy.ResStr("FLDA")
            End Get
        End Property

        Private Sub FLDAUI_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The saved layout is tried first; if loading it throws, the grid is built from
            ' scratch with global properties, the column arrangement from GridExCol_FLDA,
            ' localization and then decoration, and errors in that fallback are ignored so the
            ' sheet still loads.
            Try
                DGVExtension.LoadLayout(GridEX1, IsolatedFileName)
                DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_FLDA)
            Catch ex As Exception
                Try
                    DGVExtension.SetGridGlobalProperties(GridEX1)
                    DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_FLDA)
                    Localization.Localize(GridEX1)
                    DGVExtension.DecorateMeWithLayout(GridEX1, GridExCol_FLDA)
                Catch exx As Exception

                End Try
            End Try
            DGVExtension.SetFirstCurrentCell(GridEX1)
            ' The Query button opens the group picker, and Search is added to the action bar.
            Me._specButtons.btnQuery.Visible = True
            ActionBar1.AddCommand("Search")
            ActionBar1.MakeupMyButtons()
        End Sub

        Public Overrides Sub RefreshUIPart()

            ' While the business entity code is "***" the refresh stops with a message and the
            ' list is left as it was.
            If Context.velvatixContext.CurrentBECode = "***" Then
                SendMsg(SatResourceProxy.ResStr("Please change to working Business Entity"))
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor

            Dim authorizators As FieldAuthorizators = CType(_List, FieldAuthorizators)
            ' The second argument is True only when the list currently holds no items.
            authorizators.LoadData(_operatorGroup, authorizators.Count = 0)
            BindBO()
            DGVExtension.SetFirstCurrentCell(Me.GridEX1)
            UIReset()
            Me.Cursor = Cursors.Arrow
        End Sub

        Private Sub FlexcelOuput(ByVal cmd As String)
            Dim rptCode As String = _List.myFullName
            Me.Cursor = Cursors.WaitCursor
            '---------------------------------------------------
            Dim DataTables As List(Of DataTable) = New List(Of DataTable)
            Dim shredder As ObjectShredder(Of FieldAuthorizator) = New ObjectShredder(Of FieldAuthorizator)()
            ' The whole list is flattened into one DataTable, which is the only table passed to
            ' either output.
            Dim dt1 As DataTable = shredder.Shred(_List, Nothing, LoadOption.OverwriteChanges)
            DataTables.Add(dt1)
            '-----------------------------------------------------
            If cmd = "Excel" Then
                ' For Excel the generated file name is opened at once; for Report the table goes
                ' to the DGUI sheet under the list's full name as the report code.
                Dim xlsRName As String = FlexelReporter.CreateReport(DataTables, rptCode, Nothing)
                Process_Start(xlsRName)
                SendMsg(SatResourceProxy.ResStr("Field Authorization data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), rptCode)
            ElseIf cmd = "Report" Then
                SendCmd("DGUI", New RD_ParamsBag With {.RdCode = rptCode, .Data = DataTables})
            End If
        End Sub

        Protected Overrides Sub RouteCommand(ByVal cmd As String)
            Try
                Select Case cmd
                    ' "Select" is caught here so it does nothing and is not passed on to the base
                    ' class.
                    Case "Select"
                    Case "Search"
                        ' Search and Query only open dialogs, and their results arrive in
                        ' DialogClosed; the ".*" pattern accepts any text.
                        UI.GetUserInputValue.GetStringMatchRegex(cmd, Me, ".*", _
                            SatResourceProxy.ResStr("Search for:"), SatResourceProxy.ResStr("Search for:"), String.Empty)
                    Case "Query"
                        ValueSelector.SelectValue("OG", Me, SatResourceProxy.ResStr("Select Group"), cmd, Nothing, Nothing, "")
                    Case "Report", "Excel"
                        FlexcelOuput(cmd)
                    Case "SaveQD"
                        _List.PostRevision(True)
                        RefreshUIPart()
                    Case "Exit"
                        ' The cache is cleared and OG is set back to the current user's role id
                        ' before the base class handles the exit.
                        FieldAuthorizatorInfo.InvalidateCache()
                        FieldAuthorizatorInfo.OG = ODInfoList.GetODInfo(Context.velvatixContext.CurrentUserCode).RoleId
                        MyBase.RouteCommand(cmd)
                    Case Else
                        MyBase.RouteCommand(cmd)
                End Select
            Catch ex As Exception
                SendMsg(ex)
            End Try
            ' Runs after the Catch too, so the wait cursor set by a command is always cleared.
            Me.Cursor = Cursors.Arrow
        End Sub

        Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
            Try
                If Sender Is Nothing Then
                    Exit Sub
                End If

                If TypeOf Sender Is ValueSelector Then
                    Dim selector As ValueSelector = CType(Sender, ValueSelector)
                    If selector.DialogResult = DialogResult.OK Then
                        Dim selectedGroup As String = selector.ReturnID
                        ' Picking the group already shown does nothing, and a cancelled picker is
                        ' passed to the base class.
                        If selectedGroup <> _operatorGroup Then
                            _operatorGroup = selectedGroup
                            RefreshUIPart()
                            Exit Sub
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Exit Sub
                End If

                If TypeOf Sender Is GetUserInputValue Then
                    Dim inputDialog As GetUserInputValue = CType(Sender, GetUserInputValue)
                    If inputDialog.DialogResult = DialogResult.OK Then
                        Dim searchText As String = inputDialog.TextBox1.Text
                        If Not String.IsNullOrEmpty(searchText) Then
                            ' The current list is kept so that an empty search can bring it back.
                            ' Searching again keeps the list saved before the first search as the
                            ' one to restore.
                            If _originalList Is Nothing Then
                                _originalList = CType(_List, FieldAuthorizators)
                            End If
                            ' Each search filters the saved unfiltered list, so a second search
                            ' does not narrow the results of the first.
                            _List = _originalList.SearchFor(searchText)
                            RefreshUIPart()
                            Exit Sub
                        End If
                        ' An empty search restores the unfiltered list. _originalList is kept, so
                        ' later searches still start from it.
                        If _originalList IsNot Nothing Then
                            _List = _originalList
                            RefreshUIPart()
                            Exit Sub
                        End If
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Exit Sub
                End If

                ' Dialogs of any other type are left to the base class.
                MyBase.DialogClosed(Sender, e)
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

    End Class

End Namespace
