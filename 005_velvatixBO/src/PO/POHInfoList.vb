Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO
''' <summary>
''' Purchase orders of the current business entity for the order inquiry, read afresh on each
''' call: those a saved query selects, one order, or none.
''' </summary>
<Serializable()> _
Public Class POHInfoList
    Inherits ReadOnlyListBase(Of POHInfoList, POHInfo)
    Implements IQueryWorkSheet

    Private Sub New()
    End Sub

    Public Shared Function EmptyList() As POHInfoList
        Return New POHInfoList
    End Function

    ''' <summary>The order of that reference: a list of one, or an empty list.</summary>
    Public Shared Function GetByOrderRef(ByVal orderRef As String) As POHInfoList
        Return DataPortal.Fetch(Of POHInfoList)(New FilterCriteria({If(orderRef, String.Empty).Trim}))
    End Function

    ''' <summary>The orders whose OrderRef is in the result of the saved query.</summary>
    Public Shared Function GetByQD(ByVal qd As SQLBuilder.QD) As POHInfoList
        Dim refs As New List(Of String)
        For Each row As DataRow In qd.Extract(String.Empty, String.Empty).Rows
            refs.Add(RowImport.Text(row, "OrderRef"))
        Next
        Return DataPortal.Fetch(Of POHInfoList)(New FilterCriteria(refs))
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String = Context.velvatixContext.CurrentBECode
        Public OrderRefs As IEnumerable(Of String)
        Public Sub New(ByVal orderRefs As IEnumerable(Of String))
            Me.OrderRefs = orderRefs
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            For Each orderRef As String In criteria.OrderRefs.Distinct
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_POH WHERE DTB=@DTB AND ORDER_REF=@ORDER_REF"
                    cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                    cm.Parameters.AddWithValue("@ORDER_REF", orderRef)
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Add(POHInfo.GetPOHInfo(dr))
                        End While
                    End Using
                End Using
            Next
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
        Return "POHInfoList"
    End Function

    ''' <summary>The list takes no locks, so there is none to release.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "PO"
    End Function

    ''' <summary>The records' name, which their permissions are keyed by.</summary>
    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(POH).ToString
    End Function

    ''' <summary>The purchase orders' list opens, releases and issues an order and prints it.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Amend", "|", "Release", "IssuePO", "|", "Report", "Excel", "Word", "Print", "|", "Refresh"}
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function
#End Region

End Class
End Namespace
