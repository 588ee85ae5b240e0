' Stand-in for the vendor's spc.Localizator.ResourcesProxy (not in the tree, not a public
' package). It sets the thread's UI culture; the vendor's built-in vocabulary and images are not
' had, so a text comes back untranslated, an image is not found (the caller's default, or a
' blank image where the caller asks for one) and the image list is empty.
Imports System.Drawing
Imports System.Globalization
Imports System.Threading

Namespace spc.Localizator
    ''' <summary>One entry of the built-in image list.</summary>
    Public Class ResInfo
        Public Property Key As String
        Public Property Image As Image
    End Class

    Public NotInheritable Class ResourcesProxy
        Private Sub New()
        End Sub

        Public Shared Sub SetCulture(ByVal culture As String)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(culture)
        End Sub

        Public Shared Function ResStr(ByVal key As String) As String
            Return key
        End Function

        Public Shared Function ResImg(ByVal key As String, Optional ByVal default_img As Image = Nothing) As Image
            Return default_img
        End Function

        Public Shared Function ResImgOrEmpty(ByVal key As String) As Image
            Return New Bitmap(16, 16)
        End Function

        Public Shared Function ResIco(ByVal key As String) As Icon
            Return Nothing
        End Function

        Public Shared Function GetImageList() As List(Of ResInfo)
            Return New List(Of ResInfo)()
        End Function
    End Class
End Namespace
