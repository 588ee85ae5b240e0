Imports ADODB
Imports System.Collections.Generic
Imports System.ComponentModel

''' <summary>
''' A read-only snapshot list; ITypedList gives binders one column per field, so rows need no public
''' properties.
''' </summary>
Public Class RSWrapper
    Inherits List(Of RSWrapperRecord)
    Implements ITypedList


    Private ReadOnly mobjProperties As PropertyDescriptorCollection


    ' NOTE: The ctor does not add records to the list. To add them use AddRecord(), which is private and only callable from the
    '       factory method GetWrapper().
    Private Sub New(ByVal objProperties As PropertyDescriptorCollection)
        Me.mobjProperties = objProperties
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Traverses recordset copying all relevant data to RSWrapper. Obviously closing Recordset or Connection
    ''' will NOT alter RSWrapper list in any way.
    ''' </summary>
    ''' <param name="objRecordset">Recordset to traverse</param>
    ''' -----------------------------------------------------------------------------
    Public Shared Function GetWrapper(ByVal objRecordset As Recordset) As RSWrapper

        ' A Nothing recordset gives Nothing back.
        If Not objRecordset Is Nothing Then

            Dim objPos As Object = Nothing
            Dim objRS As _Recordset = objRecordset
            Dim objFields As Fields = objRS.Fields
            Dim intFieldCount As Integer = objFields.Count
            Dim objProperties As List(Of PropertyDescriptor) = New List(Of PropertyDescriptor)
            Dim i As Integer
            For i = 0 To intFieldCount - 1
                ' Descriptor i reads slot i of each row's value array, so field order here must
                ' match the copy loop.
                objProperties.Add(New RSWrapperPropertyDescriptor(objFields(i), i))
            Next
            Dim objPropertyColl As PropertyDescriptorCollection = New PropertyDescriptorCollection(objProperties.ToArray)
            Dim objWrapper As RSWrapper = New RSWrapper(objPropertyColl)

            ' Record current position in recordset and get handle for faster navigation
            If objRS.RecordCount > 0 Then
                ' The bookmark is saved only when rows are reported and the cursor sits on a row,
                ' and restored below only if it was saved.
                If Not objRS.EOF Then objPos = objRS.Bookmark
                objRS.MoveFirst()
            End If

            ' An empty recordset is already at EOF, giving a list with no records.
            Do While Not objRS.EOF

                ' Copy values of current record into array
                Dim arrValues(intFieldCount - 1) As Object
                Dim j As Integer
                ' Each row gets its own array, so records never share storage.
                For j = 0 To intFieldCount - 1
                    arrValues(j) = objFields(j).Value
                Next

                ' Add array as new item in list
                objWrapper.AddRecord(arrValues)

                ' Next record
                objRS.MoveNext()
            Loop

            ' Reset recordset
            If objRS.RecordCount > 0 AndAlso objPos IsNot Nothing Then
                ' Puts the recordset back where the caller left it.
                objRS.Bookmark = objPos
            End If

            Return objWrapper

        End If

        Return Nothing
    End Function

    Private Sub AddRecord(ByVal arrValues As Object())
        Me.Add(New RSWrapperRecord(Me, arrValues))
    End Sub

    Friend Function GetItemProperties() As PropertyDescriptorCollection
        Return Me.mobjProperties
    End Function


    ''' <summary>
    ''' Returns Nothing for anything that is not an RSWrapperRecord.
    ''' </summary>
    Public Shared Function GetValue(ByVal objRecord As Object, ByVal strPropertyName As String) As Object
        Dim objRSWrapperRecord As RSWrapperRecord = TryCast(objRecord, RSWrapperRecord)
        If Not objRSWrapperRecord Is Nothing Then
            Return objRSWrapperRecord.GetValue(strPropertyName)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' listAccessors is ignored, so every request gets the same descriptors and no child lists.
    ''' </summary>
    Private Function GetItemProperties1(ByVal listAccessors() As PropertyDescriptor) As PropertyDescriptorCollection Implements System.ComponentModel.ITypedList.GetItemProperties
        Return Me.GetItemProperties()
    End Function

    Private Function GetListName(ByVal arListAccessors() As PropertyDescriptor) As String Implements System.ComponentModel.ITypedList.GetListName
        ' Fixed name, whatever accessors are passed.
        Return "RSWrapper"
    End Function

End Class

Friend Class RSWrapperPropertyDescriptor
    Inherits PropertyDescriptor

    Private ReadOnly mobjPropertyType As Type
    Private ReadOnly mintIndex As Integer

    Public Sub New(ByVal objField As Field, ByVal intIndex As Integer)
        MyClass.New(objField.Name, RSWrapperPropertyDescriptor.GetFieldType(objField), intIndex)
    End Sub

    Private Shared Function GetFieldType(ByVal objField As Field) As Type
        ' Ignores the field, so every column is exposed as Object.
        Return GetType(Object)
    End Function

    Private Sub New(ByVal strName As String, ByVal objPropertyType As Type, ByVal intIndex As Integer)
        ' NOTE: base ctor takes a name and an array of attributes
        MyBase.New(strName, New Attribute() {})
        Me.mobjPropertyType = objPropertyType
        mintIndex = intIndex
    End Sub

    Public ReadOnly Property Index() As Integer
        Get
            Return mintIndex
        End Get
    End Property

    Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property ComponentType() As System.Type
        Get
            Return GetType(RSWrapperRecord)
        End Get
    End Property

    Public Overrides Function GetValue(ByVal component As Object) As Object
        ' Any component other than an RSWrapperRecord yields Nothing.
        Dim objRecord As RSWrapperRecord = TryCast(component, RSWrapperRecord)
        If objRecord IsNot Nothing Then
            Return objRecord.GetValue(Me)
        End If
        Return Nothing
    End Function

    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            ' Binders see every column as read-only.
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property PropertyType() As System.Type
        Get
            Return Me.mobjPropertyType
        End Get
    End Property

    Public Overrides Sub ResetValue(ByVal component As Object)
    End Sub

    Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
        Dim objRecord As RSWrapperRecord = TryCast(component, RSWrapperRecord)
        ' Calls on anything but an RSWrapperRecord are ignored.
        If objRecord IsNot Nothing Then
            objRecord.SetValue(Me, value)
        End If
    End Sub

    Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
        Return False
    End Function
End Class
