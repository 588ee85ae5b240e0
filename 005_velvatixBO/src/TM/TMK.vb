Imports System.Data.SqlClient
Imports velvatix.Helper

Namespace TM

''' <summary>
''' The markers of source rows that have been interfaced by a transfer definition (or an HR event
''' processor): one row of velvatix_TMK for each key of each definition. Marking writes temporary
''' markers (status T, with the ledger or date the rows go to); committing makes them lasting
''' (status C, with the journal reference); rows with a marker are no longer offered for transfer.
''' </summary>
Public NotInheritable Class TMK

    Private Const Temporary As String = "T"
    Private Const Committed As String = "C"

    Private Sub New()
    End Sub

    ''' <summary>Marks the keys of the definition, for now, as interfaced to pMarker (a ledger, date or target).</summary>
    Public Shared Sub MarkKeysAsInterfaced(ByVal pTmdCode As String, ByVal pKeys As IEnumerable(Of String), ByVal pMarker As String)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            For Each key As String In pKeys.Distinct
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandType = CommandType.StoredProcedure
                    cm.CommandText = "velvatix_TMK_InsertUpdate"
                    cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                    cm.Parameters.AddWithValue("@TMD_CODE", pTmdCode)
                    cm.Parameters.AddWithValue("@KEY_VALUE", key.Trim)
                    cm.Parameters.AddWithValue("@MARKER", If(pMarker, String.Empty))
                    cm.Parameters.AddWithValue("@REFERENCE", String.Empty)
                    cm.Parameters.AddWithValue("@STATUS", Temporary)
                    cm.Parameters.AddWithValue("@UPDATED", Now)
                    cm.Parameters.AddWithValue("@UPDATED_BY", Context.velvatixContext.CurrentUserCode)
                    cm.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>Makes the definition's temporary markers lasting, with the reference of what they went to.</summary>
    Public Shared Sub CommitMarking(ByVal pTmdCode As String, ByVal pReference As String)
        Execute("UPDATE velvatix_TMK SET STATUS = @C, REFERENCE = @REFERENCE WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE AND STATUS = @T",
                pTmdCode, "@C", Committed, "@REFERENCE", If(pReference, String.Empty), "@T", Temporary)
    End Sub

    ''' <summary>Drops the definition's temporary markers (of a run that was not committed).</summary>
    Public Shared Sub ClearTempMarking(ByVal pTmdCode As String)
        Execute("DELETE FROM velvatix_TMK WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE AND STATUS = @T", pTmdCode, "@T", Temporary)
    End Sub

    ''' <summary>Drops every marker of the definition.</summary>
    Public Shared Sub ResetTMK(ByVal pTmdCode As String)
        Execute("DELETE FROM velvatix_TMK WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE", pTmdCode)
    End Sub

    Public Shared Sub UnMarkKeysAsInterfaced(ByVal pTmdCode As String, ByVal pKey As Object)
        Execute("DELETE FROM velvatix_TMK WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE AND KEY_VALUE = @KEY_VALUE",
                pTmdCode, "@KEY_VALUE", Convert.ToString(pKey).Trim)
    End Sub

    ''' <summary>Whether the definition has markers left from earlier transfers.</summary>
    Public Shared Function HasOldMarker(ByVal pTmdCode As String) As Boolean
        Return MarkedKeys(pTmdCode).Count > 0
    End Function

    ''' <summary>
    ''' Refuses keys that another run is posting (a temporary marker) or that have been interfaced
    ''' (a lasting one), naming them.
    ''' </summary>
    Public Shared Sub DetectPostingInProgress(ByVal pTmdCode As String, ByVal pKeys As IEnumerable(Of String))
        Dim marked As Dictionary(Of String, String) = MarkedKeys(pTmdCode)
        Dim busy As String() = (From k In pKeys Where marked.ContainsKey(k.Trim) Select k.Trim).ToArray
        If busy.Length > 0 Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0}: data {1} is being posted or has been interfaced"), pTmdCode, String.Join(", ", busy))
        End If
    End Sub

    ''' <summary>The marked keys of the definition, each with its status (T or C).</summary>
    Friend Shared Function MarkedKeys(ByVal pTmdCode As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT KEY_VALUE, STATUS FROM velvatix_TMK WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@TMD_CODE", pTmdCode)
                Using dr As SqlDataReader = cm.ExecuteReader()
                    While dr.Read()
                        result(dr.GetString(0).Trim) = dr.GetString(1).Trim
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Runs the statement with @DTB, @TMD_CODE and the further name, value pairs.</summary>
    Private Shared Sub Execute(ByVal pSql As String, ByVal pTmdCode As String, ByVal ParamArray pPairs As String())
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = pSql
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@TMD_CODE", pTmdCode)
                For i As Integer = 0 To pPairs.Length - 1 Step 2
                    cm.Parameters.AddWithValue(pPairs(i), pPairs(i + 1))
                Next
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Class

''' <summary>The interfaced keys of several definitions together, as the HR event screens read them.</summary>
Public NotInheritable Class TMKInfoList

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Each key marked by any of the definitions (codes may come quoted, 'A1'), with the number of
    ''' definitions that marked it.
    ''' </summary>
    Public Shared Function GetTMKKeys(ByVal pTmdCodes As IEnumerable(Of String)) As Dictionary(Of String, Integer)
        Dim result As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        For Each code As String In pTmdCodes.Select(Function(c) c.Trim("'"c, " "c)).Distinct
            For Each key As String In TMK.MarkedKeys(code).Keys
                result(key) = If(result.ContainsKey(key), result(key), 0) + 1
            Next
        Next
        Return result
    End Function

End Class

End Namespace
