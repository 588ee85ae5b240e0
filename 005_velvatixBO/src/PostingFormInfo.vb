' Builds the posting-form details attached to audit records from a string dictionary; the
' constructor is private, so GetPostingFormInfo is the way to get an instance.
Imports velvatix.Helper
Public Class PostingFormInfo
    Public Property PbfCode As String = String.Empty

    Public Property FormDataId As Integer
    Public Property FormAction As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetPostingFormInfo(ByVal thedic As Dictionary(Of String, String)) As PostingFormInfo
        If thedic Is Nothing Then Return Nothing
        Dim theForm As String = Nothing
        Dim theAction As String = Nothing
        Dim theDataId As String = Nothing
        ' Both pbformcode and pfdataid must be present, otherwise Nothing is returned; pfaction is
        ' optional and stays Nothing when absent.
        If thedic.ContainsKey("pbformcode") = True Then
            theForm = thedic.Item("pbformcode")
        Else : Return Nothing
        End If
        If thedic.ContainsKey("pfdataid") Then
            theDataId = thedic.Item("pfdataid")
        Else : Return Nothing
        End If
        If thedic.ContainsKey("pfaction") = True Then
            theAction = thedic.Item("pfaction")
        End If
        Dim result As New PostingFormInfo
        result.PbfCode = theForm
        result.FormAction = theAction
        result.FormDataId = theDataId.ToInteger
        Return result
    End Function
End Class
