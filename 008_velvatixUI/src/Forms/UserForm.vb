' UserForm is a base form that hosts a LayoutControl and rebuilds it from a stored XML layout.
' RenderUserForm loads the layout by the form's layout key, clears the control and lets subclasses
' add their controls through AddFormControl. It then restores per-editor, lookup and spreadsheet
' settings and the serialized layout itself, and finally sets which editors are enabled. Editors
' are found by scanning _myLayoutControlItems for controls that implement IpbsEditor, keyed by
' their value id. Grid, validation and action members are mostly overridable hooks, and URL
' commands are expanded with form variables before being sent to the parent UIPart or started
' through cmdUIPart.
Imports velvatix.Helper
Imports System.Xml.Linq
Imports velvatix.UI.Layout
Imports velvatix.BO
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.Forms
Imports Gizmox.WebGUI.Common
Imports System.ComponentModel
Imports DevExpress.XtraSpreadsheet.API.Native
Imports System.Drawing
Imports System.Data
Imports velvatix.UI.Extensions
Namespace Forms

Public Class UserForm
    Implements IDialogClosing

    ''' <summary>
    ''' Creates the dictionary on first use, so callers never get Nothing; the same instance is
    ''' returned each time, so entries a caller adds stay in _formVariables and are later used by
    ''' PrepareCommand.
    ''' </summary>
    Public Overridable Function GetFormVariables() As Dictionary(Of String, Object)
        If _formVariables Is Nothing Then
            _formVariables = New Dictionary(Of String, Object)
        End If
        Return _formVariables
    End Function

    ''' <summary>
    ''' Builds a new dictionary on each call with every value converted by ToString, so changing the
    ''' result does not touch the form variables.
    ''' </summary>
    Public Function GetFormDictionary() As Dictionary(Of String, String)
        Dim rtn As New Dictionary(Of String, String)
        For Each kvp As KeyValuePair(Of String, Object) In GetFormVariables()
            rtn.Add(kvp.Key, kvp.Value.ToString())
        Next
        Return rtn
    End Function

    ''' <summary>
    ''' Returns the literal "form" when no PBFInfo has been assigned, otherwise its Code.
    ''' </summary>
    Public Function GetFormCode() As String
        If _pbfInfo Is Nothing Then
            Return "form"
        End If
        Return _pbfInfo.Code
    End Function

    ''' <summary>
    ''' Protected, so only subclasses can create a UserForm.
    ''' </summary>
    Protected Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' FLC is created by its field initializer, so it already exists when Load docks it at the top
    ''' and adds it to the form.
    ''' </summary>
    Private Sub UserForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        FLC.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Controls.Add(FLC)
    End Sub

    Protected FLC As New LayoutControl
    Protected _pbfInfo As PBFInfo
    ''' <summary>
    ''' When True, SetEditablePropertyToFormControls disables every editor, and AddRow and DeleteRow
    ''' return without doing anything.
    ''' </summary>
    Friend _isReadonly As Boolean
    Public _editableAreas As String() = Nothing
    Protected _formVariables As Dictionary(Of String, Object)
    ''' <summary>
    ''' Only items listed here are seen by GetMyEditors, so subclasses must register their layout
    ''' items here for them to be restored, validated or enabled.
    ''' </summary>
    Protected _myLayoutControlItems As New List(Of LayoutControlItem)
    ''' <summary>
    ''' Maps control ids to CtrlType; rebuilt from the control_types section each time a layout is
    ''' parsed, and left empty when parsing fails.
    ''' </summary>
    Protected _convertedControls As New Dictionary(Of String, CtrlType)
    ''' <summary>
    ''' Set by EnterEditor to the editor most recently entered.
    ''' </summary>
    Friend _currentEditor As IpbsEditor
    ''' <summary>
    ''' Read by FormIsDirty and cleared by MarkOld.
    ''' </summary>
    Public _isDirty As Boolean
    Protected _isNew As Boolean

    ''' <summary>
    ''' Items without a control, or whose control is not an IpbsEditor, are skipped; if two editors
    ''' share a value id, the first one in _myLayoutControlItems wins. A new dictionary is built on
    ''' every call.
    ''' </summary>
    Public Function GetMyEditors() As Dictionary(Of String, IpbsEditor)
        Dim rtn As New Dictionary(Of String, IpbsEditor)
        For Each lci In _myLayoutControlItems
            If lci.Control IsNot Nothing Then
                Dim ed As IpbsEditor = TryCast(lci.Control, IpbsEditor)
                If ed IsNot Nothing AndAlso Not rtn.ContainsKey(ed.GetValueID) Then
                    rtn.Add(ed.GetValueID, ed)
                End If
            End If
        Next
        Return rtn
    End Function
    ''' <summary>
    ''' Precedence: editors that are not WebGUI controls are left alone; read-only disables all
    ''' others; otherwise a control is enabled only when it has cell info whose EditableV45 is True,
    ''' so an editor without cell info is disabled.
    ''' </summary>
    Private Sub SetEditablePropertyToFormControls()
        Dim dicEditors As Dictionary(Of String, IpbsEditor) = GetMyEditors()
        For Each itm In dicEditors
            Dim Ctrl As Gizmox.WebGUI.Forms.Control = TryCast(itm.Value, Gizmox.WebGUI.Forms.Control)
            If Ctrl Is Nothing Then
                Continue For

            ElseIf _isReadonly Then
                Ctrl.Enabled = False
            ElseIf itm.Value.MyCellinfo IsNot Nothing AndAlso itm.Value.MyCellinfo.EditableV45 Then
                Ctrl.Enabled = True
            Else
                Ctrl.Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Called by RenderUserForm right after FLC.Clear and before GetMyEditors is read, so overrides
    ''' must fill FLC and _myLayoutControlItems here for their editors to be restored.
    ''' </summary>
    Protected Overridable Sub AddFormControl()
        'Do nothing
    End Sub

    ''' <summary>
    ''' Reads every item under any control_types element. A missing id becomes an empty key and a
    ''' missing ctrltype defaults to the number of CtrlType.Editor; the first entry for an id is
    ''' kept. For example, ctrltype "2" on id "amount" maps "amount" to CType(2, CtrlType), and a
    ''' non-numeric ctrltype makes CInt throw, which LoadFormLayout catches.
    ''' </summary>
    Private Sub BuildConvertedControlList(layout As XElement)
        _convertedControls.Clear()

        Dim labels As IEnumerable(Of XElement) = layout...<control_types>
        Dim lst As XElement
        For Each lst In labels...<item>
            Dim pKey As String = Nz(lst.@id, String.Empty)
            Dim pval As String = Nz(lst.@ctrltype, CStr(CtrlType.Editor))
            If Not _convertedControls.ContainsKey(pKey) Then
                _convertedControls.Add(pKey, CType(CInt(pval), CtrlType))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Matches each slookup element's id to a SLookupLayoutItem by its Name and restores it inside
    ''' its own Try, so one failure is logged without stopping the rest. Afterwards every lookup
    ''' item found gets SettingsAfterRestoring, including those with no saved settings.
    ''' </summary>
    Private Sub RestoreSlookupControl(xmllayout As XElement)
        Dim labels As IEnumerable(Of XElement) = xmllayout...<form_slookup>
        Dim layoutOptions As XElement
        Dim dicSlookUps As Dictionary(Of String, SLookupLayoutItem) = MySLookUps()

        For Each layoutOptions In labels...<slookup>
            Dim scontrolid As String = Nz(layoutOptions.@id, String.Empty)
            If dicSlookUps.ContainsKey(scontrolid) Then
                Try
                    Dim ctrl As SLookupLayoutItem = dicSlookUps(scontrolid)
                    ctrl.RestoreSettings(layoutOptions)
                Catch ex As Exception
                    TextLogger.Log("restore setting for lookup {0} failed", scontrolid)
                End Try
            End If
        Next

        For Each kvp As KeyValuePair(Of String, SLookupLayoutItem) In dicSlookUps
            kvp.Value.SettingsAfterRestoring()
        Next

    End Sub
    ''' <summary>
    ''' Looks up each velvatixControl element's id in a fresh GetMyEditors result and restores
    ''' matching editors one by one, logging a failure and continuing with the next element.
    ''' </summary>
    Private Sub RestoreEditorSettings(xmllayout As XElement, dic As Dictionary(Of String, IpbsEditor))
        Dim dicEditors As Dictionary(Of String, IpbsEditor) = GetMyEditors()
        Dim labels As IEnumerable(Of XElement) = xmllayout...<form_controls>
        Dim layoutOptions As XElement
        For Each layoutOptions In labels...<velvatixControl>
            Dim econtrolid As String = Nz(layoutOptions.@id, String.Empty)
            If dicEditors.ContainsKey(econtrolid) Then
                Try
                    Dim ctrl As IpbsEditor = dicEditors(econtrolid)
                    ctrl.RestoreSettings(layoutOptions)
                    'does not solve issue with min width = 100% of calc field text
                    Dim uiButEdt = TryCast(ctrl, velvatixButtonEdit)
                    If uiButEdt IsNot Nothing Then
                        Dim mysize = uiButEdt.MaximumSize
                        If mysize.IsEmpty Then

                        End If
                    End If
                Catch ex As Exception
                    TextLogger.Log("restore setting for control {0} failed", econtrolid)
                End Try
            End If
        Next
    End Sub


    ''' <summary>
    ''' Hook run after the lookup settings and before FLC.RestoreLayout, so overrides see controls
    ''' already added but the layout text not yet applied.
    ''' </summary>
    Protected Overridable Sub RestoreSpreadSheets(xmlLayout As XElement)
        'Do Nothing
    End Sub
    ''' <summary>
    ''' BeginUpdate is paired with EndUpdate in Finally, so the layout control leaves update mode
    ''' even when rendering throws. An ErrorForm only clears and adds its controls; it skips layout
    ''' loading and editor enabling. For other forms, the layout is read before FLC.Clear, so a
    ''' missing layout still leaves a freshly built form.
    ''' </summary>
    Friend Sub RenderUserForm()
        Try
            FLC.BeginUpdate()
            If TypeOf Me Is ErrorForm Then
                FLC.Clear()
                AddFormControl()
            Else
                Dim xmllayout As XElement = LoadFormLayout()

                FLC.Clear()
                AddFormControl()
                Dim dicEditors As Dictionary(Of String, IpbsEditor) = GetMyEditors()
                If xmllayout IsNot Nothing Then
                    Try
                        ' The serialized layout text; a missing form_layout element gives an empty
                        ' string.
                        Dim value As String = Nz(xmllayout...<form_layout>.Value, String.Empty)
                        ' For XlsUserForm, the XtraSerializer header's application attribute is
                        ' changed from LayoutControl to DataLayoutControl before restoring; other
                        ' forms restore the text as stored.
                        If TypeOf Me Is XlsUserForm Then
                            value = value.Replace("<XtraSerializer version=""1.0"" application=""LayoutControl"">", "<XtraSerializer version=""1.0"" application=""DataLayoutControl"">")
                        End If

                        ' Settings are restored before FLC.RestoreLayout applies the layout text,
                        ' which is always the last step. Any exception here skips the remaining
                        ' steps and is only logged, but the editors still get
                        ' SettingsAfterRestoring below.
                        RestoreEditorSettings(xmllayout, dicEditors)
                        FLC.RestoreLayout_GroupCaptionImages(xmllayout...<GroupCaptionImages>.FirstOrDefault)
                        FLC.MyDefaultValues.TextToControlDistance = FormGlobalParameters.TextToControlDistance

                        RestoreSlookupControl(xmllayout)
                        RestoreSpreadSheets(xmllayout)
                        FLC.RestoreLayout(value)


                    Catch ex As Exception
                        TextLogger.Log("restore setting for form {0}, template {1} failed", _pbfInfo.PbfCode, _pbfInfo.ReportTemplate)
                    End Try

                End If
                ' Runs for every editor whether or not a layout was found or restored.
                For Each Editor In dicEditors
                    Editor.Value.SettingsAfterRestoring()
                Next
                SetEditablePropertyToFormControls()
            End If
        Catch ex As Exception
            ' Errors outside the layout restore are logged and, when the form sits inside a
            ' UIPart, shown to the user through that part's Alert.
            TextLogger.Log(ex)
            Dim myForm As velvatix.UI.UIPart = Me.GetParent(Of velvatix.UI.UIPart)
            If myForm IsNot Nothing Then
                myForm.Alert(ex.CreateVelvatixCmdArg)
            End If
        Finally
            FLC.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Only lookup items that have a control are included, keyed by Name; Dictionary.Add throws on
    ''' a repeated Name, and inside RenderUserForm that lands in the outer handler.
    ''' </summary>
    Private Function MySLookUps() As Dictionary(Of String, SLookupLayoutItem)
        Dim rtn As New Dictionary(Of String, SLookupLayoutItem)
        If FLC IsNot Nothing AndAlso FLC.Items IsNot Nothing Then
            For Each itm As BaseLayoutItem In FLC.Items
                Dim ctrl As SLookupLayoutItem = TryCast(itm, SLookupLayoutItem)
                If ctrl IsNot Nothing AndAlso ctrl.Control IsNot Nothing Then
                    rtn.Add(ctrl.Name, ctrl)
                End If
            Next
        End If
        Return rtn
    End Function
    Public Overridable ReadOnly Property FormIsDirty As Boolean
        Get
            Return _isDirty
        End Get
    End Property
    ''' <summary>
    ''' Clears both the dirty and new flags, so afterwards FormIsDirty and IsNew both return False.
    ''' </summary>
    Public Overridable Sub MarkOld()
        _isDirty = False
        _isNew = False
    End Sub

    Public ReadOnly Property IsNew As Boolean
        Get
            Return _isNew
        End Get
    End Property
    Public Overridable Sub EnterEditor(editor As IpbsEditor)
        _currentEditor = editor
    End Sub
    Public Overridable Sub SubmitValue(pEditor As IpbsEditor)
    End Sub


    ''' <summary>
    ''' The grid hooks do nothing in the base class, and ValidateCellValue returns an empty string
    ''' unless overridden.
    ''' </summary>
    Friend Overridable Sub SubmitCellValue(pGridInfo As TableRangeInfo, gv As ITabularControl, e As CellChangedArgs)

    End Sub
    Friend Overridable Function ValidateCellValue(pGridInfo As TableRangeInfo, pColinfo As ColumnInfo, pRowHandle As Integer) As String
        Return String.Empty
    End Function
    Public Overridable Sub SubmitDataRow(row As DataRow, info As TableRangeInfo)

    End Sub
    Friend Overridable Sub AddRow(pGridInfo As TableRangeInfo, gv As ITabularControl)
        If _isReadonly Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Unless the form is read-only, deletes each index returned by GetSelectedIndices, in the
    ''' order returned.
    ''' </summary>
    Friend Overridable Sub DeleteRow(pGridInfo As TableRangeInfo, gv As ITabularControl)
        If _isReadonly Then
            Exit Sub
        End If
        For Each rowhandle In gv.GetSelectedIndices
            gv.DeleteRow(rowhandle)
        Next

    End Sub

    Friend Overridable Sub ResetCellValue(pGridInfo As TableRangeInfo, gv As ITabularControl, e As CellChangedArgs)

    End Sub

    ''' <summary>
    ''' Tabular editors are judged by their own IsValid; other editors by their cell info's IsValid,
    ''' so an editor without cell info is never listed as invalid.
    ''' </summary>
    Friend Function GetInvalidEditors() As List(Of IpbsEditor)
        Dim rtn As New List(Of IpbsEditor)
        Dim myEditors As Dictionary(Of String, IpbsEditor) = GetMyEditors()

        For Each Editor In myEditors
            Dim viewtable = TryCast(Editor.Value, ITabularControl)
            If viewtable IsNot Nothing Then
                If Not viewtable.IsValid Then
                    rtn.Add(Editor.Value)
                End If
            Else
                Dim velvatixMycellinfo As CellInfo = Editor.Value.MyCellinfo
                If velvatixMycellinfo IsNot Nothing Then
                    If Not velvatixMycellinfo.IsValid Then
                        rtn.Add(Editor.Value)
                    End If
                End If
            End If
        Next


        Return rtn
    End Function

    Public Overridable Sub CheckBusinessRules()
    End Sub
    ''' <summary>
    ''' Returns True unless a subclass overrides it.
    ''' </summary>
    Friend Overridable Function ReadUserForm2PFD(pPFD As PFD) As Boolean
        Return True

    End Function
    Friend Overridable Sub BurnDownFormulas()
        'Override and run once all inputs are filled
    End Sub

    ''' <summary>
    ''' Expands the command in two passes: first with the caller's dictionary, then, only if
    ''' GetBoxedVariables still finds placeholders, with GetFormVariables. For example, a command
    ''' with one variable given by the caller and one known only to the form gets the first from
    ''' InitialDictionary and the second from the form.
    ''' </summary>
    Private Function PrepareCommand(UrlCmd As String, Optional InitialDictionary As Dictionary(Of String, String) = Nothing) As String
        Dim rtn As String = UrlCmd.DecorateWithDictionary(InitialDictionary, False, String.Empty)
        Dim boxedVariables As List(Of String) = rtn.GetBoxedVariables
        If boxedVariables.Count > 0 Then
            rtn = rtn.DecorateWithDictionary(GetFormVariables())
        End If
        Return rtn

    End Function

    ''' <param name="UrlCmd">
    ''' if UrlCmd start with lanletec:// it creates the form on the server version
    ''' appLink=appCode^getLedger First uses the same appcode and may eventually fail There is no way to override application code at this point
    ''' rowfilter= applied to the first tables.
    ''' formsubcode puts the subcode
    ''' 
    ''' </param>
    ''' <param name="InitialDictionary"></param>
    ''' <remarks></remarks>
    Friend Overridable Sub PrepareAndRunCommand(UrlCmd As String, Optional InitialDictionary As Dictionary(Of String, String) = Nothing)
        'xpand variables
        Try
            ' The lanletec test runs on the original UrlCmd rather than the expanded text.
            ' Matching links go to the parent UIPart as command args, and any other link goes to
            ' Process_Start; an exception in either path is shown with AlertError.
            Dim cmd As String = PrepareCommand(UrlCmd, InitialDictionary)
            'need to change here for lanletec ptotocol
            If UrlCmd.MatchesRegExp("^lanletec\:\/\/", True) Then
                Dim myUiPart As UIPart = Me.GetParent(Of UIPart)
                If myUiPart IsNot Nothing Then
                    myUiPart.SendCmd(velvatixCmdArgs.NewArgsFromURLLink(cmd), Nothing)
                End If
            Else
                Process_Start(cmd)
            End If

        Catch ex As Exception
            Me.AlertError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Delegates to the nearest cmdUIPart ancestor and does nothing when there is none.
    ''' </summary>
    Protected Sub Process_Start(urlLink As String)
        Dim myUiPart As cmdUIPart = Me.GetParent(Of cmdUIPart)
        If myUiPart IsNot Nothing Then
            myUiPart.Process_Start(urlLink)
        End If
    End Sub

    ''' <summary>
    ''' Stops with a business-rule error unless a subclass overrides it.
    ''' </summary>
    Friend Overridable Sub Output(Target As String, info As PBFInfo)
        ExceptionThower.BusinessRuleStop("Not implemented")

    End Sub

    Friend Overridable Sub PreparedAndRunAction(info As PFAInfo, pDataFormId As Int32)
        'Override this to run the action
    End Sub

#Region "Layout helpers"

    ''' <summary>
    ''' Layout key used by LoadFormLayout; empty when no PBFInfo is set.
    ''' </summary>
    Protected Function GetRFMSCKey() As String
        If _pbfInfo Is Nothing Then
            Return String.Empty
        End If
        Return _pbfInfo.GetLayoutCode()
    End Function

    ''' <summary>
    ''' Uses an RFMSCRepository in debug or design mode, otherwise a FileRepository on the
    ''' ObjectSource subfolder.
    ''' </summary>
    Private Function GetFormRepository() As IRepository
        If Context.velvatixContext.DebugMode OrElse Context.velvatixContext.DesignMode Then
            Return New RFMSCRepository
        End If
        Return New FileRepository(FileRepositorySubFolder.ObjectSource)
    End Function

    Public Sub SaveLayout()

    End Sub


    ''' <summary>
    ''' Reads the layout from a LayoutRepository using GetRFMSCKey, and a successful parse also
    ''' rebuilds _convertedControls.
    ''' </summary>
    Private Function LoadFormLayout() As XElement
        Dim rtn As XElement = Nothing
        Dim fr As New LayoutRepository
        Dim layout As String = fr.GetLayout(GetRFMSCKey())
        ' An empty layout returns Nothing. A parse error is logged and also returns Nothing,
        ' and any error while reading the layout leaves _convertedControls empty.
        If Not String.IsNullOrEmpty(layout) Then

            Try
                rtn = XElement.Parse(layout)
                BuildConvertedControlList(rtn)
            Catch ex As Exception
                TextLogger.Log(ex)
                _convertedControls.Clear()
            End Try

        End If
        Return rtn
    End Function

#End Region

    ''' <summary>
    ''' Forwards the closing event to the nearest cmdUIPart, if any.
    ''' </summary>
    Protected Overridable Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Dim uipart As cmdUIPart = Me.GetParent(Of cmdUIPart)
        If uipart IsNot Nothing Then
            uipart.DialogClosed(Sender, e)
        End If
    End Sub
    ''' <summary>
    ''' The interface member calls the overridable DialogClosed, so subclasses change closing
    ''' behaviour by overriding that method.
    ''' </summary>
    Private Sub IDialogClosing_DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Implements IDialogClosing.DialogClosed
        Me.DialogClosed(Sender, e)
    End Sub

    Protected _batchCommands As New List(Of velvatixCmdArgs)
End Class
''' <summary>
''' Carries the row handle, field name and value passed to SubmitCellValue and ResetCellValue.
''' </summary>
Friend Class CellChangedArgs
    Public RowHandle As Int32
    Public FieldName As String
    Public Value As Object
End Class

End Namespace
