Imports velvatix.Helper

Namespace Forms
Partial Public Class FormList

    ''' <summary>The form whose documents are listed; "_#FormCode#_" asks the user for one.</summary>
    Private _pbfCode As String = String.Empty

    ''' <summary>Lists the documents of the form the arguments name (id, as FORM:code gives it, or type).</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If args IsNot Nothing Then _pbfCode = StrUtilities.Nz(args.ID, args.GetValueByKey("type", String.Empty)).Trim
        AddHandler Load, AddressOf Formlist_Load
    End Sub
End Class
End Namespace
