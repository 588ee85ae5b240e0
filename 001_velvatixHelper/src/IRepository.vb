''' <summary>
''' Saves and loads string values by key, with optional encryption on save and decryption on load,
''' checks whether a key exists, and carries a ProductCode.
''' </summary>
Public Interface IRepository
    Property ProductCode() As String

    Sub SaveToRepository(ByVal Key As String, ByVal value As String, Optional ByVal Encypt As Boolean = False)
    Function LoadFromRepository(ByVal key As String, Optional ByVal Decrypt As Boolean = False) As String
    Function DataExists(ByVal key As String) As Boolean

End Interface
