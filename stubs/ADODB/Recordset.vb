' Stand-in for ADODB (Microsoft ActiveX Data Objects, a COM library; there is no COM here): a
' recordset of fields and rows kept in a DataTable, with a current record that MoveFirst and
' MoveNext step through, EOF past the last record, and Bookmark to return to a record.
' Fields.Append and AddNew build a recordset in memory, as a program does for a disconnected one.

Namespace ADODB

    ''' <summary>The recordset interface: what a program reads and moves through.</summary>
    Public Interface _Recordset
        ReadOnly Property Fields As Fields
        ReadOnly Property RecordCount As Integer
        Property Bookmark As Object
        ReadOnly Property EOF As Boolean
        Sub MoveFirst()
        Sub MoveNext()
    End Interface

    Public Class Recordset
        Implements _Recordset
        Private ReadOnly mobjTable As New DataTable()
        Private ReadOnly mobjFields As Fields
        Private mintPosition As Integer

        Public Sub New()
            mobjFields = New Fields(Me)
        End Sub

        Friend ReadOnly Property Table As DataTable
            Get
                Return mobjTable
            End Get
        End Property

        ''' <summary>The row of the current record.</summary>
        Friend ReadOnly Property CurrentRow As DataRow
            Get
                If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
                Return mobjTable.Rows(mintPosition)
            End Get
        End Property

        Public ReadOnly Property Fields As Fields Implements _Recordset.Fields
            Get
                Return mobjFields
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer Implements _Recordset.RecordCount
            Get
                Return mobjTable.Rows.Count
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean Implements _Recordset.EOF
            Get
                Return mintPosition >= mobjTable.Rows.Count
            End Get
        End Property

        ''' <summary>Marks the current record; setting it makes that record current again.</summary>
        Public Property Bookmark As Object Implements _Recordset.Bookmark
            Get
                Return CurrentRow
            End Get
            Set(value As Object)
                Dim intPosition = mobjTable.Rows.IndexOf(TryCast(value, DataRow))
                If intPosition < 0 Then Throw New ArgumentException("The bookmark is not a record of this recordset.", "Bookmark")
                mintPosition = intPosition
            End Set
        End Property

        Public Sub MoveFirst() Implements _Recordset.MoveFirst
            mintPosition = 0
        End Sub

        Public Sub MoveNext() Implements _Recordset.MoveNext
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            mintPosition += 1
        End Sub

        ''' <summary>Adds a record and makes it current; the fields named are given the values.</summary>
        Public Sub AddNew(Optional FieldList As Object = Nothing, Optional Values As Object = Nothing)
            Dim objRow = mobjTable.NewRow()
            If FieldList IsNot Nothing Then
                Dim arrNames = If(TryCast(FieldList, Object()), New Object() {FieldList})
                Dim arrValues = If(TryCast(Values, Object()), New Object() {Values})
                For i = 0 To arrNames.Length - 1
                    objRow(CStr(arrNames(i))) = If(arrValues(i), DBNull.Value)
                Next
            End If
            mobjTable.Rows.Add(objRow)
            mintPosition = mobjTable.Rows.Count - 1
        End Sub
    End Class

    Public Class Fields
        Implements IEnumerable
        Private ReadOnly mobjRecordset As Recordset

        Friend Sub New(objRecordset As Recordset)
            mobjRecordset = objRecordset
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mobjRecordset.Table.Columns.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Dim objColumn = If(TypeOf Index Is String, mobjRecordset.Table.Columns(CStr(Index)), mobjRecordset.Table.Columns(CInt(Index)))
                If objColumn Is Nothing Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                Return New Field(mobjRecordset, objColumn)
            End Get
        End Property

        ''' <summary>Adds a field to a recordset that has no records yet.</summary>
        Public Sub Append(Name As String, Optional Type As Type = Nothing)
            mobjRecordset.Table.Columns.Add(Name, If(Type, GetType(Object)))
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(0, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
    End Class

    Public Class Field
        Private ReadOnly mobjRecordset As Recordset
        Private ReadOnly mobjColumn As DataColumn

        Friend Sub New(objRecordset As Recordset, objColumn As DataColumn)
            mobjRecordset = objRecordset
            mobjColumn = objColumn
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return mobjColumn.ColumnName
            End Get
        End Property

        ''' <summary>The field's value in the current record.</summary>
        Public Property Value As Object
            Get
                Return mobjRecordset.CurrentRow(mobjColumn)
            End Get
            Set(value As Object)
                mobjRecordset.CurrentRow(mobjColumn) = If(value, DBNull.Value)
            End Set
        End Property
    End Class

End Namespace

Namespace msdatasrc

    ''' <summary>An OLE DB data source that bound controls read their data members from.</summary>
    Public Interface DataSource
    End Interface

End Namespace
