' Holds ItemData integers for a ListBox, keyed by item index, in an instance stored in the list
' box's SystemTag. GetListBoxDefinitions creates that instance on the first call, and
' ListBoxExtension reaches the data only through it.
Imports System.Collections.Generic
Imports System.Runtime.CompilerServices
Namespace Extensions
Public Class ListBoxDefinitions
  Inherits ControlDefinitions
  Implements System.Collections.IEnumerable
  ''' <summary>
  ''' The collection of ItemData(s)
  ''' </summary>
  Private mobjItemData As New Dictionary(Of Integer, Integer)
  Public Shared Function GetListBoxDefinitions(ByVal objListBox As Forms.ListBox) As ListBoxDefinitions
    Dim objDefinitions As ListBoxDefinitions
    If objListBox.SystemTag Is Nothing Then
      objDefinitions = New ListBoxDefinitions
      objListBox.SystemTag = objDefinitions
    Else
      ' The cast assumes that SystemTag holds nothing but this type; any other object stored there
      ' makes it throw.
      objDefinitions = CType(objListBox.SystemTag, ListBoxDefinitions)
    End If
    Return objDefinitions
  End Function
  ''' <summary>
  ''' Clears the ItemData array
  ''' </summary>
  Friend Sub Clear()
    mobjItemData.Clear()
  End Sub
  ''' <summary>
  ''' Adds ItemData array
  ''' </summary>
  Friend Sub AddRange(ByVal arrValues() As Integer)
    If Not arrValues Is Nothing Then
      For intIndex As Integer = 0 To arrValues.Length - 1
        ' Keys run from 0 to length-1, and Add throws on an existing key, so callers clear first.
        mobjItemData.Add(intIndex, arrValues(intIndex))
      Next
    End If
  End Sub
  ''' <summary>
  ''' Indexed collection of items.
  ''' </summary>
  Public Default Property ItemData(ByVal index As Integer) As Integer
    Get
      ' An index that was never set throws KeyNotFoundException rather than returning 0.
      Return mobjItemData(index)
    End Get
    Set(ByVal value As Integer)
      If mobjItemData.ContainsKey(index) Then
        mobjItemData(index) = value
      Else
        mobjItemData.Add(index, value)
      End If
    End Set
  End Property
  Public ReadOnly Property Length() As Integer
    Get
      ' Counts stored entries only; after setting indexes 0 and 5, this returns 2.
      Return mobjItemData.Count
    End Get
  End Property
  Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
    Throw New NotImplementedException
  End Function
End Class
End Namespace
