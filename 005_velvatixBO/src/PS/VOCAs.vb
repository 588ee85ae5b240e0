Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PS
''' <summary>
''' The user vocabulary: every VOCA, read once and cached in a shared field until
''' InvalidateCache. Its XML form (ToXML, ReadVocas) is a VOCAs element holding one VOCA element
''' an entry, whose attributes are the entry's properties.
''' </summary>
Public Class VOCAs
    Inherits List(Of VOCA)
    Implements BO.IQueryWorkSheet

    Private Shared _list As VOCAs
    Private Shared ReadOnly Columns As String() = {"English", "Vietnamese", "Russian", "Translation4", "Translation5"}

    Private Sub New()
    End Sub

    Public Shared Function GetVOCAs() As VOCAs
        If _list Is Nothing Then
            Dim list As New VOCAs
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_VOCA ORDER BY VOCA_ITEM"
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            list.Add(VOCA.GetVOCA(dr))
                        End While
                    End Using
                End Using
            End Using
            _list = list
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' The translations of the current UI language by item; items without one are left out, so
    ''' SatResourceProxy.ResStr falls back to its other sources.
    ''' </summary>
    Public Shared Function GetVocabulary() As Dictionary(Of String, String)
        Dim vocabulary As New Dictionary(Of String, String)
        For Each item As VOCA In GetVOCAs()
            Dim text As String = item.Translation()
            If Not String.IsNullOrEmpty(text) Then vocabulary(item.VocaItem) = text
        Next
        Return vocabulary
    End Function

    ''' <summary>
    ''' Stores the entries of a table whose columns are named as the entry's properties (VocaItem
    ''' and the languages). A language the table has no column for keeps its stored translation.
    ''' Returns the number of entries stored.
    ''' </summary>
    Public Shared Function ReadVocas(ByVal table As DataTable) As Integer
        Dim itemColumn As DataColumn = FindColumn(table, "VocaItem")
        If itemColumn Is Nothing Then ExceptionThower.BusinessRuleStop("The vocabulary has no column {0}", "VocaItem")
        Dim count As Integer
        For Each row As DataRow In table.Rows
            Dim values As New Dictionary(Of String, String)
            For Each name As String In Columns
                Dim column As DataColumn = FindColumn(table, name)
                If column IsNot Nothing Then values(name) = StrUtilities.DNz(row(column), String.Empty).ToString
            Next
            If Store(StrUtilities.DNz(row(itemColumn), String.Empty).ToString, values) Then count += 1
        Next
        InvalidateCache()
        Return count
    End Function

    ''' <summary>
    ''' Stores the entries of the XML form; a language an entry has no attribute for keeps its
    ''' stored translation. Returns the number of entries stored.
    ''' </summary>
    Public Shared Function ReadVocas(ByVal xml As String) As Integer
        Dim count As Integer
        For Each element As XElement In XElement.Parse(xml).DescendantsAndSelf("VOCA")
            Dim values As New Dictionary(Of String, String)
            For Each name As String In Columns
                If element.Attribute(name) IsNot Nothing Then values(name) = element.Attribute(name).Value
            Next
            If Store(DNz(element.@VocaItem, String.Empty), values) Then count += 1
        Next
        InvalidateCache()
        Return count
    End Function

    Private Shared Function FindColumn(ByVal table As DataTable, ByVal name As String) As DataColumn
        Return table.Columns.Cast(Of DataColumn).FirstOrDefault(Function(c) c.ColumnName.Equals(name, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Shared Function Store(ByVal pVocaItem As String, ByVal values As Dictionary(Of String, String)) As Boolean
        If String.IsNullOrEmpty(pVocaItem) OrElse String.IsNullOrEmpty(pVocaItem.Trim) Then Return False
        Dim item As VOCA = VOCA.GetVOCA(pVocaItem)
        For Each value In values
            CallByName(item, value.Key, CallType.Let, value.Value)
        Next
        If item.IsNew OrElse item.IsDirty Then item.Save()
        Return True
    End Function

    Public Function ToXML() As String
        Return New XElement("VOCAs", From item In Me Select
                 <VOCA VocaItem=<%= item.VocaItem %> English=<%= item.English %> Vietnamese=<%= item.Vietnamese %>
                     Russian=<%= item.Russian %> Translation4=<%= item.Translation4 %> Translation5=<%= item.Translation5 %>/>).ToString
    End Function

    ''' <summary>
    ''' Stores the translations of a text (all of them, empty ones too) and keeps the entry in
    ''' this list.
    ''' </summary>
    Public Sub AddTranslation(ByVal original As String, ByVal english As String, ByVal vietnamese As String,
                              ByVal russian As String, ByVal translation4 As String, ByVal translation5 As String)
        Dim values As New Dictionary(Of String, String) From {{"English", english}, {"Vietnamese", vietnamese},
            {"Russian", russian}, {"Translation4", translation4}, {"Translation5", translation5}}
        If Not Store(original, values) Then ExceptionThower.BusinessRuleStop("The original text is empty")
        RemoveAll(Function(item) item.VocaItem.Equals(original.Trim))
        Add(VOCA.GetVOCA(original))
        InvalidateCache()
    End Sub

#Region " IQueryWorkSheet "
    ''' <summary>
    ''' Saves the entries changed in the list; returns how many.
    ''' </summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements BO.IQueryWorkSheet.PostRevision
        Dim changed As List(Of VOCA) = Me.Where(Function(item) item.IsDirty).ToList
        For Each item As VOCA In changed
            item.Save()
        Next
        If changed.Count > 0 Then InvalidateCache()
        Return changed.Count
    End Function

    Public Function IsolatedFileName() As String Implements BO.IQueryWorkSheet.IsolatedFileName
        Return "VOCAQUI"
    End Function

    Public Sub UnlockAll() Implements BO.IQueryWorkSheet.UnlockAll
        ' entries are not locked
    End Sub

    Public Function ExtendedDescriptn() As String Implements BO.IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements BO.IQueryWorkSheet.IconName
        Return "VOCA"
    End Function

    Public Function myFullName() As String Implements BO.IQueryWorkSheet.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myCommands() As String() Implements BO.IQueryWorkSheet.myCommands
        Return {Action._Create, Action._Amend, Action._Delete, "Approve", "|", Action._TransferIn, "TransferOut"}
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements BO.IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function
#End Region
End Class
End Namespace
