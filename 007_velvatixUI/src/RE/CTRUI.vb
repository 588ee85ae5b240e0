Option Strict Off 
Option Explicit On 

Imports Gizmox.WebGUI.Forms

Namespace RE
''' <summary>
''' Fields bind to BO.RE.CTR in the designer half; ContractId edits never write back.
''' </summary>
Public Class CTRUI

    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _CTR = BO.RE.CTR.BlankCTR()
        ' An id among the arguments (the contract inquiry's Open) opens that contract; one not
        ' found leaves the blank one.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _CTR = BO.RE.CTR.GetCTR(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

End Class
End Namespace
