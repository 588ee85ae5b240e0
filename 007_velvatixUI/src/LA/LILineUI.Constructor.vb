' Builds the screen part for an LILine record, with its title and image taken from resource
' lookups. The constructor starts from a blank record and replaces it with the one named by the
' argument id when loading succeeds.
Imports velvatix.Helper

Namespace LA
Partial Class LILineUI

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("LILineUI")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return ResImg("LI", Nothing)
        End Get
    End Property

    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _LILine = velvatix.BO.LA.LILine.BlankLILine()
        ' An id among the arguments opens that record; one not found leaves the blank record.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                ' If GetBO throws, the assignment never happens, so the blank record from the
                ' previous step stays in place.
                _LILine = _LILine.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Typed access to the _obj field, so reads and writes here change the same object as _obj.
    ''' </summary>
    Private Property _LILine() As BO.LA.LILine
        Get
            Return _obj
        End Get
        Set(ByVal value As BO.LA.LILine)
            _obj = value
        End Set
    End Property

End Class
End Namespace
