Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' Read-only list of the UC rows of the current business entity, ordered by key. One list is
''' cached for the process and reloaded when the entity changes or InvalidateCache is called.
''' </summary>
<Serializable()> _
Public Class UCInfoList
    Inherits ReadOnlyListBase(Of UCInfoList, UCInfo)

    Private Shared _list As UCInfoList
    Private Shared _dic As Dictionary(Of String, UCInfo)
    Private Shared _DTB As String = String.Empty
    Private Shared ReadOnly _lockObj As New Object()

    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function GetUCInfoList() As UCInfoList
        SyncLock _lockObj
            If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
                _DTB = Context.velvatixContext.CurrentBECode
                Dim fresh As UCInfoList = DataPortal.Fetch(Of UCInfoList)(New FilterCriteria(_DTB))
                Dim dic As New Dictionary(Of String, UCInfo)
                For Each info As UCInfo In fresh
                    dic(info.Code) = info
                Next
                _list = fresh
                _dic = dic
            End If
            Return _list
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _list = Nothing
            _dic = Nothing
        End SyncLock
    End Sub

    Private Shared Function GetDic() As Dictionary(Of String, UCInfo)
        GetUCInfoList()
        Return _dic
    End Function

    ''' <summary>The cache is keyed by "ConvertFrom:ConvertTo"; RetInfo is filled when found.</summary>
    Public Shared Function ContainsCode(ByVal convertFrom As String, ByVal convertTo As String, Optional ByRef RetInfo As UCInfo = Nothing) As Boolean
        Return GetDic().TryGetValue(String.Format("{0}:{1}", convertFrom, convertTo), RetInfo)
    End Function

    ''' <summary>
    ''' A quantity in unit fromUnit expressed in unit toUnit. The same unit, or an empty one, leaves
    ''' it as it is. A conversion defined from fromUnit to toUnit applies its operator and factor
    ''' (12 BOX with "*" 12 to EA is 144 EA); one defined the other way round is applied backwards.
    ''' With neither, it stops with a business rule error.
    ''' </summary>
    Public Shared Function ConvertQuantity(ByVal quantity As Decimal, ByVal fromUnit As String, ByVal toUnit As String) As Decimal
        fromUnit = If(fromUnit, String.Empty).Trim
        toUnit = If(toUnit, String.Empty).Trim
        If fromUnit.Length = 0 OrElse toUnit.Length = 0 OrElse fromUnit.Equals(toUnit, StringComparison.OrdinalIgnoreCase) Then Return quantity
        Dim info As UCInfo = Nothing
        If ContainsCode(fromUnit, toUnit, info) Then Return info.Apply(quantity, False)
        If ContainsCode(toUnit, fromUnit, info) Then Return info.Apply(quantity, True)
        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("No unit conversion from {0} to {1}"), fromUnit, toUnit)
        Return quantity
    End Function

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PB_UC WHERE DTB=@DTB ORDER BY CONVERT_FROM, CONVERT_TO"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(UCInfo.GetUCInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
End Class
End Namespace
