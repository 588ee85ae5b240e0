' Keeps cursor state for each DataTable (index, absolute position, filter, sort, source text, view
' and data adapter) in the shared dictionary DataTableExtension.mobjDefinitions, keyed by the
' table instance. GetDataTableDefinitions returns the existing entry or creates one. When it
' creates one, it also hooks the table's Disposed event so the entry is removed when the table is
' disposed. Setting Filter, Sort, View or Index clears the Deleted flag.
Imports System.Runtime.CompilerServices
Namespace Extensions
Public Class DataTableDefinitions
  Private mobjDataAdapter As System.Data.Common.DbDataAdapter
  Private mblnDeleted As Boolean
  ''' <summary>
  ''' The view of the items in the table.
  ''' </summary>
  Private mobjView As System.Data.DataView
  ''' <summary>
  ''' The table the definitions relate to
  ''' </summary>
  Private mobjDataTable As System.Data.DataTable
  ''' <summary>
  ''' Gets or sets the current record pointer position for a Recordset object. 
  ''' </summary>
  Private mintIndex As Integer = 1
  ''' <summary>
  ''' Value of the record pointer
  ''' </summary>
  Friend mintAbsolutePosition As Integer = -1
  ''' <summary>
  ''' Filter
  ''' </summary>
  Private mstrFilter As String = ""
  ''' <summary>
  ''' Source
  ''' </summary>
  Private mstrSource As String = ""
  ''' <summary>
  ''' Sort
  ''' </summary>
  Private mstrSort As String = ""
  Friend Sub New(ByVal objDataTable As System.Data.DataTable)
    mobjDataTable = objDataTable
  End Sub
  ''' <summary>
  ''' Keys are matched by reference with Is, so two distinct tables with equal contents get separate
  ''' definitions, while repeated calls for one table return the same instance.
  ''' </summary>
  Public Shared Function GetDataTableDefinitions(ByVal objDataTable As System.Data.DataTable) As DataTableDefinitions
    Dim objDefinitions As DataTableDefinitions = Nothing
    Dim blnExists As Boolean = False
    For Each objConnection As System.Data.DataTable In DataTableExtension.mobjDefinitions.Keys
      If objConnection Is objDataTable Then
        blnExists = True
      End If
    Next
    If blnExists Then
      objDefinitions = DataTableExtension.mobjDefinitions(objDataTable)
    Else
      objDefinitions = New DataTableDefinitions(objDataTable)
      ' Because the handler is attached before the entry is added, objDataTable_Disposed drops the
      ' entry once the table is disposed.
      AddHandler objDataTable.Disposed, AddressOf objDataTable_Disposed
      DataTableExtension.mobjDefinitions.Add(objDataTable, objDefinitions)
    End If
    Return objDefinitions
  End Function
  Private Shared Sub objDataTable_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
    DataTableExtension.mobjDefinitions.Remove(sender)
  End Sub
  Public Property Source() As String
    Get
      Return mstrSource
    End Get
    Set(ByVal value As String)
      mstrSource = value
    End Set
  End Property
  Public Property Filter() As String
    Get
      Return mstrFilter
    End Get
    Set(ByVal value As String)
      mblnDeleted = False
      mstrFilter = value
    End Set
  End Property
  Public Property Sort() As String
    Get
      Return mstrSort
    End Get
    Set(ByVal value As String)
      mblnDeleted = False
      mstrSort = value
    End Set
  End Property
  Friend Property Deleted() As Boolean
    Get
      Return mblnDeleted
    End Get
    Set(ByVal value As Boolean)
      mblnDeleted = value
    End Set
  End Property
  Friend Property View() As System.Data.DataView
    Get
      Return mobjView
    End Get
    Set(ByVal value As System.Data.DataView)
      mblnDeleted = False
      mobjView = value
    End Set
  End Property
  ''' <summary>
  ''' Gets or sets the current record pointer position for a Recordset object. 
  ''' </summary>
  Public Property Index() As Integer

    Get
      Return mintIndex
    End Get
    Set(ByVal value As Integer)
      mblnDeleted = False
      mintIndex = value
      ' Both fields take the same value, so AbsolutePosition reads back what Index was given.
      ' Until Index is first set, Index reads 1 while AbsolutePosition stays -1.
      mintAbsolutePosition = value
    End Set
  End Property
  Public Property AbsolutePosition() As Integer

    Get
      Return mintAbsolutePosition
    End Get
    Set(ByVal value As Integer)
      ' Positions are 1-based, so zero or a negative value throws ArgumentOutOfRangeException.
      If value < 1 Then
        Throw New ArgumentOutOfRangeException
      Else
        Dim intMax As Integer
        ' When a view is set, its row count is the upper bound; otherwise the table's full row
        ' count is used.
        If View Is Nothing Then
          intMax = mobjDataTable.Rows.Count
        Else
          intMax = View.Count
        End If
        ' Values that are too large are clamped rather than rejected. With 5 rows, setting 9
        ' stores 5. With no rows, intMax is 0, so any value becomes 0.
        If value > intMax Then
          value = intMax
        End If
        Index = value
      End If
    End Set
  End Property
  Public Property DataAdapter() As System.Data.Common.DbDataAdapter
    Get
      Return mobjDataAdapter
    End Get
    Set(ByVal value As System.Data.Common.DbDataAdapter)
      mobjDataAdapter = value
    End Set
  End Property
End Class
End Namespace
