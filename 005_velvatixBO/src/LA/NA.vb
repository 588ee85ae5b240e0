Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A name and address: six address lines, contact, telephone, mail and web page.
''' </summary>
<Serializable()> _
Public Class NA
    Inherits Csla.BusinessBase(Of NA)

#Region " Business Properties "

    Private _DTB As String
    Private _addCode As String = String.Empty
    Private _lookup As String = String.Empty
    Private _address1 As String = String.Empty
    Private _address2 As String = String.Empty
    Private _address3 As String = String.Empty
    Private _address4 As String = String.Empty
    Private _address5 As String = String.Empty
    Private _address6 As String = String.Empty
    Private _contact As String = String.Empty
    Private _telephone As String = String.Empty
    Private _telex As String = String.Empty
    Private _eMail As String = String.Empty
    Private _webPage As String = String.Empty
    Private _comment1 As String = String.Empty
    Private _comment2 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property AddCode() As String
        Get
            Return _addCode
        End Get
    End Property

    Public Property Lookup() As String
        Get
            Return _lookup
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lookup.Equals(value) Then
                _lookup = value
                PropertyHasChanged("Lookup")
            End If
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return _address1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _address1.Equals(value) Then
                _address1 = value
                PropertyHasChanged("Address1")
            End If
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return _address2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _address2.Equals(value) Then
                _address2 = value
                PropertyHasChanged("Address2")
            End If
        End Set
    End Property

    Public Property Address3() As String
        Get
            Return _address3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _address3.Equals(value) Then
                _address3 = value
                PropertyHasChanged("Address3")
            End If
        End Set
    End Property

    Public Property Address4() As String
        Get
            Return _address4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _address4.Equals(value) Then
                _address4 = value
                PropertyHasChanged("Address4")
            End If
        End Set
    End Property

    Public Property Address5() As String
        Get
            Return _address5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _address5.Equals(value) Then
                _address5 = value
                PropertyHasChanged("Address5")
            End If
        End Set
    End Property

    Public Property Address6() As String
        Get
            Return _address6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _address6.Equals(value) Then
                _address6 = value
                PropertyHasChanged("Address6")
            End If
        End Set
    End Property

    Public Property Contact() As String
        Get
            Return _contact
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _contact.Equals(value) Then
                _contact = value
                PropertyHasChanged("Contact")
            End If
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return _telephone
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _telephone.Equals(value) Then
                _telephone = value
                PropertyHasChanged("Telephone")
            End If
        End Set
    End Property

    Public Property Telex() As String
        Get
            Return _telex
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _telex.Equals(value) Then
                _telex = value
                PropertyHasChanged("Telex")
            End If
        End Set
    End Property

    Public Property EMail() As String
        Get
            Return _eMail
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eMail.Equals(value) Then
                _eMail = value
                PropertyHasChanged("EMail")
            End If
        End Set
    End Property

    Public Property WebPage() As String
        Get
            Return _webPage
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _webPage.Equals(value) Then
                _webPage = value
                PropertyHasChanged("WebPage")
            End If
        End Set
    End Property

    Public Property Comment1() As String
        Get
            Return _comment1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _comment1.Equals(value) Then
                _comment1 = value
                PropertyHasChanged("Comment1")
            End If
        End Set
    End Property

    Public Property Comment2() As String
        Get
            Return _comment2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _comment2.Equals(value) Then
                _comment2 = value
                PropertyHasChanged("Comment2")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Google Maps search for the address, its non-empty parts joined by commas.
    ''' </summary>
    Public Function MyGooggelMapsURL() As String
        Dim parts As String() = (From part As String In New String() {_address1, _address2, _address3, _address4, _address5, _address6}
                                 Where Not String.IsNullOrEmpty(part.Trim) Select part.Trim).ToArray
        Return "https://maps.google.com/maps?q=" & Uri.EscapeDataString(String.Join(", ", parts))
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _addCode
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AddCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AddCode", 15))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>
    ''' An empty object with its rules checked at once, as the transfer-in dialog takes it.
    ''' </summary>
    Public Shared Function BlankNA() As NA
        Dim item As New NA
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewNA(ByVal addCode As String) As NA
        If KeyDuplicated(addCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), addCode)
        End If
        Return DataPortal.Create(Of NA)(New Criteria(addCode))
    End Function

    Public Shared Function GetNA(ByVal addCode As String) As NA
        Return DataPortal.Fetch(Of NA)(New Criteria(addCode))
    End Function

    Public Shared Sub DeleteNA(ByVal addCode As String)
        DataPortal.Delete(New Criteria(addCode))
        NAInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As NA
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("NA")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        NAInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneNA(ByVal addCode As String) As NA
        If KeyDuplicated(addCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), addCode)
        End If
        Dim copy As NA = MyBase.Clone()
        copy.SetKey(New Criteria(addCode))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _addCode = If(criteria.AddCode, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteNA drop.
    ''' </summary>
    Public Shared Function Exists(ByVal addCode As String) As Boolean
        Return NAInfoList.ContainsCode(addCode)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal addCode As String) As Boolean
        Dim criteria As New Criteria(addCode)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_NA WHERE DTB=@DTB AND ADD_CODE=@ADD_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ADD_CODE", If(criteria.AddCode, String.Empty))
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

#End Region

#Region " Data Access "

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        SetKey(criteria)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        SetKey(criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_NA WHERE DTB=@DTB AND ADD_CODE=@ADD_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ADD_CODE", If(criteria.AddCode, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _addCode = dr.GetString("ADD_CODE").Trim
                        _lookup = dr.GetString("LOOKUP").Trim
                        _address1 = dr.GetString("ADDRESS1").Trim
                        _address2 = dr.GetString("ADDRESS2").Trim
                        _address3 = dr.GetString("ADDRESS3").Trim
                        _address4 = dr.GetString("ADDRESS4").Trim
                        _address5 = dr.GetString("ADDRESS5").Trim
                        _address6 = dr.GetString("ADDRESS6").Trim
                        _contact = dr.GetString("CONTACT").Trim
                        _telephone = dr.GetString("TELEPHONE").Trim
                        _telex = dr.GetString("TELEX").Trim
                        _eMail = dr.GetString("E_MAIL").Trim
                        _webPage = dr.GetString("WEB_PAGE").Trim
                        _comment1 = dr.GetString("COMMENT1").Trim
                        _comment2 = dr.GetString("COMMENT2").Trim
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' One procedure inserts a new key and updates an existing one, so Update calls this too.
    ''' </summary>
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_NA_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ADD_CODE", _addCode.Trim)
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
                cm.Parameters.AddWithValue("@ADDRESS1", _address1.Trim)
                cm.Parameters.AddWithValue("@ADDRESS2", _address2.Trim)
                cm.Parameters.AddWithValue("@ADDRESS3", _address3.Trim)
                cm.Parameters.AddWithValue("@ADDRESS4", _address4.Trim)
                cm.Parameters.AddWithValue("@ADDRESS5", _address5.Trim)
                cm.Parameters.AddWithValue("@ADDRESS6", _address6.Trim)
                cm.Parameters.AddWithValue("@CONTACT", _contact.Trim)
                cm.Parameters.AddWithValue("@TELEPHONE", _telephone.Trim)
                cm.Parameters.AddWithValue("@TELEX", _telex.Trim)
                cm.Parameters.AddWithValue("@E_MAIL", _eMail.Trim)
                cm.Parameters.AddWithValue("@WEB_PAGE", _webPage.Trim)
                cm.Parameters.AddWithValue("@COMMENT1", _comment1.Trim)
                cm.Parameters.AddWithValue("@COMMENT2", _comment2.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_addCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_NA WHERE DTB=@DTB AND ADD_CODE=@ADD_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ADD_CODE", If(criteria.AddCode, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public AddCode As String
        Public Sub New(ByVal addCode As String)
            Me.AddCode = addCode
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one NA row, an item of NAInfoList.
''' </summary>
<Serializable()> _
Public Class NAInfo
    Inherits ReadOnlyBase(Of NAInfo)
    Implements IInfo

    Private _addCode As String = String.Empty
    Private _lookup As String = String.Empty
    Private _address1 As String = String.Empty
    Private _address2 As String = String.Empty
    Private _address3 As String = String.Empty
    Private _address4 As String = String.Empty
    Private _address5 As String = String.Empty
    Private _address6 As String = String.Empty
    Private _contact As String = String.Empty
    Private _telephone As String = String.Empty
    Private _telex As String = String.Empty
    Private _eMail As String = String.Empty
    Private _webPage As String = String.Empty
    Private _comment1 As String = String.Empty
    Private _comment2 As String = String.Empty

    Public ReadOnly Property AddCode() As String
        Get
            Return _addCode
        End Get
    End Property

    Public ReadOnly Property Address1() As String
        Get
            Return _address1
        End Get
    End Property

    Public ReadOnly Property Address2() As String
        Get
            Return _address2
        End Get
    End Property

    Public ReadOnly Property Address3() As String
        Get
            Return _address3
        End Get
    End Property

    Public ReadOnly Property Address4() As String
        Get
            Return _address4
        End Get
    End Property

    Public ReadOnly Property Address5() As String
        Get
            Return _address5
        End Get
    End Property

    Public ReadOnly Property Address6() As String
        Get
            Return _address6
        End Get
    End Property

    Public ReadOnly Property Contact() As String
        Get
            Return _contact
        End Get
    End Property

    Public ReadOnly Property Telephone() As String
        Get
            Return _telephone
        End Get
    End Property

    Public ReadOnly Property Telex() As String
        Get
            Return _telex
        End Get
    End Property

    Public ReadOnly Property EMail() As String
        Get
            Return _eMail
        End Get
    End Property

    Public ReadOnly Property WebPage() As String
        Get
            Return _webPage
        End Get
    End Property

    Public ReadOnly Property Comment1() As String
        Get
            Return _comment1
        End Get
    End Property

    Public ReadOnly Property Comment2() As String
        Get
            Return _comment2
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookup
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _address1
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        NAInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _addCode
    End Function

    Friend Shared Function GetNAInfo(ByVal dr As SafeDataReader) As NAInfo
        Return New NAInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyNAInfo() As NAInfo
        Return New NAInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _addCode = dr.GetString("ADD_CODE").Trim
        _lookup = dr.GetString("LOOKUP").Trim
        _address1 = dr.GetString("ADDRESS1").Trim
        _address2 = dr.GetString("ADDRESS2").Trim
        _address3 = dr.GetString("ADDRESS3").Trim
        _address4 = dr.GetString("ADDRESS4").Trim
        _address5 = dr.GetString("ADDRESS5").Trim
        _address6 = dr.GetString("ADDRESS6").Trim
        _contact = dr.GetString("CONTACT").Trim
        _telephone = dr.GetString("TELEPHONE").Trim
        _telex = dr.GetString("TELEX").Trim
        _eMail = dr.GetString("E_MAIL").Trim
        _webPage = dr.GetString("WEB_PAGE").Trim
        _comment1 = dr.GetString("COMMENT1").Trim
        _comment2 = dr.GetString("COMMENT2").Trim
    End Sub
End Class

End Namespace
