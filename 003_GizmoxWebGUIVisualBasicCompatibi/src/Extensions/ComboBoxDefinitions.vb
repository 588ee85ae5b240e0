' Keeps a VB6-style item-data value for each combo item in the combo's SystemTag.
' GetComboBoxDefinitions fetches the instance and ties it to that combo. Values are added by item
' key, read and written by position, and the position of the last add is kept for NewIndex. Every
' member that touches the stores reads the combo's Sorted flag at call time, so entries added
' under one setting are not visible after the flag changes.
Namespace Extensions
''' <summary>
''' Per-combo item-data state kept in the combo's SystemTag. Unsorted combos use a Dictionary and
''' sorted ones a SortedList, chosen by the Sorted flag of the combo whose SystemTag holds the
''' instance.
''' </summary>
Public Class ComboBoxDefinitions
    Inherits ControlDefinitions

    ''' <summary>
    ''' Position of the entry added last by the item-keyed setter; the combo extension also
    ''' overwrites it after inserting at a given position.
    ''' </summary>
    Friend mintIndex As Integer
    ''' <summary>
    ''' Per instance: every Sorted check reads the combo whose SystemTag holds this instance.
    ''' </summary>
    Private mobjComboBox As Object

    ''' <summary>
    ''' Reuses the instance already in SystemTag or creates and stores one, so each combo has a
    ''' single store. A SystemTag holding anything else, including a plain ControlDefinitions, makes
    ''' the DirectCast throw.
    ''' </summary>
    Public Shared Function GetComboBoxDefinitions(ByVal objComboBox As Gizmox.WebGUI.Forms.ComboBox) As ComboBoxDefinitions
        Dim objControlDefinitions As ComboBoxDefinitions

        If objComboBox.SystemTag Is Nothing Then
            objControlDefinitions = New ComboBoxDefinitions
            objComboBox.SystemTag = objControlDefinitions
        Else
            objControlDefinitions = DirectCast(objComboBox.SystemTag, ComboBoxDefinitions)
        End If
        objControlDefinitions.mobjComboBox = objComboBox
        Return objControlDefinitions
    End Function

    Friend Sub Clear()
        If CType(mobjComboBox, Gizmox.WebGUI.Forms.ComboBox).Sorted Then
            mobjSortedItemData.Clear()
        Else
            mobjItemData.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Position means the store's enumeration order: the key that ElementAt finds is looked up
    ''' again to read or write its value. A position at or beyond the count makes ElementAt throw.
    ''' </summary>
    Default Public Property Item(ByVal intIndex As Integer) As Object
        Get
            If CType(mobjComboBox, Gizmox.WebGUI.Forms.ComboBox).Sorted Then
                Return mobjSortedItemData.Item(mobjSortedItemData.ElementAt(intIndex).Key)
            Else
                Return mobjItemData.Item(mobjItemData.ElementAt(intIndex).Key)
            End If
        End Get
        Set(ByVal value As Object)
            If CType(mobjComboBox, Gizmox.WebGUI.Forms.ComboBox).Sorted Then
                mobjSortedItemData.Item(mobjSortedItemData.ElementAt(intIndex).Key) = value
            Else
                mobjItemData.Item(mobjItemData.ElementAt(intIndex).Key) = value
            End If
        End Set
    End Property

    Public ReadOnly Property NewIndex() As Integer
        Get
            Return mintIndex
        End Get
    End Property

    ''' <summary>
    ''' Adds one entry keyed by the item and never replaces one. A duplicate key gets the current
    ''' count appended, e.g. a second "Red" in a store of 3 becomes "Red3", and Add throws if that
    ''' key exists too. In a sorted store NewIndex is the key's sort position, e.g. "Banana" added
    ''' to "Apple","Cherry" gives 1.
    ''' </summary>
    Default Public WriteOnly Property Item(ByVal objItem As Object) As Object
        Set(ByVal value As Object)
            If CType(mobjComboBox, Gizmox.WebGUI.Forms.ComboBox).Sorted Then
                If mobjSortedItemData.ContainsKey(objItem) Then
                    objItem = objItem & mobjSortedItemData.Count.ToString
                    mobjSortedItemData.Add(objItem, value)
                Else
                    mobjSortedItemData.Add(objItem, value)
                End If
                mintIndex = (mobjSortedItemData.IndexOfKey(objItem))
            Else
                If mobjItemData.ContainsKey(objItem) Then
                    mobjItemData.Add(objItem & mobjItemData.Count.ToString, value)
                Else
                    mobjItemData.Add(objItem, value)
                End If
                mintIndex = mobjItemData.Count - 1
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fills the store of the combo's Sorted flag with keys 0 to n-1. Nothing adds no entries.
    ''' </summary>
    Friend Sub AddRange(ByVal arrValues() As Integer)

        If Not arrValues Is Nothing Then
            For i As Integer = 0 To arrValues.Length - 1
                If CType(mobjComboBox, Gizmox.WebGUI.Forms.ComboBox).Sorted Then
                    mobjSortedItemData.Add(i, arrValues(i))
                Else
                    mobjItemData.Add(i, arrValues(i))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Both stores exist from construction; each call uses only the one its Sorted check selects.
    ''' </summary>
    Private mobjItemData As New Dictionary(Of Object, Object)
    Private mobjSortedItemData As New SortedList(Of Object, Object)


    Public ReadOnly Property Length() As Integer
        Get
            If CType(mobjComboBox, Gizmox.WebGUI.Forms.ComboBox).Sorted Then
                Return mobjSortedItemData.Count
            Else
                Return mobjItemData.Count
            End If
        End Get
    End Property
End Class
End Namespace
