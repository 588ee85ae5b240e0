' Implements IRepository over the SSINSTAL table, reading and writing SUN_DATA text for keys under
' the fixed table code PRT. Each method builds its SQL with quote-escaped literals and runs it
' through SQLCommander.
Imports velvatix.Helper

Public Class INSTALRepository
    Implements velvatix.Helper.IRepository
    Public Property ProductCode() As String = "Lanletec" Implements IRepository.ProductCode
#Region " Members "
    Private Const _TBL As String = "PRT"
#End Region

#Region " Repository "

    Private Shared Function SqlText(ByVal value As String) As String
        Return If(value, String.Empty).Replace("'", "''")
    End Function

    Public Function LoadFromRepository(ByVal key As String, Optional ByVal Decrypt As Boolean = False) As String Implements IRepository.LoadFromRepository
        Dim selFields = <Script>
SELECT [SUN_DATA] FROM [dbo].[SSINSTAL] WHERE [INS_TB] = '<%= _TBL %>' AND [INS_KEY] = '<%= SqlText(key) %>'
</Script>.Value
        ' Trailing whitespace is removed from the stored value before it is returned.
        Return SQLCommander.GetScalarString(selFields, "").TrimEnd
    End Function

    Public Sub SaveToRepository(ByVal Key As String, ByVal value As String, Optional ByVal Encrypt As Boolean = False) Implements IRepository.SaveToRepository

        ' A single batch updates the row when the key exists and inserts it otherwise, so saving
        ' the same key twice keeps one row.
        Dim insert = <Script>
IF EXISTS(SELECT * FROM [dbo].[SSINSTAL] WHERE [INS_TB] = '<%= _TBL %>' AND [INS_KEY] = '<%= SqlText(Key) %>')
BEGIN
	UPDATE [dbo].[SSINSTAL] SET
	    [SUN_DATA] = '<%= SqlText(value) %>'
	WHERE [INS_TB] = '<%= _TBL %>' AND [INS_KEY] = '<%= SqlText(Key) %>'
END
ELSE
BEGIN
	INSERT INTO [dbo].[SSINSTAL] ([INS_TB],[INS_KEY],[SUN_DATA]) 
    VALUES ('<%= _TBL %>','<%= SqlText(Key) %>','<%= SqlText(value) %>'
	)
END
</Script>.Value

        SQLCommander.RunInsertUpdate(insert, "", 0)
    End Sub

    Public Function DataExists(ByVal key As String) As Boolean Implements IRepository.DataExists
        Dim selFields = <Script>
SELECT count(*) FROM [dbo].SSINSTAL WHERE [INS_TB] = '<%= _TBL %>' AND [INS_KEY] = '<%= SqlText(key) %>'
</Script>.Value
        ' True when one or more rows match the key.
        Return SQLCommander.GetScalarInteger(selFields, "") > 0
    End Function
#End Region


End Class
