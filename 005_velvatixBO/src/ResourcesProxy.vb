''' <summary>
''' The images built into this assembly (My.Resources), the last place GetImg looks.
''' </summary>
Public NotInheritable Class ResourcesProxy

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The built-in image of that name, or default_img when there is none.
    ''' </summary>
    Public Shared Function ResImg(ByVal key As String, Optional ByVal default_img As System.Drawing.Image = Nothing) As System.Drawing.Image
        Dim img As System.Drawing.Image = TryCast(My.Resources.ResourceManager.GetObject(key), System.Drawing.Image)
        If img Is Nothing Then Return default_img
        Return img
    End Function
End Class
