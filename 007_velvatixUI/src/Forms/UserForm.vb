' Hosts a layout control that fills the form, restores a stored XML layout into it, and then
' decides which editors the user may change. RenderUserForm sets the order: it loads the layout
' for the form's key, clears the layout control, lets a subclass add its controls, restores
' spreadsheets and layout, and then applies the editability rules. Most data hooks (submit,
' validate, row edits, business rules, actions) are empty overridables for subclasses. Form
' variables fill placeholders in URL commands, which go either to the parent UIPart or to the
' parent command part. The class also tracks dirty and new flags and shows error icons for each
' editor.
Imports System.ComponentModel
Imports velvatix.BO.Forms
Imports velvatix.BO
Imports velvatix.UI.Layout
Imports System.Drawing
Imports System.Web
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.UI.Extensions
Imports Gizmox.WebGUI.Forms

Namespace Forms
Public Class UserForm
    Implements IDialogClosing

    ''' <summary>
    ''' Holds every editor of the form. GetMyEditors on it feeds the editability rules, the
    ''' validation scan and the error messages.
    ''' </summary>
    Protected FLC As New LayoutControl
    Protected _pbfInfo As BO.PBFInfo
    ''' <summary>
    ''' When set, every editor control is disabled and AddRow and DeleteRow return at once.
    ''' </summary>
    Friend _isReadonly As Boolean

    ''' <summary>
    ''' contains the ControlNames of editable areas. nothing = no area is editable, empty = everything is editable
    ''' </summary>
    ''' <remarks></remarks>
    Public _editableAreas As String() = Nothing
    ''' <summary>
    ''' Created lazily by GetFormVariables, and used as the second source when a URL command is
    ''' resolved.
    ''' </summary>
    Protected _formVariables As Dictionary(Of String, Object)
    ''' <summary>
    ''' Maps each control id from the layout's control_types section to its CtrlType. It is rebuilt
    ''' on each successful layout load.
    ''' </summary>
    Protected _convertedControls As New Dictionary(Of String, CtrlType)

    ''' <summary>
    ''' Set by EnterEditor, which also reads it to keep focus on a grid whose current cell is a
    ''' button-edit cell.
    ''' </summary>
    Friend _currentEditor As IpbsEditor
    Public _isDirty As Boolean
    Protected _isNew As Boolean
    Protected _batchCommands As New List(Of velvatixCmdArgs)

    Public Overridable Function GetFormVariables() As Dictionary(Of String, Object)
        If _formVariables Is Nothing Then _formVariables = New Dictionary(Of String, Object)
        Return _formVariables
    End Function

    ''' <summary>
    ''' Each value is turned into text with ToString, so every form variable must be non-Nothing for
    ''' this to succeed.
    ''' </summary>
    Public Function GetFormDictionary() As Dictionary(Of String, String)
        Dim res As New Dictionary(Of String, String)
        Dim objDict = GetFormVariables()
        For Each objEntry As KeyValuePair(Of String, Object) In objDict
            res.Add(objEntry.Key, objEntry.Value.ToString)
        Next
        Return res
    End Function

    ''' <summary>
    ''' Falls back to "form" when no PBFInfo is set. The result is handed to the layout control on
    ''' Load and again when the layout is restored.
    ''' </summary>
    Public Function GetFormCode() As String
        If _pbfInfo Is Nothing Then
            Return "form"
        End If
        Return _pbfInfo.Code
    End Function

    Protected Sub New()

        ' Der Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub UserForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FLC._formCode = GetFormCode()
        FLC.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Controls.Add(FLC)
    End Sub

    ''' <summary>
    ''' The first matching rule wins. Read-only disables everything, and cell info with EditableV45
    ''' enables the editor. A grid whose cell info is missing or not editable stays enabled, but
    ''' each column with a ColumnInfo tag becomes read-only unless marked Editable. Anything else is
    ''' disabled.
    ''' </summary>
    Private Sub SetEditablePropertyToFormControls()
        Dim hash = FLC.GetMyEditors
        For Each entry In hash
            Dim ctr = TryCast(entry.Value, Control)
            If ctr Is Nothing Then Continue For
            If _isReadonly Then
                ctr.Enabled = False
            ElseIf entry.Value.MyCellinfo IsNot Nothing AndAlso entry.Value.MyCellinfo.EditableV45 Then
                ctr.Enabled = True
            ElseIf TypeOf entry.Value Is velvatixGrid Then
                Dim grid = DirectCast(entry.Value, velvatixGrid)
                For Each col As DataGridViewColumn In grid.Columns
                    If col.Tag Is Nothing Then Continue For
                    Dim cinfo = TryCast(col.Tag, ColumnInfo)
                    If cinfo IsNot Nothing Then
                        col.ReadOnly = Not cinfo.Editable
                    End If
                Next

            Else
                ctr.Enabled = False
            End If
        Next
    End Sub

    Protected Overridable Sub AddFormControl()
        ExceptionThower.BusinessRuleStop("Use overriden method only")
    End Sub

    ''' <summary>
    ''' Reads items anywhere below control_types. A missing id becomes an empty string and a missing
    ''' ctrltype becomes 1. For a duplicate id the first entry is kept. A ctrltype that is not
    ''' numeric makes CInt throw, and LoadFormLayout catches it.
    ''' </summary>
    Private Sub BuildConvertedControlList(ByVal layout As XElement)
        _convertedControls.Clear()
        Dim v45controls = layout...<control_types>
        For Each itm In v45controls...<item>
            Dim itemid As String = Nz(itm.@id, String.Empty)
            Dim itemType As String = Nz(itm.@ctrltype, CStr(1))
            If Not _convertedControls.ContainsKey(itemid) Then _convertedControls.Add(itemid, CType(CInt(itemType), CtrlType))
        Next
    End Sub

    Protected Overridable Sub RestoreSpreadSheets(xmlLayout As XElement)
    End Sub

    ''' <summary>
    ''' BeginUpdate is matched by EndUpdate in Finally, so the layout control leaves update mode
    ''' even when rendering fails.
    ''' </summary>
    Friend Sub RenderUserForm()
        Try
            Dim layout As XElement
            FLC.BeginUpdate()

            ' An error form only gets its own controls. Layout restore and editability rules are
            ' skipped.
            If TypeOf Me Is ErrorForm Then
                FLC.Clear()
                AddFormControl()
            Else
                layout = LoadFormLayout()
                FLC.Clear()                          'dispose all controls in form
                AddFormControl()
                If layout IsNot Nothing Then
                    Try
                        ' The distance is set before RestoreLayout so that the restored controls
                        ' use it.
                        FLC.MyDefaultValues.TextToControlDistance = FormGlobalParameters.TextToControlDistance
                        RestoreSpreadSheets(layout)
                        FLC.RestoreLayout(layout, GetFormCode)
                    Catch ex As Exception
                        TextLogger.Log("restore setting for form {0}, template {1} failed", _pbfInfo.PbfCode, _pbfInfo.ReportTemplate)
                        Me.AlertError(ex)
                    End Try
                End If

                ' Runs even when the layout restore failed, so editability is still applied to
                ' whatever controls exist.
                SetEditablePropertyToFormControls()

            End If
        Catch ex As Exception
            TextLogger.Log(ex)
            ' Rendering errors go to the nearest UIPart ancestor. Without one they are only
            ' logged.
            Dim myPart As velvatix.UI.UIPart = ControlExtensions.GetParent(Of velvatix.UI.UIPart)(Me)
            If myPart IsNot Nothing Then
                myPart.Alert(ex.CreateVelvatixCmdArg)
            End If
        Finally
            FLC.EndUpdate()
        End Try
    End Sub

    Public Overridable ReadOnly Property FormIsDirty() As Boolean
        Get
            Return _isDirty
        End Get
    End Property

    ''' <summary>
    ''' Clears both flags. Subclasses may override it to reset more state.
    ''' </summary>
    Public Overridable Sub MarkOld()
        _isDirty = False
        _isNew = False
    End Sub

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return _isNew
        End Get
    End Property

    ''' <summary>
    ''' If the current editor is a grid sitting on a button-edit cell, the grid is selected again
    ''' and the new editor is ignored. If the grid sits on any other cell, the new editor is stored
    ''' without being focused. Otherwise the editor is stored and focused: a button edit focuses its
    ''' text box, and a grid jumps to cell (0,0) when it has rows and columns.
    ''' </summary>
    Public Overridable Sub EnterEditor(editor As IpbsEditor)
        Dim grid = TryCast(Me._currentEditor, velvatixGrid)
        If grid IsNot Nothing AndAlso grid.CurrentCell IsNot Nothing Then
            Dim btne = TryCast(grid.CurrentCell, velvatixButtonEditCell)
            If btne IsNot Nothing Then
                grid.Select()
            Else
                Me._currentEditor = editor
            End If
        Else
            Me._currentEditor = editor
            If TypeOf editor Is velvatixButtonEdit Then
                Dim btn = DirectCast(editor, velvatixButtonEdit)
                btn.TextBoxControl.Select()
            ElseIf TypeOf editor Is velvatixGrid Then
                Dim ugrid = TryCast(editor, velvatixGrid)
                If ugrid.RowCount > 0 AndAlso ugrid.ColumnCount > 0 Then
                    ugrid.CurrentCell = ugrid.Rows(0).Cells(0)
                End If
                ugrid.Focus()
            ElseIf TypeOf editor Is Control Then
                CType(editor, Control).Focus()
            End If
        End If
    End Sub

    Public Overridable Sub SubmitValue(pEditor As IpbsEditor)
    End Sub

    Friend Overridable Sub SubmitCellValue(pGridInfo As BO.Forms.TableRangeInfo, gv As ITabularControl, e As CellChangedArgs)
    End Sub
    ''' <summary>
    ''' The base returns an empty message for every cell.
    ''' </summary>
    Friend Overridable Function ValidateCellValue(pGridInfo As BO.Forms.TableRangeInfo, pColinfo As BO.Forms.ColumnInfo, pRowHandle As Integer) As String
        Return String.Empty
    End Function


    Public Overridable Sub SubmitDataRow(row As System.Data.DataRow, info As BO.Forms.TableRangeInfo)
    End Sub

    ''' <summary>
    ''' The base only checks read-only and adds nothing. Subclasses supply the row.
    ''' </summary>
    Friend Overridable Sub AddRow(pGridInfo As BO.Forms.TableRangeInfo, gv As ITabularControl)
        If Me._isReadonly Then Return
    End Sub

    Friend Overridable Sub DeleteRow(pGridInfo As BO.Forms.TableRangeInfo, gv As ITabularControl)
        If Me._isReadonly Then Exit Sub
        ' Row handles are deleted in the order GetSelectedIndices returns them.
        For Each rowhandle In gv.GetSelectedIndices
            gv.DeleteRow(rowhandle)
        Next
    End Sub

    Friend Overridable Sub ResetCellValue(pGridInfo As BO.Forms.TableRangeInfo, gv As ITabularControl, e As CellChangedArgs)
    End Sub

    ''' <summary>
    ''' Tabular controls, spreadsheets included, report validity themselves. Other editors are
    ''' judged by their cell info, and editors without cell info are never listed.
    ''' </summary>
    Friend Function GetInvalidEditors() As List(Of IpbsEditor)
        Dim res As New List(Of IpbsEditor)
        Dim hash = FLC.GetMyEditors()
        For Each val As KeyValuePair(Of String, IpbsEditor) In hash
            Dim caller = TryCast(val.Value, ITabularControl)
            If caller IsNot Nothing Then
                'this calls also a spreadsheet
                If caller.IsValid = False Then
                    res.Add(val.Value)
                End If
            Else
                Dim cinfo = val.Value.MyCellinfo
                If cinfo IsNot Nothing AndAlso Not cinfo.IsValid Then
                    res.Add(val.Value)
                End If
            End If
        Next
        Return res
    End Function

    Public Overridable Sub CheckBusinessRules()
    End Sub

    Friend Overridable Function ReadUserForm2PFD(pPFD As PFD) As Boolean
        Return True
    End Function

    Friend Overridable Sub BurnDownFormulas()
    End Sub

    ''' <summary>
    ''' Placeholders are filled first from InitialDictionary. If any remain, they are filled from
    ''' the form variables, so InitialDictionary wins on a shared name. Example: with two
    ''' placeholders and only one key in InitialDictionary, the first pass fills that one and the
    ''' second pass fills the other.
    ''' </summary>
    Private Function PrepareCommand(UrlCmd As String, Optional InitialDictionary As Dictionary(Of String, String) = Nothing) As String
        Dim res = UrlCmd.DecorateWithDictionary(InitialDictionary, False, "")

        Dim vars = res.GetBoxedVariables(False)
        If vars.Count > 0 Then
            res = res.DecorateWithDictionary(GetFormVariables(), False, "")
        End If

        Return res
    End Function
    Friend Overridable Sub PrepareAndRunCommand(UrlCmd As String, Optional ByVal InitialDictionary As Dictionary(Of String, String) = Nothing)
        Try
            Dim resUrlCmd = PrepareCommand(UrlCmd, InitialDictionary)
            ' The scheme is tested on the raw command, not on the resolved one. If no parent
            ' UIPart is found, a lanletec link does nothing.
            If UrlCmd.MatchesRegExp("^lanletec\:\/\/", True) Then
                Dim UsrControl = ControlExtensions.GetParent(Of velvatix.UI.UIPart)(Me)
                If UsrControl IsNot Nothing Then
                    UsrControl.SendCmd(velvatixCmdArgs.NewArgsFromURLLink(resUrlCmd), Nothing)
                    Return
                End If
            Else
                ' a real link .. open in new window/tab
                Process_Start(resUrlCmd)
            End If
        Catch ex As Exception
            ' Failures while preparing or dispatching the command are shown to the user, not
            ' rethrown.
            Me.AlertError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opening is delegated to the nearest cmdUIPart ancestor. Without one the link is dropped
    ''' silently.
    ''' </summary>
    Protected Sub Process_Start(urlLink As String)

        Dim CmdServer As velvatix.UI.cmdUIPart
        CmdServer = ControlExtensions.GetParent(Of velvatix.UI.cmdUIPart)(Me)
        If CmdServer Is Nothing Then Exit Sub

        CmdServer.Process_Start(urlLink)
    End Sub

    ''' <summary>
    ''' Only editors that are controls and have cell info get a message. An empty message clears the
    ''' icon.
    ''' </summary>
    Public Sub SetErrorMessages()
        If FLC Is Nothing Then Exit Sub

        For Each ctr As IpbsEditor In FLC.GetMyEditors().Values
            Dim cinfo = ctr.MyCellinfo
            If cinfo IsNot Nothing AndAlso TypeOf (ctr) Is Control Then
                SetErrorMessage(CType(ctr, Control), cinfo.GetCellErrorMessage)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Keeps a 28-pixel strip on the left for the error icon. Example: a control at Left 100 and
    ''' Width 200 that gets its first error becomes Left 128 and Width 172, so its right edge stays
    ''' at 300. Clearing the error reverses this. The old error is read before SetError, so repeated
    ''' messages do not shrink the control again.
    ''' </summary>
    Public Sub SetErrorMessage(ctr As Gizmox.WebGUI.Forms.Control, Msg As String)
        Dim _IconWidth As Integer = 28
        DxErrorProvider1.SetIconAlignment(ctr, ErrorIconAlignment.MiddleLeft)
        Dim _Error As String = DxErrorProvider1.GetError(ctr)
        If Not String.IsNullOrEmpty(Msg) Then
            If String.IsNullOrEmpty(_Error) Then
                ctr.Size = New System.Drawing.Size(ctr.Width - _IconWidth, ctr.Height)
                ctr.SetBounds(ctr.Bounds.Left + _IconWidth, ctr.Bounds.Top, ctr.Bounds.Width, ctr.Bounds.Height)
            End If
        Else
            If Not String.IsNullOrEmpty(_Error) Then
                ctr.Size = New System.Drawing.Size(ctr.Width + _IconWidth, ctr.Height)
                ctr.SetBounds(ctr.Bounds.Left - _IconWidth, ctr.Bounds.Top, ctr.Bounds.Width, ctr.Bounds.Height)
            End If
        End If
        DxErrorProvider1.SetError(ctr, Msg)
    End Sub

    Friend Overridable Sub Output(Target As String, info As BO.PBFInfo)
        ExceptionThower.BusinessRuleStop("Not implemented")
    End Sub

    Friend Overridable Sub PreparedAndRunAction(info As BO.PFAInfo, pDataFormId As Integer)
    End Sub

    ''' <summary>
    ''' Returns an empty key when no PBFInfo is set. Otherwise the layout code from PBFInfo is the
    ''' key used for the layout lookup.
    ''' </summary>
    Protected Function GetRFMSCKey() As String
        If _pbfInfo Is Nothing Then Return String.Empty
        Return _pbfInfo.GetLayoutCode()

    End Function

    ''' <summary>
    ''' Debug or design mode uses the RFMSC repository, and otherwise the layout subfolder of the
    ''' file repository.
    ''' </summary>
    Private Function GetFormRepository() As IRepository
        If velvatixContext.DebugMode OrElse velvatixContext.DesignMode Then
            Return New RFMSCRepository()
        Else
            Return New FileRepository(FileRepositorySubFolder.Layout)
        End If
    End Function

    Public Sub SaveLayout()
    End Sub

    ''' <summary>
    ''' An empty or missing stored layout returns Nothing and leaves the converted-control list as
    ''' it was.
    ''' </summary>
    Private Function LoadFormLayout() As XElement
        Dim res As XElement = Nothing
        Dim layouts As New BO.LayoutRepository
        Dim me_layout = layouts.GetLayout(GetRFMSCKey())
        If Not String.IsNullOrEmpty(me_layout) Then
            Try
                res = XElement.Parse(me_layout)
                ' If building the control list throws, the parsed layout is still returned. Only a
                ' parse failure yields Nothing, and then no layout is restored. Either error is
                ' logged and leaves the control list empty.
                BuildConvertedControlList(res)
            Catch ex As Exception
                TextLogger.Log(ex)
                _convertedControls.Clear()
            End Try
        End If
        Return res
    End Function
    ''' <summary>
    ''' Forwards the closing event to the nearest cmdUIPart ancestor, if there is one.
    ''' </summary>
    Protected Overridable Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Dim pUiPart = ControlExtensions.GetParent(Of cmdUIPart)(Me)
        If pUiPart IsNot Nothing Then
            pUiPart.DialogClosed(Sender, e)
        End If
    End Sub
    ''' <summary>
    ''' The interface member only delegates, so subclasses can override DialogClosed.
    ''' </summary>
    Private Sub DialogClosed_1(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Implements IDialogClosing.DialogClosed
        Me.DialogClosed(Sender, e)
    End Sub
End Class

''' <summary>
''' Carries the changed cell's row handle, field name and new value to SubmitCellValue and
''' ResetCellValue.
''' </summary>
Friend Class CellChangedArgs
    Public RowHandle As Integer
    Public FieldName As String
    Public Value As Object
End Class

End Namespace
