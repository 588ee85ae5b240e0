' A list screen that imports order data, either from an Excel file the user uploads or from a data
' set handed over by another screen. On load it restores the saved grid layout keyed by
' IsolatedFileName; if that fails it rebuilds the columns from GridExCol_Master. It then fixes the
' working mode and drops the Import command when no upload applies. RouteCommand opens the upload
' dialog only in External_Data mode and leaves the chosen file to UploadDataFileConfirmed. After
' saving, the imported file is attached, renamed or deleted, and the imported list is turned into
' a table for report or business-object processing, using _commandContext for the command lookup
' and the table name.
Imports velvatix.Helper
Imports velvatix.BO
Imports System.Data.Common
Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports velvatix.dbg
Imports System.ComponentModel
Imports Csla.Validation
Partial Public Class TransImportUI
    Inherits UIListView

    ''' <summary>The import's name in the title and the layout key.</summary>
    Protected _customTitle As String = String.Empty
    ''' <summary>"PreviewOnly" (no import), "Preview" (data handed over) or "External_Data" (a file uploaded).</summary>
    Protected _workingMode As String = "External_Data"
    ''' <summary>Data handed over by another screen instead of a file.</summary>
    Protected _dataset As MasterDetailSet
    ''' <summary>The full type name of the business object imported (commands, file attaching).</summary>
    Protected _commandContext As String = String.Empty
    ''' <summary>
    ''' Master grid columns for restoring or rebuilding the layout; the first column counts the rows
    ''' through an aggregate count on OrderNo.
    ''' </summary>
    Public Overridable Function GridExCol_Master() As GridExCol()
        Return New GridExCol() {New GridExCol("OrderNo", "", "", AggregateFunction.Count, False), _
                             New GridExCol("CustCode", False), _
                             New GridExCol("OrderDate", String.Empty, False)}
    End Function
    ''' <summary>
    ''' Detail columns mirror the master set but count on LineNo instead of OrderNo.
    ''' </summary>
    Public Overridable Function GridExCol_Detail() As GridExCol()
        Return New GridExCol() {New GridExCol("LineNo", "", "", AggregateFunction.Count, False), _
                            New GridExCol("CustCode", False), _
                             New GridExCol("OrderDate", String.Empty, False)}
    End Function
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            ' An empty or null title falls back to a fixed name, so the layout key is never empty.
            If Not String.IsNullOrEmpty(_customTitle) Then
                Return _customTitle
            Else
                Return "Sales Order Import"
            End If
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle As String
        Get
            ' With a title such as "Receipts", the result is the localized "Import", then "-",
            ' then the localized title.
            If String.IsNullOrEmpty(_customTitle) Then
				Return SatResourceProxy.ResStr("Import")
			Else
				Return SatResourceProxy.ResStr("Import") & "-" & SatResourceProxy.ResStr(_customTitle)
            End If
        End Get
    End Property
    ''' <summary>
    ''' No permission check is made here, so the screen is always allowed.
    ''' </summary>
    Public Overrides Function isPermited() As Boolean
        Return True
    End Function

    Protected Sub ProcessFileAfterImporting(ByVal Refs As List(Of String))
        Try
            Dim lex = BO.LA.LEX.GetLEX()

            ' Attaching takes precedence over renaming, and deleting happens only when neither
            ' flag is set; any failure is logged and swallowed, so the caller never sees it.
            If lex.AttachedToJournal Then
                AttacheImportFileAfterSaving(Refs, _commandContext.Leaf)
            ElseIf lex.RenameFile Then
                RenameImportFileAfterSaving()
            Else
                DeleteImportFileAfterSaving()
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
       
    End Sub
    Private Sub TransImportUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Layout and data loading are skipped in the designer.
        If Me.DesignMode Then
            Return
        End If
        ' The saved layout is tried first; on any failure the structure is rebuilt from the data,
        ' filters are cleared, and the columns are arranged and localized before being decorated.
        Try
            ListView1.LoadLayout(IsolatedFileName)
            ListView1.DecorateMeWithLayout(GridExCol_Master)
        Catch ex As Exception
            Try
                ListView1.RetrieveStructure()
                ListView1.RemoveAllFilters()
                ListView1.ArrangeMyColumnsWithLayout(GridExCol_Master)
                Localize(ListView1)
                ListView1.DecorateMeWithLayout(GridExCol_Master)
            Catch e1 As Exception
                TextLogger.Log(e1)
            End Try
        End Try
        ListView1.SetFirstCurrentCell()
        ' A "preview" key in _dic forces preview-only mode and overrides any mode set before load.
        If _dic IsNot Nothing AndAlso _dic.ContainsKey("preview") Then
            _workingMode = "PreviewOnly"
        End If
        ' Import is removed when no upload applies, either preview-only or data already handed
        ' over; MakeupMyButtons then redraws the bar.
        If _workingMode = "PreviewOnly" OrElse _dataset IsNot Nothing Then
            ActionBar1.RemoveCommand("Import")
            ActionBar1.MakeupMyButtons()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "TransferIn", "Import"
                    ' Other modes ignore the command, so no file dialog opens.
                    If _workingMode <> "External_Data" Then Exit Select
                    Using dialogUploadDatafile As New OpenFileDialog
                        dialogUploadDatafile.Multiselect = False
                        dialogUploadDatafile.Filter = "Excel File|*.xls;*.xlsx"

                        dialogUploadDatafile.CheckFileExists = True
                        dialogUploadDatafile.SupportMultiDottedExtensions = True
                        ' This flags ensures that the API supports long file names, otherwise short file name will be used in the legacy 8.3 format name.
                        dialogUploadDatafile.ValidateNames = True
                        dialogUploadDatafile.Title = SatResourceProxy.ResStr("Select data file for uploading")
                        ' The chosen file is processed in UploadDataFileConfirmed when the user
                        ' confirms, and the dialog is disposed on leaving the Using block.
                        AddHandler dialogUploadDatafile.FileOk, AddressOf UploadDataFileConfirmed
                        dialogUploadDatafile.ShowDialog()
                    End Using
                Case "Escape"
                    ' Both "Preview" and "PreviewOnly" start with "Preview", so either one closes
                    ' the screen without the base handling.
                    If _workingMode.StartsWith("Preview") Then
                        Me.Close()
                    Else
                        MyBase.RouteCommand(cmd)
                    End If

                ' Select, ClearDown and Clear fall into empty cases and never reach the base
                ' handler.
                Case "Select"
                Case "ZView"
                    ' Opens two viewers, one for the master table and one for the detail table,
                    ' only when data was handed over.
                    If _dataset Is Nothing Then Exit Select
                    SendCmd("DTVIEWER", _dataset._master)
                    SendCmd("DTVIEWER", _dataset._detail)

                Case "ClearDown"
                Case "Clear"
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select


        Catch ex As Exception
            ' Validation errors are also shown in an error dialog; other errors are only sent as
            ' messages.
            If TypeOf ex Is ValidationException Then
                SendMsg(ex)
                ConfirmDialog.ShowError(ex)

            Else
                SendMsg(ex)
            End If
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Nothing happens without a list; otherwise any enabled command for this object type whose
    ''' calling point contains "BeforePosting" stops the posting with a business-rule error.
    ''' </summary>
    Protected Sub RunCommandBeforePosting()
        If _List Is Nothing Then Return
        Dim cmdlist As CMDInfoList = CMDInfoList.GetCMDInfoListByObjType(_commandContext)
        For Each info As CMDInfo In cmdlist
            If info.Status = BO.CMDInfoStatus.Enable AndAlso info.CallingPoint.Contains("BeforePosting") Then
                ExceptionThower.BusinessRuleStop("Not implemented command for this action")
            End If
        Next
    End Sub
    Private Sub ProcessTransImport(ByVal info As CMDInfo)
        If _List Is Nothing Then Return
        ' The single table is named by the last part of _commandContext; SaveReport then chooses
        ' between running a report template and validating and updating the business objects.
        Dim mytable As DataTable = BO.List2Table.CreateTable(_List, _commandContext.Leaf)
        Dim mastertablelist As New List(Of DataTable)
        mastertablelist.Add(mytable)
        If info.SaveReport Then
            RunTemplateBaseCommand(info, mastertablelist, Nothing, False)
        Else
            Validate_UpdateBO(info, mastertablelist, _List)
        End If
    End Sub
End Class
