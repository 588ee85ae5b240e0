Imports System.Data.SqlClient
Imports System.IO
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace DM
''' <summary>
''' A stored document of the current entity: the file at Url, numbered (Id) when first saved,
''' found again by its keywords. Links (DOL) tie it to the references of records.
''' </summary>
<Serializable()> _
Public Class DOC
    Inherits BusinessBase(Of DOC)

    Private _DTB As String = String.Empty
    Private _id As Integer

    <System.ComponentModel.DataObjectField(True, True)> _
    Public ReadOnly Property Id() As Integer
        Get
            Return _id
        End Get
    End Property

    Private _url As String = String.Empty
    Public Property Url() As String
        Get
            Return _url
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Url", True)
            If value Is Nothing Then value = String.Empty
            If Not _url.Equals(value) Then
                _url = value
                PropertyHasChanged("Url")
            End If
        End Set
    End Property

    Private _keywords As String = String.Empty
    Public Property Keywords() As String
        Get
            Return _keywords
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Keywords", True)
            If value Is Nothing Then value = String.Empty
            If Not _keywords.Equals(value) Then
                _keywords = value
                PropertyHasChanged("Keywords")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _id
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Url")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Url", 500))
        MyBase.AddBusinessRules()
    End Sub

#Region " Factory Methods "

    Private Sub New()
        _DTB = velvatixContext.CurrentBECode
    End Sub

    Public Shared Function NewDOC() As DOC
        Return DataPortal.Create(Of DOC)(New Criteria(0))
    End Function

    ''' <summary>A number that is not stored gives a new, empty document.</summary>
    Public Shared Function GetDOC(ByVal pId As Integer) As DOC
        Return DataPortal.Fetch(Of DOC)(New Criteria(pId))
    End Function

    Public Overrides Function Save() As DOC
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("DOC")))
        ApplyEdit()
        Save = MyBase.Save()
        DOCInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' Stores a file in the storage folder (DMD) and returns the number of its document. A stored
    ''' file of the same name is replaced, and its document kept, when overwrite is set; else the
    ''' file is stored under its name and the time. clearSource removes the file it came from.
    ''' </summary>
    Public Shared Function SubmitFile(ByVal fileName As String, ByVal overwrite As Boolean, ByVal clearSource As Boolean) As Integer
        Dim folder As String = DMD.GetDMDInfo().StorageLoc
        If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
        Dim target As String = Path.Combine(folder, Path.GetFileName(fileName))
        Dim item As DOC = Nothing
        If File.Exists(target) Then
            If overwrite Then
                Dim info As DOCInfo = DOCInfoList.GetDOCInfoList().FirstOrDefault(Function(d) String.Equals(d.Url, target, StringComparison.OrdinalIgnoreCase))
                If info IsNot Nothing Then item = GetDOC(info.Id)
            Else
                target = Path.Combine(folder, String.Format("{0}_{1:yyyyMMddHHmmssfff}{2}", Path.GetFileNameWithoutExtension(fileName), Now, Path.GetExtension(fileName)))
            End If
        End If
        File.Copy(fileName, target, True)
        If clearSource Then File.Delete(fileName)
        If item Is Nothing Then item = NewDOC()
        item.Url = target
        If item.IsDirty Then item = item.Save()
        Return item.Id
    End Function

    ''' <summary>
    ''' Stores the files as the entity's settings say (DMD) and links each to every reference of
    ''' the dictionary (its key the kind of record, its value the reference); returns the names
    ''' they are stored under.
    ''' </summary>
    Public Shared Function SubmitFile(ByVal references As Dictionary(Of String, String), ByVal fileNames As List(Of String)) As List(Of String)
        Dim settings As DMD = DMD.GetDMDInfo()
        Dim result As New List(Of String)
        For Each fileName As String In fileNames
            If Not File.Exists(fileName) Then Continue For
            Dim docId As Integer = SubmitFile(fileName, settings.Overwrite, settings.ClearSource)
            For Each pair As KeyValuePair(Of String, String) In references
                Dim reference As String = If(String.IsNullOrEmpty(pair.Value), pair.Key, pair.Value)
                If String.IsNullOrEmpty(reference) OrElse DOL.Exists(docId, reference) Then Continue For
                Dim link As DOL = DOL.NewDOL(True)
                link.DocId = docId
                link.Reference = reference
                link.TransType = pair.Key
                link.Save()
            Next
            result.Add(GetDOC(docId).Url)
        Next
        Return result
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

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_DOC WHERE DTB = @DTB AND DOC_ID = @DOC_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@DOC_ID", criteria.Id)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _id = dr.GetInt32("DOC_ID")
                        _url = dr.GetString("URL").TrimEnd()
                        _keywords = dr.GetString("KEYWORDS").TrimEnd()
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_DOC_InsertUpdate"
                cm.Parameters.AddWithValue("@DOC_ID", _id).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@URL", _url.Trim())
                cm.Parameters.AddWithValue("@KEYWORDS", _keywords.Trim())
                cm.Parameters.AddWithValue("@UPDATED", Today.ToString("yyyyMMdd"))
                cm.Parameters.AddWithValue("@UPDATED_BY", velvatixContext.CurrentUserCode)
                cm.ExecuteNonQuery()
                _id = CInt(cm.Parameters("@DOC_ID").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

#End Region

End Class

''' <summary>A stored document as the lists read it: its number, file and keywords.</summary>
<Serializable()> _
Public Class DOCInfo
    Inherits ReadOnlyBase(Of DOCInfo)

    Private _id As Integer
    Private _url As String = String.Empty
    Private _keywords As String = String.Empty

    Public ReadOnly Property Id() As Integer
        Get
            Return _id
        End Get
    End Property

    Public ReadOnly Property Url() As String
        Get
            Return _url
        End Get
    End Property

    Public ReadOnly Property Keywords() As String
        Get
            Return _keywords
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _id
    End Function

    Friend Sub New(ByVal dr As SafeDataReader)
        _id = dr.GetInt32("DOC_ID")
        _url = dr.GetString("URL").TrimEnd()
        _keywords = dr.GetString("KEYWORDS").TrimEnd()
    End Sub
End Class

''' <summary>The stored documents of the current entity, cached until one is saved.</summary>
<Serializable()> _
Public Class DOCInfoList
    Inherits ReadOnlyListBase(Of DOCInfoList, DOCInfo)

    Private Shared _list As DOCInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetDOCInfoList() As DOCInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of DOCInfoList)(New FilterCriteria())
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
                    cm.CommandText = "SELECT * FROM velvatix_DOC WHERE DTB = @DTB ORDER BY DOC_ID"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(New DOCInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub
End Class
End Namespace
