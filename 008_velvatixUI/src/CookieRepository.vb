' Keeps per-user string values in cookies of the current Visual WebGUI context, behind the helper
' repository interface. Loading and saving build the cookie name the same way from ProductCode, so
' a value is only found while the same code is set. Any exception is logged and not rethrown:
' loading then returns an empty string, and saving leaves the cookie unchanged.
Imports velvatix.Helper

Public Class CookieRepository
    Implements velvatix.Helper.IRepository
    Private _product As String = "Lanletec"
#Region "IRepositorio"
    Public Property ProductCode() As String Implements velvatix.Helper.IRepository.ProductCode
        Get
            Return _product
        End Get
        Set(ByVal value As String)
            _product = value

        End Set
    End Property
    ''' <summary>
    ''' Keys are prefixed with the product code, so "Theme" is stored as "Lanletec_Theme". Changing
    ''' ProductCode changes which cookies are read.
    ''' </summary>
    Public Function LoadFromRepository(ByVal key As String, Optional Decrypt As Boolean = False) As String Implements Helper.IRepository.LoadFromRepository
        Try
            Dim key1 = String.Format("{0}_{1}", ProductCode, key)
            Dim value = Gizmox.WebGUI.Forms.VWGContext.Current.Cookies.Item(key1)
            ' String.Empty is the fallback, so an absent cookie gives callers the same result as
            ' the error path below.
            Return StrUtilities.Nz(value, String.Empty)

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        Return String.Empty
    End Function

    Public Sub SaveToRepository(ByVal Key As String, ByVal value As String, Optional Encrypt As Boolean = False) Implements Helper.IRepository.SaveToRepository
        Try
            Dim key1 = String.Format("{0}_{1}", ProductCode, Key)
            ' Writing through the Item indexer uses the same prefixed name that LoadFromRepository
            ' reads.
            Gizmox.WebGUI.Forms.VWGContext.Current.Cookies.Item(key1) = value
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
#End Region
End Class
