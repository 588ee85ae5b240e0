Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace DM
''' <summary>
''' A link of a stored document (DocId) to the reference of a record (Reference, e.g. JE#1024),
''' of a kind of record (TransType); numbered (Id) when first saved.
''' </summary>
<Serializable()> _
Public Class DOL
    Inherits BusinessBase(Of DOL)

    Private _DTB As String = String.Empty
    Private _id As Integer
    Private _docId As Integer
    Private _linkedBy As String = String.Empty

    <System.ComponentModel.DataObjectField(True, True)> _
    Public ReadOnly Property Id() As Integer
        Get
            Return _id
        End Get
    End Property

    Public Property DocId() As Integer
        Get
            Return _docId
        End Get
        Set(ByVal value As Integer)
            CanWriteProperty("DocId", True)
            If _docId <> value Then
                _docId = value
                PropertyHasChanged("DocId")
            End If
        End Set
    End Property

    Private _reference As String = String.Empty
    Public Property Reference() As String
        Get
            Return _reference
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Reference", True)
            If value Is Nothing Then value = String.Empty
            If Not _reference.Equals(value) Then
                _reference = value
                PropertyHasChanged("Reference")
            End If
        End Set
    End Property

    Private _transType As String = String.Empty
    Public Property TransType() As String
        Get
            Return _transType
        End Get
        Set(ByVal value As String)
            CanWriteProperty("TransType", True)
            If value Is Nothing Then value = String.Empty
            If Not _transType.Equals(value) Then
                _transType = value
                PropertyHasChanged("TransType")
            End If
        End Set
    End Property

    ''' <summary>The user who made the link, when it was made for one.</summary>
    Public ReadOnly Property LinkedBy() As String
        Get
            Return _linkedBy
        End Get
    End Property

    ''' <summary>The file of the linked document; empty when the document is not stored.</summary>
    Public ReadOnly Property GetDocURL() As String
        Get
            Dim info As DOCInfo = DOCInfoList.GetDOCInfoList().FirstOrDefault(Function(d) d.Id = _docId)
            Return If(info Is Nothing, String.Empty, info.Url)
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _id
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Reference")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Reference", 250))
        ValidationRules.AddRule(AddressOf HasDocument, "DocId")
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>A link needs the number of a document.</summary>
    Private Shared Function HasDocument(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        If CType(target, DOL)._docId > 0 Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("{0} required"), "DocId")
        Return False
    End Function

#Region " Factory Methods "

    Private Sub New()
        _DTB = velvatixContext.CurrentBECode
    End Sub

    ''' <summary>A new link; pByCurrentUser records the current user as the one who made it.</summary>
    Public Shared Function NewDOL(ByVal pByCurrentUser As Boolean) As DOL
        Dim item As DOL = DataPortal.Create(Of DOL)(New Criteria(0))
        If pByCurrentUser Then item._linkedBy = velvatixContext.CurrentUserCode
        Return item
    End Function

    ''' <summary>Whether the document is linked to the reference.</summary>
    Public Shared Function Exists(ByVal pDocId As Integer, ByVal pReference As String) As Boolean
        Return DOLInfoList.GetDOLInfoList().Any(Function(l) l.DocId = pDocId AndAlso l.Reference = If(pReference, String.Empty).Trim)
    End Function

    ''' <summary>Deletes the links of the numbers; returns how many were deleted.</summary>
    Public Shared Function DeleteRange(ByVal ids As IEnumerable(Of Integer)) As Integer
        Dim count As Integer = 0
        Using cn As ConnectionManager = ConnectionManager.GetManager
            For Each id As Integer In ids
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "DELETE FROM velvatix_DOL WHERE DTB = @DTB AND DOL_ID = @DOL_ID"
                    cm.Parameters.AddWithValue("@DTB", velvatixContext.CurrentBECode)
                    cm.Parameters.AddWithValue("@DOL_ID", id)
                    count += cm.ExecuteNonQuery()
                End Using
            Next
        End Using
        DOLInfoList.InvalidateCache()
        Return count
    End Function

    Public Overrides Function Save() As DOL
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("DOL")))
        ApplyEdit()
        Save = MyBase.Save()
        DOLInfoList.InvalidateCache()
    End Function

    Friend Shared Function GetDOL(ByVal dr As SafeDataReader) As DOL
        Dim item As New DOL
        item._DTB = dr.GetString("DTB").TrimEnd()
        item._id = dr.GetInt32("DOL_ID")
        item._docId = dr.GetInt32("DOC_ID")
        item._reference = dr.GetString("REFERENCE").TrimEnd()
        item._transType = dr.GetString("TRANS_TYPE").TrimEnd()
        item._linkedBy = dr.GetString("LINKED_BY").TrimEnd()
        item.MarkOld()
        Return item
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public ReadOnly Id As Integer
        Public Sub New(ByVal pId As Integer)
            Id = pId
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_DOL_InsertUpdate"
                cm.Parameters.AddWithValue("@DOL_ID", _id).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@DOC_ID", _docId)
                cm.Parameters.AddWithValue("@REFERENCE", _reference.Trim())
                cm.Parameters.AddWithValue("@TRANS_TYPE", _transType.Trim())
                cm.Parameters.AddWithValue("@LINKED_BY", _linkedBy)
                cm.Parameters.AddWithValue("@LINKED_DATE", Today.ToString("yyyyMMdd"))
                cm.ExecuteNonQuery()
                _id = CInt(cm.Parameters("@DOL_ID").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

#End Region

End Class

''' <summary>A document link as the cached list holds it.</summary>
<Serializable()> _
Public Class DOLInfo
    Inherits ReadOnlyBase(Of DOLInfo)

    Private _id As Integer
    Private _docId As Integer
    Private _reference As String = String.Empty

    Public ReadOnly Property Id() As Integer
        Get
            Return _id
        End Get
    End Property

    Public ReadOnly Property DocId() As Integer
        Get
            Return _docId
        End Get
    End Property

    Public ReadOnly Property Reference() As String
        Get
            Return _reference
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _id
    End Function

    Friend Sub New(ByVal dr As SafeDataReader)
        _id = dr.GetInt32("DOL_ID")
        _docId = dr.GetInt32("DOC_ID")
        _reference = dr.GetString("REFERENCE").TrimEnd()
    End Sub
End Class

''' <summary>The document links of the current entity, cached until a link is saved or deleted.</summary>
<Serializable()> _
Public Class DOLInfoList
    Inherits ReadOnlyListBase(Of DOLInfoList, DOLInfo)

    Private Shared _list As DOLInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetDOLInfoList() As DOLInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of DOLInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_DOL WHERE DTB = @DTB ORDER BY DOL_ID"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(New DOLInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub
End Class

''' <summary>The document links a screen lists.</summary>
<Serializable()> _
Public Class DOLs
    Inherits ReadOnlyListBase(Of DOLs, DOL)
    Implements IQueryWorkSheet

    Private Sub New()
    End Sub

    Public Shared Function NewDOLs() As DOLs
        Return New DOLs
    End Function

    ''' <summary>
    ''' The links the screen's query selects, run as it is written over velvatix_DOL; where the
    ''' text names them, @DTB is the current entity and @REFERENCE the reference given.
    ''' </summary>
    Public Shared Function GetDOLs(ByVal sqlText As String, Optional ByVal reference As String = Nothing) As DOLs
        Dim list As New DOLs
        list.IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = sqlText
                If sqlText.Contains("@DTB") Then cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                If sqlText.Contains("@REFERENCE") Then cm.Parameters.AddWithValue("@REFERENCE", If(reference, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        list.Add(DOL.GetDOL(dr))
                    End While
                End Using
            End Using
        End Using
        list.IsReadOnly = True
        Return list
    End Function

    ''' <summary>How many links the reference has.</summary>
    Public Shared Function GetNumberOfDOLs_ByReference(ByVal reference As String) As Integer
        Return DOLInfoList.GetDOLInfoList().Where(Function(l) l.Reference = If(reference, String.Empty).Trim).Count()
    End Function

    ''' <summary>
    ''' Deletes the links that repeat an earlier one (same document and reference); removed gets
    ''' their references, one a line, or NoDub when there was none.
    ''' </summary>
    Public Shared Sub ClearDuplicatedLink(ByRef removed As String)
        Dim repeated = (From l In DOLInfoList.GetDOLInfoList() Group By l.DocId, l.Reference Into links = Group Where links.Count > 1).ToList
        If repeated.Count = 0 Then
            removed = "NoDub"
            Exit Sub
        End If
        DOL.DeleteRange(repeated.SelectMany(Function(g) g.links.OrderBy(Function(l) l.Id).Skip(1).Select(Function(l) l.Id)).ToList)
        removed = String.Join(Environment.NewLine, repeated.Select(Function(g) g.Reference).Distinct)
    End Sub

#Region " IQueryWorkSheet "

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(DOL).ToString
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Upload", "Delete", "Seperator", "Document", "AddKeyWord", "Seperator", "Refresh", "ClearDown"}
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function

    ''' <summary>The references the links are listed for.</summary>
    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Join(", ", (From l In Me Select l.Reference).Distinct)
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "imgDocument"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "DOL_Browser"
    End Function

    ''' <summary>Links are not posted; none is.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    ''' <summary>Listing links takes no lock, so there is none to release.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

#End Region
End Class
End Namespace
