Imports Csla
Imports velvatix.Helper

Namespace PI
''' <summary>
''' A movement imported from a table (a file run through an import template): one movement (M)
''' whose movement type, reference, date and period come from the first row and whose lines are
''' the rows. Columns are matched to the movement's and the lines' properties by name; a column
''' that names none is passed over. It is posted or held as a whole.
''' </summary>
<Serializable()> _
Public Class MI
    Inherits BusinessBase(Of MI)

    Private _m As M

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>The table of rows to import, a DataTable.</summary>
    Public Shared Function Import(ByVal source As Object) As MI
        Dim table As DataTable = TryCast(source, DataTable)
        If table Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("A movement is imported from a table"))
        Dim result As New MI
        result._m = M.NewM()
        For Each row As DataRow In table.Rows
            Dim values As New Hashtable(StringComparer.OrdinalIgnoreCase)
            For Each column As DataColumn In table.Columns
                values(column.ColumnName) = row(column)
            Next
            If row Is table.Rows(0) Then Csla.Data.DataMapper.Map(values, result._m, True)
            Dim line As MLine = result._m.Mlines.AddNew()
            Csla.Data.DataMapper.Map(values, line, True)
        Next
        Return result
    End Function

    ''' <summary>The number of lines imported.</summary>
    Public ReadOnly Property Count() As Integer
        Get
            Return _m.Mlines.Count
        End Get
    End Property

    Public Overrides ReadOnly Property IsValid() As Boolean
        Get
            Return _m.IsValid
        End Get
    End Property

    ''' <summary>
    ''' Posts the movement (M.Post) and returns it, its batch number set. With checkQuantity no
    ''' line may take more stock than there is, even while balances are not locked.
    ''' </summary>
    Public Function Post(ByVal checkQuantity As Boolean) As M
        Dim msg As String = String.Empty
        If checkQuantity AndAlso Not _m.IsQuantityValid(msg) Then ExceptionThower.BusinessRuleStop(msg)
        _m.Post()
        Return _m
    End Function

    ''' <summary>Holds the movement (M.Hold) and returns it, its batch number set.</summary>
    Public Function Hold() As M
        _m.Hold()
        Return _m
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _m.ToString
    End Function
End Class
End Namespace
