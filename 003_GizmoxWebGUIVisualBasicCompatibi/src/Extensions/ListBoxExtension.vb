' Extension methods for ListBox column layout, selection by index and per-item integer data. The
' ItemData overloads keep that data in ListBoxDefinitions rather than on the items themselves.
Imports System.Runtime.CompilerServices
Namespace Extensions
<Extension()> _
Public Module ListBoxExtension
  <Extension()> _
  Public Sub Columns(ByVal objListBox As Forms.ListBox, ByVal intValue As Integer)
    If intValue > 0 Then
      objListBox.MultiColumn = True
      ' Splits the current width evenly across the columns; for example, width 300 with 4 columns
      ' gives ColumnWidth 75. A value of zero or less switches multi-column mode off.
      Dim intColumnWidth As Integer = Math.Floor(objListBox.Width \ intValue)
      objListBox.ColumnWidth = intColumnWidth
    Else
      objListBox.MultiColumn = False
    End If
  End Sub

  <Extension()> _
  Public Function Columns(ByVal objListBox As Forms.ListBox) As Integer
    If objListBox.MultiColumn = True Then
      ' Derives the count back from the widths, so 300 \ 75 gives 4, but it changes if the control
      ' is later resized.
      Return objListBox.Width \ objListBox.ColumnWidth
    Else
      Return 0
    End If
  End Function
  <Extension()> _
  Public Function GetSelected(ByVal lstBox As Forms.ListBox, ByVal index As Integer) As Boolean
    ' Checks membership by item value through SelectedItems, so an out-of-range index throws from
    ' Items.
    If lstBox.SelectedItems.Contains(lstBox.Items(index)) Then
      Return True
    Else
      Return False
    End If
  End Function
  <Extension()> _
  Public Sub SetSelected(ByVal lstBox As Forms.ListBox, ByVal index As Integer, ByVal value As Boolean)
    If value Then
      lstBox.SelectedItems.Add(lstBox.Items(index))
    Else
      ' Deselecting an item that is not selected does nothing.
      If lstBox.SelectedItems.Contains(lstBox.Items(index)) Then
        lstBox.SelectedItems.Remove(lstBox.Items(index))
      End If
    End If
  End Sub

  <Extension()> _
  Public Function ItemData(ByVal objListBox As Forms.ListBox, ByVal index As Integer) As Integer
    Dim objDefinitions As ListBoxDefinitions = ListBoxDefinitions.GetListBoxDefinitions(objListBox)
    Return objDefinitions(index)
  End Function
  <Extension()> _
  Public Sub ItemData(ByVal objListBox As Forms.ListBox, ByVal index As Integer, ByVal value As Integer)
    Dim objDefinitions As ListBoxDefinitions = ListBoxDefinitions.GetListBoxDefinitions(objListBox)
    objDefinitions.ItemData(index) = value
  End Sub
  <Extension()> _
  Public Sub ItemData(ByVal objListBox As Forms.ListBox, ByVal arrValues() As Integer)
    Dim objDefinitions As ListBoxDefinitions = ListBoxDefinitions.GetListBoxDefinitions(objListBox)
    ' Clearing before AddRange restarts keys at 0 and avoids duplicate-key errors from Add.
    objDefinitions.Clear()
    objDefinitions.AddRange(arrValues)
  End Sub
  ''' <summary>
  ''' Indicates the index of the last item added to a ListBox control.
  ''' </summary>
  <Extension()> _
  Public Function GetNewIndex(ByVal objListBox As Forms.ListBox) As Integer
    ' Returns -1 for an empty list. It assumes the newest item was appended at the end.
    Return objListBox.Items.Count - 1
  End Function
End Module
End Namespace
