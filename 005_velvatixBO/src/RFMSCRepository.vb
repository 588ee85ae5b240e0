' Reads and writes string values in the velvatix_RFMSC SQL table. ProductCode fills VELVATIX_DB,
' which is the current business entity by default, and TBL fills VELVATIX_TB, which is "PRT"
' unless a subclass or the table-code constructor changes it. Each method builds its SQL text from
' an XML literal and passes the key and values through SqlStr, so embedded quotes are doubled.
' Saving is a single upsert batch. Values saved with Encrypt are stored as Base64 ciphertext, and
' LoadFromRepository restores them only when it is called with Decrypt.
Imports velvatix.Helper
Imports velvatix.Helper.Context
''' <summary>
''' Key-value store over velvatix_RFMSC. A row is addressed by VELVATIX_DB (_DTB), VELVATIX_TB (TBL)
''' and KEY_FIELDS.
''' </summary>
Public Class RFMSCRepository
    Implements IRepository

    Private _DTB As String = String.Empty
    Public Property ProductCode() As String Implements IRepository.ProductCode
        Get
            Return _DTB
        End Get
        Set(value As String)
            _DTB = value
        End Set
    End Property

    Private _PRT As String = "PRT"
    Protected Overridable ReadOnly Property TBL As String
        Get
            Return _PRT
        End Get
    End Property


    ''' <summary>
    ''' Leaves _DTB empty, so all calls address rows stored with an empty VELVATIX_DB rather than
    ''' the current business entity.
    ''' </summary>
    Public Shared Function GetServerRFMSC() As RFMSCRepository
        Dim r As New RFMSCRepository
        r._DTB = String.Empty
        Return r
    End Function

    Public Sub New()
        ' The entity code is captured once here, so a later change of the current entity does not
        ' move this instance to another entity.
        _DTB = velvatixContext.CurrentBECode
    End Sub

    Public Sub New(ByVal pTableCode As String)
        _PRT = pTableCode
        _DTB = velvatixContext.CurrentBECode
    End Sub

    ''' <summary>
    ''' Doubles single quotes so that a value such as O'Brien becomes O''Brien and stays inside its
    ''' SQL string literal.
    ''' </summary>
    Protected Shared Function SqlStr(ByVal s As String) As String
        If s Is Nothing Then Return Nothing
        Return s.Replace("'", "''")
    End Function

    Public Function LoadFromRepository(key As String, Optional Decrypt As Boolean = False) As String Implements IRepository.LoadFromRepository

        Dim strSql As String = String.Empty
        ' This key is matched without the VELVATIX_DB filter, so it is not tied to the current
        ' business entity.
        If key.Equals("LenDefinitions", System.StringComparison.OrdinalIgnoreCase) Then
            strSql = <Script>SELECT [PSM_DATA] FROM [dbo].velvatix_RFMSC WHERE [VELVATIX_TB]='<%= TBL %>' AND [KEY_FIELDS]='<%= SqlStr(key) %>'</Script>.Value
        Else
            strSql = <Script>SELECT [PSM_DATA] FROM [dbo].velvatix_RFMSC WHERE [VELVATIX_DB]='<%= _DTB %>' AND [VELVATIX_TB]='<%= TBL %>' AND [KEY_FIELDS]='<%= SqlStr(key) %>'</Script>.Value
        End If
        Dim stored As String = SQLCommander.GetScalarString(strSql, "")
        ' This mirrors the Encrypt path of SaveToRepositoryWithLookup: the Base64 text is decoded
        ' and then decrypted. Errors other than FormatException propagate to the caller.
        If Decrypt Then
            Try
                Return Crypto.DecryptBytes(Convert.FromBase64String(stored))
            Catch ex As FormatException
                ' Text that is not Base64 was saved in plain text, and is returned as it is.
            End Try
        End If
        Return stored

    End Function

    Public Sub SaveToRepository(Key As String, value As String, Optional Encrypt As Boolean = False) Implements IRepository.SaveToRepository
        ' The empty lookup is written on update as well, so saving through this method clears any
        ' LOOKUP value set earlier for the key.
        Me.SaveToRepositoryWithLookup(Key, value, Encrypt, "")
    End Sub


    Public Sub DeleteItem(Key As String)
        Dim strSql As String = <Script>DELETE [dbo].velvatix_RFMSC WHERE [VELVATIX_DB] = '<%= _DTB %>' AND [VELVATIX_TB] = '<%= TBL %>' AND [KEY_FIELDS] = '<%= SqlStr(Key) %>'</Script>.Value
        ' Deleting a key that has no row simply matches no rows.
        SQLCommander.RunInsertUpdate(strSql, "", 0)
    End Sub

    Public Sub SaveToRepositoryWithLookup(Key As String, value As String, Optional Encrypt As Boolean = False, Optional Lookup As String = "")

        ' Encryption happens before escaping, so the Base64 text is what gets quoted into the
        ' statement.
        If Encrypt Then value = Convert.ToBase64String(Crypto.EncryptStr(value))
        ' IF EXISTS picks UPDATE for an existing row and INSERT otherwise, so repeated saves of
        ' one key keep a single row. UPDATED takes today's date, and PSM_DATA uses an N literal so
        ' Unicode text is kept.
        Dim strSql As String = <Script>
IF EXISTS(SELECT [VELVATIX_DB], [VELVATIX_TB], [KEY_FIELDS] FROM [dbo].[velvatix_RFMSC] WHERE [VELVATIX_DB] = '<%= _DTB %>' AND [VELVATIX_TB] = '<%= TBL %>' AND [KEY_FIELDS] = '<%= SqlStr(Key) %>')
BEGIN
	UPDATE [dbo].[velvatix_RFMSC] SET
        [LOOKUP]='<%= SqlStr(Lookup) %>',
		[UPDATED] = '<%= Today.ToSunDate %>',
		[PSM_DATA] = N'<%= SqlStr(value) %>'
	WHERE
		[VELVATIX_DB] = '<%= _DTB %>'
		AND [VELVATIX_TB] = '<%= TBL %>'
		AND [KEY_FIELDS] = '<%= SqlStr(Key) %>'
END
ELSE
BEGIN
	INSERT INTO [dbo].[velvatix_RFMSC] (
		[VELVATIX_DB],
		[VELVATIX_TB],
		[KEY_FIELDS],
		[LOOKUP],
		[UPDATED],
		[PSM_DATA]
	) VALUES (
		'<%= _DTB %>',
	    '<%= TBL %>',
		'<%= SqlStr(Key) %>',
		'<%= SqlStr(Lookup) %>',
		'<%= Today.ToSunDate %>',
		N'<%= SqlStr(value) %>'
	)
END
</Script>.Value
        SQLCommander.RunInsertUpdate(strSql, "", 0)

    End Sub

    Public Function DataExists(ByVal key As String) As Boolean Implements IRepository.DataExists
        Dim strSql As String = <Script>SELECT count(*) FROM [dbo].velvatix_RFMSC WHERE [VELVATIX_DB] = '<%= _DTB %>' AND [VELVATIX_TB] = '<%= TBL %>' AND [KEY_FIELDS] = '<%= SqlStr(key) %>'</Script>.Value
        Dim Count As Integer = SQLCommander.GetScalarInteger(strSql, "")
        ' Any row count above zero means the key exists for this entity and table.
        Return (Count > 0)
    End Function

    Public Function ReadLookup(ByVal key As String) As String
        Dim strSql As String = String.Empty
        strSql = <Script>SELECT [LOOKUP] FROM [dbo].velvatix_RFMSC WHERE [VELVATIX_DB]='<%= _DTB %>' AND [VELVATIX_TB]='<%= TBL %>' AND [KEY_FIELDS]='<%= SqlStr(key) %>'</Script>.Value
        Return SQLCommander.GetScalarString(strSql, "")
    End Function

End Class
