Imports System.Runtime.CompilerServices
Imports System.Collections.Generic
Namespace Extensions
<Extension()> _
Public Module ListViewExtension
  ''' <summary>
  ''' Defines the management approach of the ListView.
  ''' </summary>
  <Extension()> _
  Public Sub Appearance(ByVal objListView As Forms.ListView, ByVal intValue As Integer)
    ' Only 1 changes anything, and only from FixedSingle to Fixed3D. 0 leaves the border as it is.
    If intValue = 1 Then
      If objListView.BorderStyle = Forms.BorderStyle.FixedSingle Then
        objListView.BorderStyle = Forms.BorderStyle.Fixed3D
      End If
    End If
  End Sub
  ''' <summary>
  ''' Defines the management approach of the ListView.
  ''' </summary>
  <Extension()> _
  Public Function Appearance(ByVal objListView As Forms.ListView) As Integer
    ' Read back from the border, so a Fixed3D border set by other code also reads as 1.
    If objListView.BorderStyle = Forms.BorderStyle.Fixed3D Then
      Return 1
    Else
      Return 0
    End If
  End Function

  ''' <summary>
  ''' Sets whether the list view is sorted.
  ''' </summary>
  <Extension()> _
  Public Sub Sorted(ByVal objListView As Forms.ListView, ByVal boolValue As Boolean)
    Dim objDefinitions As ListViewDefinitions = ListViewDefinitions.GetListViewDefinitions(objListView)
    objDefinitions.Sorted = boolValue
    ' Every setter reapplies sorting, so the order in which Sorted, SortOrder and SortKey are set
    ' does not change the final result.
    UpdateSorting(objListView)
  End Sub
  ''' <summary>
  ''' Returns whether the list view is sorted.
  ''' </summary>
  <Extension()> _
  Public Function Sorted(ByVal objListView As Forms.ListView) As Boolean
    Dim objDefinitions As ListViewDefinitions = ListViewDefinitions.GetListViewDefinitions(objListView)
    Return objDefinitions.Sorted
  End Function
  ''' <summary>
  ''' Sets the SortOrder enumeration.
  ''' </summary>
  <Extension()> _
  Public Sub SortOrder(ByVal objListView As Forms.ListView, ByVal enuSortOrder As Forms.SortOrder)
    Dim objDefinitions As ListViewDefinitions = ListViewDefinitions.GetListViewDefinitions(objListView)
    objDefinitions.SortOrder = enuSortOrder
    UpdateSorting(objListView)
  End Sub
  ''' <summary>
  ''' Returns the SortOrder enumeration.
  ''' </summary>
  <Extension()> _
  Public Function SortOrder(ByVal objListView As Forms.ListView) As Forms.SortOrder
    Dim objDefinitions As ListViewDefinitions = ListViewDefinitions.GetListViewDefinitions(objListView)
    Return objDefinitions.SortOrder
  End Function

  ''' <summary>
  ''' Retrieves the index of the column that is currently being sorted or sets a column as the sort key.
  ''' </summary>
  <Extension()> _
  Public Sub SortKey(ByVal objListView As Forms.ListView, ByVal intSortKey As Integer)
    Dim objDefinitions As ListViewDefinitions = ListViewDefinitions.GetListViewDefinitions(objListView)
    objDefinitions.SortKey = intSortKey
    UpdateSorting(objListView)
  End Sub
  ''' <summary>
  ''' Retrieves the index of the column that is currently being sorted or sets a column as the sort key.
  ''' </summary>
  <Extension()> _
  Public Function SortKey(ByVal objListView As Forms.ListView) As Integer
    Dim objDefinitions As ListViewDefinitions = ListViewDefinitions.GetListViewDefinitions(objListView)
    Return objDefinitions.SortKey
  End Function
  ''' <summary>
  ''' Applies the sort settings to the list view.
  ''' </summary>
  Private Sub UpdateSorting(ByVal objListView As Forms.ListView)
    Dim objDefinitions As ListViewDefinitions = ListViewDefinitions.GetListViewDefinitions(objListView)
    ' When Sorted is False nothing is reset: the existing ListViewItemSorter and the current item
    ' order remain.
    If objDefinitions.Sorted Then
      ' A new sorter is made per call. Sort() runs only after both SortColumn and Order are set.
      Dim objListViewSorter As New ListViewColumnSorter
      objListView.ListViewItemSorter = objListViewSorter
      objListViewSorter.SortColumn = objDefinitions.SortKey
      objListViewSorter.Order = If(objDefinitions.SortOrder = Forms.SortOrder.None, Forms.SortOrder.Ascending, objDefinitions.SortOrder)
      objListView.Sort()
    End If
  End Sub

End Module
End Namespace
