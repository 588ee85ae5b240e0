' Keeps column layout strings as rows of velvatix_RFMSC, each identified by the entity code taken
' when the repository is constructed, the table value returned by TBL and the layout key. Uploads
' go through the inherited SaveToRepositoryWithLookup with the current time as lookup, and then
' the row's UPDATED column is stamped with today's date. GetTimeStamp reads those two values back
' joined together, and DeleteLayout removes the row. Because the entity code is captured once, an
' instance keeps addressing the entity that was current when it was created.
Imports velvatix.Helper
Imports velvatix.Helper.Context
#Region " ColumnSetRepository "

Public Class ColumnSetRepository
    Inherits RFMSCRepository

    Private _DTB As String = String.Empty
    Public Sub UploadColumnSet(ByVal LayoutId As String, ByVal ColumnSetString As String)
        ' An empty or null string saves nothing and leaves any stored layout untouched.
        If String.IsNullOrEmpty(ColumnSetString) Then
            'the columnset string might be empty due to improper usage, should be avoided, when the context changes, the layouts will 
            'need to be uploaded beforehand so that the server side layout repository should be populated accordingly.
        Else
            Try
                ' The lookup value is the time of day as six digits, so 14:05:09 becomes 140509;
                ' any failure here or in the date stamp is logged and not rethrown.
                SaveToRepositoryWithLookup(LayoutId, ColumnSetString, False, String.Format("{0:HHmmss}", Now))
                ' Runs after the save so the UPDATED write finds the row that was just stored.
                WriteUpdatedDate(LayoutId)
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try
        End If

    End Sub

    Public Function GetColumnSetFromServer(ByVal LayoutId As String) As String
        Dim ColumnSetString As String = LoadFromRepository(LayoutId, False)
        
        Return ColumnSetString

    End Function


    Protected Overrides ReadOnly Property TBL As String
        Get
            ' Column layouts are kept under the GCS value of VELVATIX_TB.
            Return "GCS"
        End Get
    End Property

    Public Sub New()
        _DTB = velvatixContext.CurrentBECode
    End Sub

    Public Function GetTimeStamp(ByVal key As String) As String
        ' Returns the UPDATED date text followed directly by the LOOKUP time text; quotes in the
        ' entity code and key are doubled so they stay inside the SQL literals.
        Dim sqlxml As XElement = <Script>
                                         SELECT UPDATED + LOOKUP FROM velvatix_RFMSC WHERE VELVATIX_DB='<%= Replace(_DTB, "'", "''") %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= Replace(key, "'", "''") %>'
                                     </Script>
        Dim sql As String = sqlxml.Value.Trim
        Return SQLCommander.GetScalarString(sql, "")
    End Function

    Private Sub WriteUpdatedDate(ByVal key As String)
        ' Writes the date as eight digits, year then month then day, matching the text
        ' GetTimeStamp later joins with the lookup time.
        Dim sqlxml As XElement = <Script>
                                         UPDATE velvatix_RFMSC SET UPDATED='<%= String.Format("{0:yyyyMMdd}", Now()) %>' WHERE VELVATIX_DB='<%= Replace(_DTB, "'", "''") %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= Replace(key, "'", "''") %>'
                                     </Script>
        Dim sql As String = sqlxml.Value.Trim
        SQLCommander.RunInsertUpdate(sql, "", 0)
    End Sub

    Public Function DeleteLayout(ByVal key As String) As String
        Dim sqlxml As XElement = <Script>
                                         DELETE velvatix_RFMSC WHERE VELVATIX_DB='<%= Replace(_DTB, "'", "''") %>' AND VELVATIX_TB='<%= TBL %>' AND KEY_FIELDS='<%= Replace(key, "'", "''") %>'
                                     </Script>
        Dim sql As String = sqlxml.Value.Trim
        Return CStr(SQLCommander.RunInsertUpdate(sql, "", 0))
    End Function

End Class

#End Region 'ColumnSetRepository
