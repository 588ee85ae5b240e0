' Stores and reads string values as cookies of the current Visual WebGUI context, naming each
' cookie by the product code, an underscore and the caller's key. Loading and saving catch and log
' any exception, so callers get an empty string or a skipped write instead of an error.
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Public Class CookieRepository
    Implements velvatix.Helper.IRepository
    ''' <summary>
    ''' Default prefix until ProductCode is set; changing it makes every later read, write and
    ''' existence check use different cookie names.
    ''' </summary>
    Private _product As String = "Lanletec"
    Public Property ProductCode As String Implements IRepository.ProductCode
        Get
            Return _product
        End Get
        Set(value As String)
            _product = value
        End Set
    End Property

    Public Function LoadFromRepository(key As String, Optional Decrypt As Boolean = False) As String Implements IRepository.LoadFromRepository
        Try
            ' The product prefix keeps each product's cookies apart, e.g. "Lanletec" and "Theme"
            ' give "Lanletec_Theme".
            Dim FullKey As String = String.Format("{0}_{1}", ProductCode, key)
            Dim Cook As String = VWGContext.Current.Cookies(FullKey)
            Return Nz(Cook, String.Empty)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
        ' Reached only after an exception, so a failure looks the same to callers as a missing
        ' cookie.
        Return String.Empty
    End Function
    Public Sub SaveToRepository(Key As String, value As String, Optional Encrypt As Boolean = False) Implements IRepository.SaveToRepository
        Try
            Dim FullKey As String = String.Format("{0}_{1}", ProductCode, Key)
            VWGContext.Current.Cookies(FullKey) = value
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    Public Function DataExists(key As String) As Boolean Implements IRepository.DataExists
        Return VWGContext.Current.Cookies(String.Format("{0}_{1}", ProductCode, key)) IsNot Nothing
    End Function

End Class
