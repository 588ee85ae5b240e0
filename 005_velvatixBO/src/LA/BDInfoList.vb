Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace LA
''' <summary>
''' The ledgers of the current business entity: each defined ledger (LD) by its letter, described
''' by the name its definition gives (DTBName). Read once per entity and cached until a ledger
''' definition is saved.
''' </summary>
<Serializable()> _
Public Class BDInfoList
    Inherits ReadOnlyListBase(Of BDInfoList, SimpleInfo)

    Private Shared _list As BDInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetBDInfoList() As BDInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of BDInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>The name of a ledger of the current entity, or the localized "No Description" for a ledger not defined.</summary>
    Public Shared Function GetDescription(ByVal ledger As String) As String
        ledger = If(ledger, String.Empty).Trim.ToUpper
        For Each info As SimpleInfo In GetBDInfoList()
            If info.Code = ledger Then Return info.Description
        Next
        Return SatResourceProxy.ResStr("No Description")
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandType = CommandType.Text
                    cm.CommandText = "SELECT KEY_FIELDS, LOOKUP FROM velvatix_RFMSC WHERE VELVATIX_DB = @VELVATIX_DB AND VELVATIX_TB = @VELVATIX_TB ORDER BY KEY_FIELDS"
                    cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                    cm.Parameters.AddWithValue("@VELVATIX_TB", LD.VELVATIX_TB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(New SimpleInfo With {._Code = dr.GetString("KEY_FIELDS").Trim, ._Description = dr.GetString("LOOKUP").Trim})
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

End Class
End Namespace
