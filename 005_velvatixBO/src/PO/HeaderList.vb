Imports System.Reflection
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO
''' <summary>
''' Documents read from an import (a master table and its detail), each with the lines of its
''' own, that the import sheet shows (IQueryWorkSheet) and posts together: PostRevision saves
''' them all, or none when one of them is invalid or, unless existing documents may be
''' overwritten, already stored.
''' </summary>
<Serializable()> _
Public MustInherit Class HeaderList(Of T As BusinessBase(Of T))
    Inherits List(Of T)
    Implements IQueryWorkSheet

    ''' <summary>The document's key, as PostRevision reports it.</summary>
    Protected MustOverride Function KeyOf(ByVal item As T) As String

    Protected MustOverride Function IsStored(ByVal item As T) As Boolean

    ''' <summary>
    ''' Saves every document with its lines and returns their keys. Nothing is saved when one
    ''' of them breaks a rule, or is stored already and overwriteExisting is False.
    ''' </summary>
    Public Function PostRevision(ByVal overwriteExisting As Boolean) As List(Of String)
        For Each item As T In Me
            If Not item.IsValid Then
                Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("'{0}' is not valid: {1}"), KeyOf(item), item.BrokenRulesCollection.ToString))
            End If
            If Not overwriteExisting AndAlso IsStored(item) Then
                ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), KeyOf(item))
            End If
        Next
        Dim posted As New List(Of String)
        For Each item As T In Me
            item.Save()
            posted.Add(KeyOf(item))
        Next
        Return posted
    End Function

#Region " IQueryWorkSheet "

    ''' <summary>The import sheet's posting: PostRevision, zPostOption overwriting stored documents.</summary>
    Private Function PostSheet(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return PostRevision(zPostOption)
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return GetType(T).Name
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return GetType(T).Name & "_Import"
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"ShowMarked", "Post"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(T).ToString
    End Function

    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

#End Region
End Class

''' <summary>
''' Fills a business object from a row of an imported table: each column goes to the writable
''' property of its name, or of its name in Pascal case (ORDER_REF to OrderRef); key properties
''' are read-only and so are left as the object was made.
''' </summary>
Friend NotInheritable Class RowImport
    Private Sub New()
    End Sub

    Public Shared Sub Fill(ByVal target As Object, ByVal row As DataRow)
        For Each column As DataColumn In row.Table.Columns
            Dim p As PropertyInfo = FindProperty(target.GetType, column.ColumnName)
            If p IsNot Nothing AndAlso p.CanWrite Then
                Dim value As Object = row(column)
                If TypeOf value Is String Then value = CStr(value).TrimEnd
                ' A workbook's date cell goes to a date property (text) in the form SmartDate reads.
                If TypeOf value Is Date AndAlso p.PropertyType Is GetType(String) Then value = CDate(value).ToString("yyyy-MM-dd")
                DataMapper.SetPropertyValue(target, p.Name, value)
            End If
        Next
    End Sub

    ''' <summary>The row's value for a property, found as Fill finds it; empty when there is none.</summary>
    Public Shared Function Text(ByVal row As DataRow, ByVal propertyName As String) As String
        For Each column As DataColumn In row.Table.Columns
            Dim name As String = column.ColumnName.Trim
            If name.Equals(propertyName, StringComparison.OrdinalIgnoreCase) OrElse name.PascalConv.Equals(propertyName, StringComparison.OrdinalIgnoreCase) Then
                Return StrUtilities.DNz(row(column), String.Empty).Trim
            End If
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' The table a workbook to import holds in its mapping names (map_Field): a row a line, the
    ''' document's fields repeated on each of its lines.
    ''' </summary>
    Public Shared Function ReadWorkbook(ByVal fileName As String) As DataTable
        Return New ExcelReader(fileName).ReadMappingRanges()
    End Function

    ''' <summary>The first row of each document (each value of its key): the masters of a table of lines.</summary>
    Public Shared Function FirstRowPer(ByVal lines As DataTable, ByVal keyProperty As String) As DataTable
        Dim masters As DataTable = lines.Clone
        Dim seen As New HashSet(Of String)
        For Each row As DataRow In lines.Rows
            If seen.Add(Text(row, keyProperty)) Then masters.ImportRow(row)
        Next
        Return masters
    End Function

    Private Shared Function FindProperty(ByVal type As Type, ByVal columnName As String) As PropertyInfo
        Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
        Return If(type.GetProperty(columnName.Trim, Flags), type.GetProperty(columnName.Trim.PascalConv, Flags))
    End Function
End Class
End Namespace
