Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace SO
''' <summary>
''' The sales order lines of the current business entity, read once and kept until InvalidateCache
''' or a change of entity.
''' </summary>
<Serializable()> _
Public Class SODInfoList
    Inherits ReadOnlyListBase(Of SODInfoList, SODInfo)

    Private Shared _list As SODInfoList
    Private Shared _DTB As String = String.Empty

    Private Sub New()
    End Sub

    Public Shared Function GetSODInfoList() As SODInfoList
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of SODInfoList)(New FilterCriteria(_DTB))
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' Writes the lines of the orders from codeFrom to codeTo (codeFrom alone when codeTo is
    ''' empty) to an XML file, one element a line with its values as attributes. Returns how many
    ''' lines were written.
    ''' </summary>
    Public Shared Function TransferOut(ByVal codeFrom As String, ByVal codeTo As String, ByVal fileName As String) As Integer
        If String.IsNullOrEmpty(codeTo) Then codeTo = codeFrom
        Dim table As New DataTable(GetType(SOD).ToString)
        Dim adapter As New ObjectAdapter
        For Each line As SODInfo In GetSODInfoList()
            If line.TransRef >= codeFrom AndAlso line.TransRef <= codeTo Then
                adapter.Fill(table, SOD.GetSOD(line.TransRef, line.TransLine))
            End If
        Next
        ' The business object's state is no data of the line.
        For Each stateColumn As String In {"IsNew", "IsValid", "IsSavable", "IsDeleted", "IsDirty", "BrokenRulesCollection"}
            If table.Columns.Contains(stateColumn) Then table.Columns.Remove(stateColumn)
        Next
        For Each column As DataColumn In table.Columns
            column.ColumnMapping = MappingType.Attribute
        Next
        table.WriteXml(fileName)
        Return table.Rows.Count
    End Function

    ''' <summary>The lines of one TransRef.</summary>
    Public Shared Function GetSODInfoList_ByRef(ByVal transRef As String) As SODInfoList
        Return Filter(Function(item) item.TransRef = transRef)
    End Function

    ''' <summary>A new list of the cached records that match.</summary>
    Private Shared Function Filter(ByVal match As Func(Of SODInfo, Boolean)) As SODInfoList
        Dim result As New SODInfoList
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each item As SODInfo In GetSODInfoList()
            If match(item) Then result.Add(item)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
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
                ' Values 1 to 19 are the line's order record (O) in the entity's velvatix_SO_DET.
                cm.CommandText = "SELECT d.*, v.VALUE_1 AS VALUE1, v.VALUE_2 AS VALUE2, v.VALUE_3 AS VALUE3, v.VALUE_4 AS VALUE4, v.VALUE_5 AS VALUE5, v.VALUE_6 AS VALUE6, v.VALUE_7 AS VALUE7, v.VALUE_8 AS VALUE8, v.VALUE_9 AS VALUE9, v.VALUE_10 AS VALUE10, v.VALUE_11 AS VALUE11, v.VALUE_12 AS VALUE12, v.VALUE_13 AS VALUE13, v.VALUE_14 AS VALUE14, v.VALUE_15 AS VALUE15, v.VALUE_16 AS VALUE16, v.VALUE_17 AS VALUE17, v.VALUE_18 AS VALUE18, v.VALUE_19 AS VALUE19 " & _
                    "FROM velvatix_SOD d LEFT JOIN velvatix_SO_DET" & criteria.DTB & " v " & _
                    "ON v.TRANS_REF=d.TRANS_REF AND v.TRANS_LINE=d.TRANS_LINE AND v.REC_TYPE='O' " & _
                    "WHERE d.DTB=@DTB ORDER BY d.TRANS_REF, d.TRANS_LINE"
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Add(SODInfo.GetSODInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

End Class
End Namespace
