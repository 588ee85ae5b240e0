Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PI
''' <summary>The movements held in the current business entity, by batch number.</summary>
<Serializable()> _
Public Class MInfoList
    Inherits ReadOnlyListBase(Of MInfoList, MInfo)
    Implements IQueryWorkSheet

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>Read from the database each time: held movements come and go as they are posted.</summary>
    Public Shared Function GetHeldMovements() As MInfoList
        Return DataPortal.Fetch(Of MInfoList)(New Criteria(Context.velvatixContext.CurrentBECode))
    End Function

#Region " IQueryWorkSheet "
    ''' <summary>Held movements are changed by opening them in the movement entry, not in the list.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "MInfoList"
    End Function

    ''' <summary>Held movements take no locks, so there is none to release.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "Hold"
    End Function

    ''' <summary>The movements' name, which their permissions are keyed by.</summary>
    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(M).ToString
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Select", "Delete", "|", "Report", "Excel", "|", "Refresh"}
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function
#End Region

    <Serializable()> _
    Private Class Criteria
        Public DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>
SELECT h.BATCH_NO, h.MVMNT_TYPE, h.MVMNT_REF, h.MVMNT_DATE, h.PERIOD, h.HELD_BY,
       (SELECT COUNT(*) FROM velvatix_PI_MHL l WHERE l.DTB = h.DTB AND l.BATCH_NO = h.BATCH_NO) AS LINE_COUNT
FROM velvatix_PI_MH h WHERE h.DTB = @DTB ORDER BY h.BATCH_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(MInfo.GetMInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
