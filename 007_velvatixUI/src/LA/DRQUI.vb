Imports velvatix.BO.LA
Imports velvatix.Helper

Namespace LA
''' <summary>
''' Debtor inquiry (DRQ): the ledger lines of one debtor account (the id), or of every account of
''' type "D" when no account is given.
''' </summary>
Public Class DRQUI
    Inherits AQUI

    Public Sub New(ByVal args As velvatixCmdArgs)
        MyBase.New(args)
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "DRQUI"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Debtor Inquiry")
        End Get
    End Property

    Protected Overrides Function GetLines() As LQList
        If String.IsNullOrEmpty(_accntCode) Then Return LQList.GetByAccountType("D")
        Return MyBase.GetLines()
    End Function
End Class
End Namespace
