Imports velvatix.BO.LA
Imports velvatix.Helper

Namespace LA
''' <summary>
''' Creditor inquiry (CRQ): the ledger lines of one creditor account (the id), or of every account of
''' type "C" when no account is given.
''' </summary>
Public Class CRQUI
    Inherits AQUI

    Public Sub New(ByVal args As velvatixCmdArgs)
        MyBase.New(args)
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "CRQUI"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Creditor Inquiry")
        End Get
    End Property

    Protected Overrides Function GetLines() As LQList
        If String.IsNullOrEmpty(_accntCode) Then Return LQList.GetByAccountType("C")
        Return MyBase.GetLines()
    End Function
End Class
End Namespace
