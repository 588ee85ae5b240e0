Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

Namespace Forms
Partial Public Class FORMUC

    Private _pbfCode As String = String.Empty
    Private _formDataId As Integer
    Private _taskId As Integer
    Private _isReadonly As Boolean
    ''' <summary>A copy of a document, not saved yet: shown editable under number 0.</summary>
    Private _isCopiedForm As Boolean
    ''' <summary>The document is opened for a workflow task: the step decides its commands and editable areas.</summary>
    Private IsWorkflowMode As Boolean
    ''' <summary>The panel the user form fills, under the action bar.</summary>
    Private _WP As New Panel With {.Name = "WP"}

    ''' <summary>
    ''' Opens a document of a form built with the layout control: a new one of the form the
    ''' arguments name (id or type a form code), a saved one (id its number; action=copy a copy),
    ''' the document of a workflow task (Workflow its number, or the task as BO), or the form of
    ''' a business object (the command names the object).
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = If(args, New velvatixCmdArgs)
        ActionBar1 = New ActionBar With {.Name = "ActionBar1"}
        If String.IsNullOrEmpty(_args.ID) Then _args.ID = _args.GetValueByKey("type", String.Empty)
        If String.IsNullOrEmpty(_args.ShortCut) OrElse _args.ShortCut.MatchesRegExp("^(FORM45|USERFORM|PBSFORM|FORM)$", True) Then
            InitilizeFormContext_XLS()
        Else
            InitilizeFormContext_BO()
        End If
        AddHandler Load, AddressOf FormUC_Load
    End Sub
End Class
End Namespace
