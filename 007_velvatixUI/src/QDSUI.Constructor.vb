Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

Partial Public Class QDSUI

    ''' <summary>Asks the filters of the query the arguments hand over as BO (a user's copy), or of the query whose code is the id.</summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If TypeOf args?.BO Is QD Then
            _QD = DirectCast(args.BO, QD)
        ElseIf args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _QD = QD.GetQD(args.ID)
        End If
        AddHandler Load, AddressOf QDSUI_Load
    End Sub
End Class
