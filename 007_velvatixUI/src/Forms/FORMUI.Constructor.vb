Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.WF
Imports velvatix.Helper

Namespace Forms
Partial Public Class FORMUI

    ''' <summary>The commands of form actions that import or open another form: they get the form's values and the action's parameters.</summary>
    Private Const ImportUI As String = "Import|TransferIn|POI|PRHI|SOI|RQHI|JI|MI|ADHI|UserForm|PBSFORM"

    Private _pbfCode As String = String.Empty
    Private _formDataId As Integer
    Private _formData As PFD
    Private _isReadonly As Boolean
    ''' <summary>A copy of a document, not saved yet: shown once with its data under number 0.</summary>
    Private _isCopiedForm As Boolean
    ''' <summary>The document is opened for a workflow task: the step decides its commands and editable areas.</summary>
    Private IsWorkflowMode As Boolean
    Private _workflowActions As String()
    Private _editableArea As String()

    ''' <summary>
    ''' Opens a document of a form shown from its workbook: a new one of the form the arguments
    ''' name (id or type a form code), a saved one (id its number; action=copy a copy of it), or
    ''' the document of a workflow task (Workflow its number, or the task as BO).
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = If(args, New velvatixCmdArgs)
        miniPrint = New Button
        miniReject = New Button
        miniRelease = New Button
        Dim id As String = StrUtilities.Nz(_args.ID, _args.GetValueByKey("type", String.Empty))
        Dim task As String = _args.GetValueByKey("Workflow", String.Empty)
        If task.isInteger() OrElse TypeOf _args.BO Is WFTInfo Then
            _wftInfo = If(TypeOf _args.BO Is WFTInfo, DirectCast(_args.BO, WFTInfo), WFTInfoList.GetWFTInfo(task.ToInteger()))
            _taskId = _wftInfo.TaskId
            _formDataId = _wftInfo.WorkflowItem
            _pbfCode = FormData.PbfCode
            IsWorkflowMode = True
        ElseIf TypeOf _args.BO Is PFDInfo Then
            _formDataId = DirectCast(_args.BO, PFDInfo).FormDataId
            _pbfCode = DirectCast(_args.BO, PFDInfo).PbfCode
        ElseIf PBFInfoList.ContainsCode(id) Then
            _pbfCode = id
        ElseIf id.isInteger() Then
            _formDataId = id.ToInteger()
            _pbfCode = FormData.PbfCode
            If _args.GetValueByKey("action", String.Empty).Equals("copy", StringComparison.OrdinalIgnoreCase) Then
                _formData = FormData.ClonePFD(0, False)
                _formDataId = 0
                _isCopiedForm = True
            End If
        End If
        AddHandler Load, AddressOf FormPlayer_Load
    End Sub
End Class
End Namespace
