Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace RE
''' <summary>
''' The contracts of the current business entity, read once and kept until InvalidateCache or a
''' change of entity.
''' </summary>
<Serializable()> _
Public Class CTRInfoList
    Inherits ReadOnlyListBase(Of CTRInfoList, CTRInfo)
    Implements IQueryWorkSheet

    Private Shared _list As CTRInfoList
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetCTRInfoList() As CTRInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of CTRInfoList)(New FilterCriteria(_DTB))
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        ' Reports read the records afresh.
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of CTRInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetCTRInfoList(), Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>The record of that key; an empty one when there is none.</summary>
    Public Shared Function GetCTRInfo(ByVal code As String) As CTRInfo
        Dim info As CTRInfo = CTRInfo.EmptyCTRInfo(String.Empty)
        ContainsCode(code, info)
        Return info
    End Function

    Public Shared Function ContainsCode(ByVal code As String, Optional ByRef RetInfo As CTRInfo = Nothing) As Boolean
        Dim found As CTRInfo = GetCTRInfoList().FirstOrDefault(Function(item) item.ContractId = If(code, String.Empty).Trim)
        If found Is Nothing Then Return False
        RetInfo = found
        Return True
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Sub New(ByVal dtb As String)
            Me.DTB = dtb
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_CTR WHERE DTB=@DTB ORDER BY CONTRACT_ID"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(CTRInfo.GetCTRInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

#Region " IQueryWorkSheet "
    ''' <summary>The list is read-only: its records are changed on their own screens.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "CTRInfoList"
    End Function

    ''' <summary>The list takes no locks, so there is none to release.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "Contract"
    End Function

    ''' <summary>The records' name, which their permissions are keyed by.</summary>
    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(CTR).ToString
    End Function

    ''' <summary>The contracts' list opens a contract, releases and issues it, makes or previews its payment plan and prints the list.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Examine", "|", "Release", "Issue", "|", "PaymentPlan", "PreviewPlan", "|", "Print", "Excel", "|", "Refresh"}
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function
#End Region

End Class
End Namespace
