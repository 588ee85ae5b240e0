Namespace PCM

''' <summary>
''' The captions of the project-cost labels (Labels), by key: "Level0".."Level9", "V1".."V5" for
''' Value1..Value5 and "CmmV1".."CmmV5" for CmmValue1..CmmValue5. Read once and kept until
''' InvalidateCache (the labels screen calls it after a save) or a change of entity.
''' </summary>
Public NotInheritable Class LabelInfo

    Private Shared _captions As Dictionary(Of String, String)
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Private Shared Function Captions() As Dictionary(Of String, String)
        If _captions Is Nothing OrElse _DTB <> Helper.Context.velvatixContext.CurrentBECode Then
            _DTB = Helper.Context.velvatixContext.CurrentBECode
            Dim labels As Labels = Labels.GetLabels()
            Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To 9
                result("Level" & i) = CStr(CallByName(labels, "Level" & i, CallType.Get))
            Next
            For i As Integer = 1 To 5
                result("V" & i) = CStr(CallByName(labels, "Value" & i, CallType.Get))
                result("CmmV" & i) = CStr(CallByName(labels, "CmmValue" & i, CallType.Get))
            Next
            _captions = result
        End If
        Return _captions
    End Function

    ''' <summary>Whether the label of the key has a caption.</summary>
    Public Shared Function HasLabel(ByVal pKey As String) As Boolean
        Return Not String.IsNullOrEmpty(GetLabel(pKey))
    End Function

    ''' <summary>The caption of the key; empty when it has none.</summary>
    Public Shared Function GetLabel(ByVal pKey As String) As String
        Dim caption As String = Nothing
        Captions.TryGetValue(pKey, caption)
        Return If(caption, String.Empty)
    End Function

    Public Shared Sub InvalidateCache()
        _captions = Nothing
    End Sub

End Class

End Namespace
