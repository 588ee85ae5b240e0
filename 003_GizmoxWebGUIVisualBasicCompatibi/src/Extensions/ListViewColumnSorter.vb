Imports Gizmox.WebGUI.Forms

Namespace Extensions
''' <summary>
''' Orders ListViewItems by the text of one subitem, ignoring case. Order sets the direction, and
''' with SortOrder.None every pair compares equal, so the comparer imposes no order.
''' </summary>
Public Class ListViewColumnSorter : Implements IComparer

    ' Specifies the column to be sorted 
    Private ColumnToSort As Integer
    ' Specifies the order in which to sort (i.e. 'Ascending'). 
    Private OrderOfSort As SortOrder
    ' Case insensitive comparer object 
    Private ObjectCompare As CaseInsensitiveComparer

    ''' <summary> 
    ''' Initializes the column sorter. 
    ''' </summary> 
    Public Sub New()
        ' Initialize the column to '0'. 
        ColumnToSort = 0

        ' Initialize the sort order to 'none'. 
        OrderOfSort = Forms.SortOrder.None

        ' Initialize the CaseInsensitiveComparer object. 
        ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    ''' <summary> 
    ''' This method is inherited from the IComparer interface.  It compares the two objects passed using a case insensitive comparison. 
    ''' </summary> 
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
               Implements System.Collections.IComparer.Compare

        Dim IntReturnValue As Integer

        ' Cast the objects to be compared to ListViewItem objects. 
        Dim ListViewItemX As ListViewItem = CType(x, ListViewItem)
        ' CType fails if the sorted objects are not ListViewItems. ColumnToSort must be a valid
        ' subitem index on every item being compared.
        Dim ListViewItemY As ListViewItem = CType(y, ListViewItem)

        ' Compare the items. 
        IntReturnValue = ObjectCompare.Compare(ListViewItemX.SubItems(ColumnToSort).Text, ListViewItemY.SubItems(ColumnToSort).Text)

        ' Determine the sort order. 
        If (OrderOfSort = Forms.SortOrder.Ascending) Then
            ' Return the result of the compare function. 
            Return IntReturnValue
        ElseIf (OrderOfSort = Forms.SortOrder.Descending) Then
            ' Invert the value returned by Compare.
            Return -IntReturnValue
        Else
            ' Return '0' to indicate that the items are equal. 
            Return 0
        End If

    End Function

    ''' <summary> 
    ''' Property accessor for the ColumnToSort property, which designates the column when sorting. 
    ''' </summary> 
    Public Property SortColumn() As Integer
        Set(ByVal Value As Integer)
            ' No range check here, so a column past an item's subitems only fails once Compare
            ' runs.
            ColumnToSort = Value
        End Set

        Get
            Return ColumnToSort
        End Get
    End Property

    ''' <summary> 
    ''' Property accessor for the OrderOfSort property, which designates the order in which to sort. 
    ''' 
    ''' </summary> 
    Public Property Order() As SortOrder
        Set(ByVal Value As SortOrder)
            ' Takes effect on the next sort; items already in place are not reordered by this
            ' setter.
            OrderOfSort = Value
        End Set

        Get
            Return OrderOfSort
        End Get

    End Property

End Class

End Namespace
