Namespace Mail

''' <summary>
''' One recipient of a mailing: its key (the value of the definition's key column), the address the
''' mail goes to, the values its message takes (the parameters, its first row's columns, P1..P20)
''' and its rows of the source data.
''' </summary>
<Serializable()> _
Public Class Receipient

    Private ReadOnly _key As String
    Private ReadOnly _email As String
    Private ReadOnly _values As Dictionary(Of String, String)
    Private ReadOnly _rows As DataTable

    Public ReadOnly Property Key() As String
        Get
            Return _key
        End Get
    End Property

    Public ReadOnly Property Email() As String
        Get
            Return _email
        End Get
    End Property

    Public ReadOnly Property Values() As Dictionary(Of String, String)
        Get
            Return _values
        End Get
    End Property

    Public ReadOnly Property Rows() As DataTable
        Get
            Return _rows
        End Get
    End Property

    Friend Sub New(ByVal pKey As String, ByVal pEmail As String, ByVal pValues As Dictionary(Of String, String), ByVal pRows As DataTable)
        _key = pKey
        _email = pEmail
        _values = pValues
        _rows = pRows
    End Sub

    ''' <summary>
    ''' A recipient with no source rows, from a definition's dictionary (MCDInfo.GetDictionary): its
    ''' "receipient" entry is the address, its "key" entry the key (else the address).
    ''' </summary>
    Public Shared Function NewReceipient(ByVal pValues As Dictionary(Of String, String)) As Receipient
        Dim values As New Dictionary(Of String, String)(pValues, StringComparer.OrdinalIgnoreCase)
        Dim email As String = If(values.ContainsKey("receipient"), values("receipient"), String.Empty)
        Return New Receipient(If(values.ContainsKey("key"), values("key"), email), email, values, New DataTable)
    End Function

    Public Overrides Function ToString() As String
        Return String.Format("{0} <{1}>", _key, _email)
    End Function

End Class

''' <summary>The recipients of a mailing, as its screens list them.</summary>
<Serializable()> _
Public Class MaillingList
    Inherits List(Of Receipient)
    Implements IQueryWorkSheet

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "Mail"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "MCR"
    End Function

    ''' <summary>The run screen previews a recipient's mail and runs the mailing for those checked.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Preview", "Run"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(MCD).ToString
    End Function

    ''' <summary>The list is read-only: nothing to post.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    ''' <summary>The list locks nothing.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

#End Region

End Class

End Namespace
