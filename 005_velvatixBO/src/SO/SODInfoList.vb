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
                cm.CommandText = "SELECT d.*, COALESCE(v.VALUE_1, 0) AS VALUE1, COALESCE(v.VALUE_2, 0) AS VALUE2, COALESCE(v.VALUE_3, 0) AS VALUE3, COALESCE(v.VALUE_4, 0) AS VALUE4, COALESCE(v.VALUE_5, 0) AS VALUE5, COALESCE(v.VALUE_6, 0) AS VALUE6, COALESCE(v.VALUE_7, 0) AS VALUE7, COALESCE(v.VALUE_8, 0) AS VALUE8, COALESCE(v.VALUE_9, 0) AS VALUE9, COALESCE(v.VALUE_10, 0) AS VALUE10, COALESCE(v.VALUE_11, 0) AS VALUE11, COALESCE(v.VALUE_12, 0) AS VALUE12, COALESCE(v.VALUE_13, 0) AS VALUE13, COALESCE(v.VALUE_14, 0) AS VALUE14, COALESCE(v.VALUE_15, 0) AS VALUE15, COALESCE(v.VALUE_16, 0) AS VALUE16, COALESCE(v.VALUE_17, 0) AS VALUE17, COALESCE(v.VALUE_18, 0) AS VALUE18, COALESCE(v.VALUE_19, 0) AS VALUE19 " & _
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
