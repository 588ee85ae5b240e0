' Gives the framework combo VB6-style AddItem, ItemData and NewIndex members by pairing each
' change to Items with a matching change to the ComboBoxDefinitions in the combo's SystemTag. Item
' data is kept by position, so items added to Items directly leave the two out of step.
Imports System.Runtime.CompilerServices

Namespace Extensions
Public Module ComboBoxExtension
    <Extension()>
    Public Function AddItem(ByVal objComboBox As Gizmox.WebGUI.Forms.ComboBox, ByVal objItem As Object) As Integer
        Dim objComboBoxDefinitions As ComboBoxDefinitions = ComboBoxDefinitions.GetComboBoxDefinitions(objComboBox)
        objComboBoxDefinitions.Item(objItem) = 0
        Return objComboBox.Items.Add(objItem)
    End Function

    <Extension()>
    Public Sub AddItem(ByVal objComboBox As Gizmox.WebGUI.Forms.ComboBox, ByVal objItem As Object, ByVal intIndex As Integer)
        Dim objComboBoxDefinitions As ComboBoxDefinitions = ComboBoxDefinitions.GetComboBoxDefinitions(objComboBox)
        objComboBoxDefinitions.Item(objItem) = 0
        objComboBox.Items.Insert(intIndex, objItem)
        ' A sorted store already orders by key, so no shifting is done and NewIndex keeps the
        ' sorted position.
        If Not objComboBox.Sorted Then
            ' The store appends the new entry, so the values from intIndex on move up one place.
            For intPosition As Integer = objComboBoxDefinitions.Length - 1 To intIndex + 1 Step -1
                objComboBoxDefinitions(intPosition) = objComboBoxDefinitions(intPosition - 1)
            Next
            ' Example: values 5,7,9 with an insert at 1 become 5,7,9,0 after the append, 5,7,7,9
            ' after the loop and 5,0,7,9 here; only values move, keys stay put.
            objComboBoxDefinitions(intIndex) = 0
            objComboBoxDefinitions.mintIndex = intIndex
        End If
    End Sub

    <Extension()>
    Public Function ItemData(ByVal objComboBox As Gizmox.WebGUI.Forms.ComboBox, ByVal index As Integer) As Integer
        Dim objComboBoxDefinitions As ComboBoxDefinitions = ComboBoxDefinitions.GetComboBoxDefinitions(objComboBox)
        ' The stored value must be a boxed Integer or the DirectCast throws.
        Return DirectCast(objComboBoxDefinitions.Item(index), Integer)
    End Function

    <Extension()>
    Public Sub ItemData(ByVal objComboBox As Gizmox.WebGUI.Forms.ComboBox, ByVal index As Integer, ByVal value As Integer)
        Dim objComboBoxDefinitions As ComboBoxDefinitions = ComboBoxDefinitions.GetComboBoxDefinitions(objComboBox)
        objComboBoxDefinitions.Item(index) = value
    End Sub

    <Extension()>
    Public Sub ItemData(ByVal objComboBox As Gizmox.WebGUI.Forms.ComboBox, ByVal arrValues() As Integer)
        Dim objComboBoxDefinitions As ComboBoxDefinitions = ComboBoxDefinitions.GetComboBoxDefinitions(objComboBox)
        ' The store is emptied first because AddRange adds keys 0 to n-1 and would throw on keys
        ' already present.
        objComboBoxDefinitions.Clear()
        objComboBoxDefinitions.AddRange(arrValues)
    End Sub

    <Extension()>
    Public Sub SetAddValue(ByVal objComboBox As Gizmox.WebGUI.Forms.ComboBox, ByVal intIndex As Integer, ByVal objValue As Object)
        ' An index at or past the end appends at the end rather than at that index; item data is
        ' not touched.
        If objComboBox.Items.Count <= intIndex Then
            objComboBox.Items.Add(objValue)
        Else
            objComboBox.Items.Item(intIndex) = objValue
        End If
    End Sub

    <Extension()>
    Public Function GetNewIndex(ByVal objComboBox As Gizmox.WebGUI.Forms.ComboBox) As Integer
        Dim objComboBoxDefinitions As ComboBoxDefinitions = ComboBoxDefinitions.GetComboBoxDefinitions(objComboBox)
        Return objComboBoxDefinitions.NewIndex
    End Function
End Module
End Namespace
