Namespace Extensions
''' <summary>
''' Sort settings stored between calls, because each setter reapplies sorting from all three. They
''' start as False, 0 and the default enum value.
''' </summary>
Public Class ListViewDefinitions
  Inherits ControlDefinitions
  ''' <summary>
  ''' Returns the SortOrder enumeration.
  ''' </summary>
  Private mobjSortOrder As Forms.SortOrder
  ''' <summary>
  ''' Whether the list view is sorted.
  ''' </summary>
  Private mobjSorted As Boolean
  ''' <summary>
  ''' The index of the sort column.
  ''' </summary>
  Private mobjSortKey As Integer
  Public Shared Function GetListViewDefinitions(ByVal objListView As Forms.ListView) As ListViewDefinitions
    Dim objDefinitions As ListViewDefinitions
    If objListView.SystemTag Is Nothing Then
      objDefinitions = New ListViewDefinitions
      objListView.SystemTag = objDefinitions
    Else
      objDefinitions = CType(objListView.SystemTag, ListViewDefinitions)
    End If
    Return objDefinitions
  End Function
  ''' <summary>
  ''' Returns the SortOrder enumeration.
  ''' </summary>
  Public Property SortOrder() As Forms.SortOrder
    Get
      Return mobjSortOrder
    End Get
    Set(ByVal value As Forms.SortOrder)
      mobjSortOrder = value
    End Set
  End Property
  ''' <summary>
  ''' Whether the list view is sorted.
  ''' </summary>
  Public Property Sorted() As Boolean
    Get
      Return mobjSorted
    End Get
    Set(ByVal value As Boolean)
      mobjSorted = value
    End Set
  End Property
  ''' <summary>
  ''' Retrieves the index of the column that is currently being sorted or sets a column as the sort key.
  ''' </summary>
  Public Property SortKey() As Integer
    Get
      Return mobjSortKey
    End Get
    Set(ByVal value As Integer)
      mobjSortKey = value
    End Set
  End Property

End Class
End Namespace
