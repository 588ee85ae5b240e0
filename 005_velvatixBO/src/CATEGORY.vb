#Region "Code Engineer"
'*******************************************************
' Code generator 
'   header of the file 
'   contructor and factory methods: default,new,get,delete
'   datamember and its property
'   CheckRules
'   DataPortal_Create
'   DataPortal_Delete
'*******************************************************

'Now you have to put datamembers and their domain code in AddBusinessRules
#End Region

#Region " Namespace and imports "
Imports Csla
Imports Csla.Validation
Imports velvatix.Helper
#End Region

#Region " CATEGORY "
''' <summary>
''' Keeps one category per key in the shared velvatix_RFMSC table. Each row is found by the current
''' database code, the table code "CAT" and the category key, and all other fields are packed into
''' its single PSM_DATA text through ClassSchema SetSubData and GetSubData. The factory methods pass
''' a Criteria key to DataPortal, which reaches DataPortal_Create, Fetch or Delete. Save checks that
''' the object is dirty and valid, drops the CATEGORYInfoList cache, and then insert and update both
''' run the same stored procedure. Validation joins the shared Info-query rules with the required
''' and regex rules read from the class schema. CATEGORYInfo is the read-only list item: it unpacks
''' the same PSM_DATA, by the CATEGORY schema names, from a data reader.
''' </summary>
<Serializable()> _
Public Class CATEGORY
    Inherits BusinessBase(Of CATEGORY)
    Implements IGenPartObject, IComparable

#Region " Shared Methods "
    'only to shared methods are allowed to reference these names
    Private _DTB As String = String.Empty
    ''' <summary>
    ''' Rows of this class are picked out of the shared velvatix_RFMSC table by this table code
    ''' together with the database code.
    ''' </summary>
    Friend Const VELVATIX_TB As String = "CAT"
#End Region
#Region " Business Methods "

    'Data field declarations
    Private _lookupCategory As String = String.Empty
    Private _lookupType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _header As String = String.Empty
    Private _linkTo As String = String.Empty
    ''' <summary>
    ''' The length is held as a Byte, so a stored length must lie between 0 and 255. A value of 0
    ''' means no length is set, and the Len property shows it as an empty string.
    ''' </summary>
    Private _len As Byte
    ''' <summary>
    ''' The flag is kept as text, "Y" when set and an empty string otherwise, and that text is what
    ''' goes into PSM_DATA.
    ''' </summary>
    Private _nonValidated As String = String.Empty

    ''' <summary>
    ''' The Info fields describe how a list is shown for this category. They are cleared as a group
    ''' whenever InfoQdID changes, in CATEGORY_PropertyChanged.
    ''' </summary>
    Private _infoQdId As String = String.Empty
    Private _infoCode As String = String.Empty
    Private _infoLookupAlt As String = String.Empty
    Private _infoDescriptn As String = String.Empty
    Private _infoDescriptn1 As String = String.Empty
    Private _infoStatus As String = String.Empty

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Application columns
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property LookupCategory() As String
        Get
            ' The key has no setter. It is assigned only from the criteria in DataPortal_Create,
            ' from KEY_FIELDS in FetchObject, or by CloneCATEGORY.
            Return _lookupCategory
        End Get
    End Property

    Public Property LookupType() As String
        Get
            Return _lookupType
        End Get
        Set(ByVal Value As String)
            CanWriteProperty("LookupType", True)
            ' Nothing is turned into an empty string, so the Equals call below never runs on a
            ' null and the field never holds one.
            If Value Is Nothing Then Value = String.Empty
            ' PropertyHasChanged is raised only on a real change. It marks the object dirty and
            ' reruns the rules for this property.
            If Not _lookupType.Equals(Value) Then
                _lookupType = Value
                PropertyHasChanged("LookupType")
            End If
        End Set
    End Property
    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal Value As String)
            CanWriteProperty("Descriptn", True)
            If Value Is Nothing Then Value = String.Empty
            If Not _descriptn.Equals(Value) Then
                _descriptn = Value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property
    Public Property Header() As String
        Get
            Return _header
        End Get
        Set(ByVal Value As String)
            CanWriteProperty("Header", True)
            If Value Is Nothing Then Value = String.Empty
            If Not _header.Equals(Value) Then
                _header = Value
                PropertyHasChanged("Header")
            End If
        End Set
    End Property
    Public Property LinkTo() As String
        Get
            Return _linkTo
        End Get
        Set(ByVal Value As String)
            CanWriteProperty("LinkTo", True)
            If Value Is Nothing Then Value = String.Empty
            If Not _linkTo.Equals(Value) Then
                _linkTo = Value
                PropertyHasChanged("LinkTo")
            End If
        End Set
    End Property
    Public Property Len() As String
        Get
            ' An unset length is shown as blank rather than "0", while the stored text is still
            ' "0", as AddInsertParameters writes it.
            If _len = 0 Then
                Return String.Empty
            Else
                Return CStr(_len)
            End If
        End Get
        Set(ByVal Value As String)
            CanWriteProperty("Len", True)
            If Not _len.Equals(Value) Then
                ' An empty or null value resets the length to 0. Any other text goes through
                ' CByte, which throws for text that is not numeric or lies outside 0 to 255, such
                ' as "300".
                If String.IsNullOrEmpty(Value) Then
                    _len = 0
                Else
                    _len = CByte(Value)
                End If
                PropertyHasChanged("Len")
            End If
        End Set
    End Property
    Public Property NonValidated() As Boolean
        Get
            CanReadProperty("NonValidated", True)
            ' Only an exact upper-case "Y" counts as set here, while CATEGORYInfo also accepts
            ' lower case and surrounding spaces.
            Return _nonValidated = "Y"
        End Get
        Set(ByVal Value As Boolean)
            CanWriteProperty("NonValidated", True)
            ' The setter acts only when the requested value differs from the current one. For
            ' example, stored "Y" with Value True gives (True = True) = True, so nothing changes
            ' and no event is raised.
            If ((_nonValidated = "Y") = Value) = False Then
                If Value Then
                    _nonValidated = "Y"
                Else
                    _nonValidated = String.Empty
                End If
                PropertyHasChanged("NonValidated")
            End If
        End Set
    End Property
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'InfoList columns
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Property InfoQdID() As String
        Get
            Return _infoQdId
        End Get
        Set(ByVal Value As String)
            ' Unlike the application columns, the Info setters do not call CanWriteProperty, so no
            ' write permission is checked for them.
            If Value Is Nothing Then Value = String.Empty
            If Not _infoQdId.Equals(Value) Then
                _infoQdId = Value
                ' This change also fires CATEGORY_PropertyChanged, which blanks the other Info
                ' fields. The dependant link set in AddSharedCommonRules then rechecks InfoCode.
                PropertyHasChanged("InfoQdID")
            End If
        End Set
    End Property
    Public Property InfoCode() As String
        Get
            Return _infoCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not _infoCode.Equals(Value) Then
                _infoCode = Value
                PropertyHasChanged("InfoCode")
            End If
        End Set
    End Property
    Public Property InfoLookupAlt() As String
        Get
            Return _infoLookupAlt
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not _infoLookupAlt.Equals(Value) Then
                _infoLookupAlt = Value
                PropertyHasChanged("InfoLookupAlt")
            End If
        End Set
    End Property
    Public Property InfoDescriptn() As String
        Get
            Return _infoDescriptn
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not _infoDescriptn.Equals(Value) Then
                _infoDescriptn = Value
                PropertyHasChanged("InfoDescriptn")
            End If
        End Set
    End Property
    Public Property InfoDescriptn1() As String
        Get
            Return _infoDescriptn1
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not _infoDescriptn1.Equals(Value) Then
                _infoDescriptn1 = Value
                PropertyHasChanged("InfoDescriptn1")
            End If
        End Set
    End Property
    Public Property InfoStatus() As String
        Get
            Return _infoStatus
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not _infoStatus.Equals(Value) Then
                _infoStatus = Value
                PropertyHasChanged("InfoStatus")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        ' The key serves as the CSLA identity value, which the base class uses to tell instances
        ' apart.
        Return _lookupCategory
    End Function
    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements IComparable.CompareTo
        ' The argument's ToString is used, and both sides are trimmed before the VB string
        ' comparison. For example, " A1" against "A1 " returns 0.
        Dim tmp As String = IDObject.ToString()
        Dim id As String = tmp.Trim()
        If (_lookupCategory.Trim()) < id Then
            Return -1
        ElseIf (_lookupCategory.Trim()) > id Then
            Return 1
        Else
            Return 0
        End If
    End Function
#End Region

    ''' <summary>
    ''' The rule fails only when a list query is chosen but no code column is given. For example,
    ''' InfoQdID "Q1" with an empty InfoCode fails, while both empty passes.
    ''' </summary>
    Private Shared Function QueryVsCode(ByVal Target As Object, ByVal e As Validation.RuleArgs) As Boolean
        Dim CurrentBO As CATEGORY
        Dim mustcode = 0
        CurrentBO = CType(Target, CATEGORY)
        If String.IsNullOrEmpty(CurrentBO.InfoQdID) OrElse (Not String.IsNullOrEmpty(CurrentBO.InfoCode)) Then
            mustcode = 0
        Else
            mustcode = 1
        End If
        ' mustcode is an Integer used as a condition, where 1 counts as True and 0 as False.
        If mustcode Then
            e.Description = SatResourceProxy.ResStr("You must select at least one column, which display the list code")
            Return False
        End If
        Return True
    End Function

    Private Sub AddSharedCommonRules()
        ' The query id is checked at priority 0 and the code/query pairing at priority 1, and CSLA
        ' evaluates lower priorities first.
        ValidationRules.AddRule(AddressOf SQLBuilder.QDInfoList.ContainsCodeOrEmpty, "InfoQdID", 0)
        ValidationRules.AddRule(AddressOf QueryVsCode, "InfoCode", 1)
        ' The link is bidirectional, so an edit to either InfoQdID or InfoCode rechecks the
        ' pairing message on InfoCode.
        ValidationRules.AddDependantProperty("InfoCode", "InfoQdID", True)
    End Sub
    ''' <summary>
    ''' Called by the MyBase.New()
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub AddBusinessRules()
        ' The shared Info rules are added first, then per-field rules from the class schema. A
        ' Required field gets StringRequired at priority 0, and a non-empty RegexPattern adds
        ' RegExMatch at priority 1.
        AddSharedCommonRules()
        'add dedicated BO rules
        Dim col As BusinessRules.ClassField
        For Each col In BusinessRules.ClassSchema(Of CATEGORY)._fieldList
            If col.Required Then ValidationRules.AddRule(AddressOf CommonRules.StringRequired, col.FieldName, 0)
            If Not String.IsNullOrEmpty(col.RegexPattern) Then ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs(col.FieldName, col.RegexPattern), 1)
        Next
        MyBase.AddBusinessRules()
    End Sub
    ''' <summary>
    ''' called by the BlankCATEGORY and DataportalCreate,Clone
    '''  business rules violation on reference fields etc
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub New()
        ' Each instance captures the current database code when it is built. All fetches, writes
        ' and deletes use this _DTB, so the object keeps acting on that code's rows.
        _DTB = Context.velvatixContext.CurrentBECode()
    End Sub

#Region " Factory Methods "
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'do not define new beahior
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Shared Function BlankCATEGORY() As CATEGORY
        Dim retour As New CATEGORY()
        ' Running all rules at once means a blank object shows its broken rules, such as required
        ' fields, before any edit.
        retour.ValidationRules.CheckRules()
        Return retour
    End Function
    Public Shared Function NewCATEGORY(ByVal pCategory As String) As CATEGORY
        ' A key that already exists under the current database code is refused with the NOACCESS
        ' message. A key listed by SysCats.GetMyCons is also refused unless the user holds the
        ' SystemCategory permission, and only after both checks does DataPortal.Create run.
        If KeyDuplicated(pCategory) Then Throw New Security.SecurityException(String.Format(SatResourceProxy.ResStr("NOACCESS"), SatResourceProxy.ResStr("CATEGORY")))
        'System table require special permission
        If SysCats.GetMyCons().Contains(pCategory) Then
            ' The permission name is the full type name plus ".SystemCategory", for example
            ' "velvatix.BO.CATEGORY.SystemCategory".
            If Not UsrMan.Permission.isPermited(String.Format("{0}.{1}", GetType(CATEGORY).ToString(), "SystemCategory")) Then
                Throw New Security.SecurityException(String.Format(SatResourceProxy.ResStr("NOACCESS"), pCategory))
            End If
        End If
        Return DataPortal.Create(Of CATEGORY)(New Criteria(pCategory))
    End Function
    Public Shared Function NewBO(ByVal ID As String) As CATEGORY
        ' The ID is trimmed before the duplicate check and the create, so " AB " and "AB" name the
        ' same key, and a null ID throws here.
        Dim TrimID = ID.Trim()
        Return NewCATEGORY(TrimID)
    End Function
    Public Shared Function GetCATEGORY(ByVal pCategory As String) As CATEGORY
        ' If no row matches, FetchObject is not called, and the fields keep their empty defaults
        ' with no error raised.
        Return DataPortal.Fetch(Of CATEGORY)(New Criteria(pCategory))
    End Function
    Public Shared Function GetBO(ByVal ID As String) As CATEGORY
        Dim TrimID = ID.Trim()
        Return GetCATEGORY(TrimID)
    End Function
    Public Shared Sub DeleteCATEGORY(ByVal pCategory As String)
        ' The row is deleted by key without loading the object first, and the key is used as
        ' given, without trimming.
        DataPortal.Delete(New Criteria(pCategory))
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'for cache list
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Overloads Overrides Function Save() As CATEGORY
        ' An unchanged or rule-breaking object is refused before the data portal is reached.
        ' ApplyEdit commits any open edit level, and the info list cache is dropped before the
        ' write.
        If Not IsDirty Then Throw New Validation.ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CATEGORY")))
        ApplyEdit()
        CATEGORYInfoList.InvalidateCache()
        Return MyBase.Save()
    End Function
    Public Function CloneCATEGORY(ByVal ID As String) As CATEGORY
        ' The copy gets the trimmed new key and is marked new, so saving it inserts another row,
        ' and its rules are rechecked. No duplicate-key or system-category check is made here,
        ' unlike NewCATEGORY.
        Dim retour As CATEGORY = Clone()
        Dim trimid As String = ID.Trim()
        retour._lookupCategory = trimid
        retour.MarkNew()
        retour.ValidationRules.CheckRules()
        retour.ApplyEdit() 'with no exception else blocking crash dp
        Return retour
    End Function
#End Region

#Region " Data Access "
    ''' <summary>
    ''' RunLocal keeps creation on the calling side. No database is read: the key comes from the
    ''' criteria, and the rules run so that required fields show as broken at once.
    ''' </summary>
    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _lookupCategory = criteria._lookupCategory
        'access to database if initial business rules need to load data
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager()
            Using cm As SqlClient.SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                ' The row is matched on three parts: the database code captured at construction,
                ' the table code and the key. A null key is sent as an empty string.
                cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", If(criteria._lookupCategory, String.Empty))
                Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                    ' Only the first row is read. On a hit the fields are unpacked and the object
                    ' is marked old, so a later Save goes to DataPortal_Update.
                    If dr.Read Then FetchObject(dr) : MarkOld()
                End Using
            End Using
        End Using
    End Sub
    Private Sub FetchObject(ByVal dr As Csla.Data.SafeDataReader)
        Dim PSM_DATA As String
        ' Value properties
        ' this code supposed that string field are read as blank instead of null allke _descriptn
        _lookupCategory = dr.GetString("KEY_FIELDS").TrimEnd
        ' PSM_DATA holds every non-key field in one string, and each is pulled out by its field
        ' name. These names must match the ones written by SetSubData in AddInsertParameters.
        PSM_DATA = dr.GetString("PSM_DATA").TrimEnd
        _lookupType = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_lookupType", PSM_DATA).Trim
        ' The description loses only trailing spaces, while the other packed fields are trimmed on
        ' both sides.
        _descriptn = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_descriptn", PSM_DATA).TrimEnd
        _header = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_header", PSM_DATA).Trim
        _linkTo = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_linkTo", PSM_DATA).Trim
        ' An empty stored length is given "0" as its Nz fallback before CByte, and a stored value
        ' outside 0 to 255 makes the fetch throw.
        _len = CByte(StrUtilities.Nz(BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_len", PSM_DATA).Trim, "0"))
        _nonValidated = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_nonValidated", PSM_DATA).Trim

        _infoQdId = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoQdId", PSM_DATA).Trim
        _infoDescriptn = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoDescriptn", PSM_DATA).Trim
        _infoDescriptn1 = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoDescriptn1", PSM_DATA).Trim
        _infoLookupAlt = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoLookupAlt", PSM_DATA).Trim
        _infoStatus = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoStatus", PSM_DATA).Trim
        _infoCode = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoCode", PSM_DATA).Trim
    End Sub

    ''' <summary>
    ''' Insert and update share this path: one stored procedure call under a Shared lock, so only
    ''' one category save runs at a time within this process.
    ''' </summary>
    Protected Overrides Sub DataPortal_Insert()
        'Acquire the lock
        SyncLock (_lockObj) 'limit to avoid double key at once

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'database access
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlClient.SqlCommand = cn.Connection.CreateCommand
                    cm.CommandType = CommandType.StoredProcedure
                    cm.CommandText = "velvatix_RFMSC_InsertUpdate"
                    AddInsertParameters(cm)
                    cm.ExecuteNonQuery()
                End Using
            End Using
        End SyncLock 'release the lock

    End Sub
    Private Sub AddInsertParameters(ByVal cm As SqlClient.SqlCommand)
        Dim velvatix_value As String
        ' Surrounding spaces are dropped from the key before it is sent as KEY_FIELDS.
        Dim trimid As String = _lookupCategory.Trim
        velvatix_value = String.Empty
        ' SetSubData adds each field into velvatix_value one after another. A field dropped
        ' here is lost from PSM_DATA on the next save.
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_lookupType", _lookupType, velvatix_value)
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_descriptn", _descriptn, velvatix_value)
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_header", _header, velvatix_value)
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_linkTo", _linkTo, velvatix_value)
        ' The length is written as text, so an unset length is stored as "0".
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_len", CStr(_len), velvatix_value)
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_nonValidated", _nonValidated, velvatix_value)

        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_infoQdId", _infoQdId, velvatix_value)
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_infoCode", _infoCode, velvatix_value)
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_infoDescriptn", _infoDescriptn, velvatix_value)
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_infoDescriptn1", _infoDescriptn1, velvatix_value)
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_infoLookupAlt", _infoLookupAlt, velvatix_value)
        BusinessRules.ClassSchema(Of CATEGORY).SetSubData("_infoStatus", _infoStatus, velvatix_value)

        ' The database code and the table code here must match those used by DataPortal_Fetch and
        ' DataPortal_Delete, or the saved row can't be found again.
        cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
        cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
        cm.Parameters.AddWithValue("@KEY_FIELDS", trimid.Trim)
        ' The LOOKUP column receives the header text, and UPDATED receives today's date in the
        ' form ToSunDate gives.
        cm.Parameters.AddWithValue("@LOOKUP", _header)
        cm.Parameters.AddWithValue("@UPDATED", Today.ToSunDate())
        cm.Parameters.AddWithValue("@PSM_DATA", velvatix_value)
    End Sub
    ''' <summary>
    ''' only update category header, infoquery if syseditable must save in table PSM
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert() 'same process of insert and update
    End Sub
    Protected Overrides Sub DataPortal_DeleteSelf()
        ' Deleting a loaded object runs the same keyed delete that DeleteCATEGORY uses, with the
        ' object's own key.
        DataPortal_Delete(New Criteria(_lookupCategory))
    End Sub
    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'database access
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Using cn As ConnectionManager = ConnectionManager.GetManager()
            Using cm As SqlClient.SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                ' The delete matches the same three-part key as the fetch, so only rows with this
                ' key under this database code and table code are removed.
                cm.CommandText = "DELETE velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", If(criteria._lookupCategory, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

#Region " DataPortal Hooks "
    Protected Overrides Sub DataPortal_OnDataPortalInvokeComplete(ByVal e As DataPortalEventArgs)
        'invalidate the infolsit cache
        If ApplicationContext.ExecutionLocation = ApplicationContext.ExecutionLocations.Server Then
            CATEGORYInfoList.InvalidateCache()
        End If
    End Sub

#End Region


#Region " Application Facade "

    Public Shared Function Exists(ByVal ID As String) As Boolean
        ' The key is looked up in the cached CATEGORYInfoList rather than the database, without
        ' trimming, and the found item is discarded.
        Dim search As String = ID
        Dim tmp As CATEGORYInfo = Nothing
        Return CATEGORYInfoList.ContainsCode(search, tmp)
    End Function
    Public Shared Function KeyDuplicated(ByVal pLookupCategory As String) As Boolean
        Dim query As String
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'query db for column
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim search As New XElement("SqlText")
        ' The XElement only joins the text pieces, which its Value returns as one string. Single
        ' quotes in the key are doubled, so a key like O'K stays inside one string literal.
        search.Add("SELECT COUNT(*) FROM velvatix_RFMSC WHERE VELVATIX_DB='")
        search.Add(Context.velvatixContext.CurrentBECode)
        search.Add("' AND VELVATIX_TB= '")
        search.Add(VELVATIX_TB)
        search.Add("' AND KEY_FIELDS= '")
        search.Add(If(pLookupCategory, String.Empty).Replace("'", "''"))
        search.Add("'")
        query = search.Value.Trim
        ' The database is queried directly, and any count above zero means the key is already
        ' taken under the current database code.
        Return SQLCommander.GetScalarInteger(query, "") > 0
    End Function
#End Region

#Region "IPartPropertyObject"

    Public Function CloneBO(ByVal newId As String) As Object Implements velvatix.Helper.IGenPartObject.CloneBO
        ' The IGenPartObject members hand off to the typed clone, fetch and info list methods, and
        ' return the type's name.
        Return CloneCATEGORY(newId)
    End Function
    Public Function getBO1(ByVal id As String) As Object Implements velvatix.Helper.IGenPartObject.getBO
        Return GetBO(id)
    End Function
    Function myCommands() As String() Implements velvatix.Helper.IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function
    Function myFullName() As String Implements velvatix.Helper.IGenPartObject.myFullName
        Return GetType(CATEGORY).ToString
    End Function
    Function myName() As String Implements velvatix.Helper.IGenPartObject.myName
        Dim tmp = GetType(CATEGORY).ToString
        ' Leaf is applied to the full type name, such as "velvatix.BO.CATEGORY", to give the short
        ' name.
        Return tmp.Leaf
    End Function
    Function myQueryList() As System.Collections.IList Implements velvatix.Helper.IGenPartObject.myQueryList
        Return CATEGORYInfoList.GetCATEGORYInfoList()
    End Function
#End Region

#Region "Deserialized"
    Protected Overrides Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.OnDeserialized(context)
        ' The PropertyChanged handler is attached again after deserialization, since CSLA does not
        ' carry event subscribers across serialization.
        AddHandler Me.PropertyChanged, AddressOf CATEGORY_PropertyChanged

    End Sub
    Private Sub CATEGORY_PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Handles MyBase.PropertyChanged
        ' Choosing a different list query clears the column choices made for the old one. Each
        ' clear goes through its setter, which raises its own change only if the field was not
        ' already empty.
        If e.PropertyName = "InfoQdID" Then
            InfoCode = String.Empty
            InfoDescriptn = String.Empty
            InfoDescriptn1 = String.Empty
            InfoLookupAlt = String.Empty
            InfoStatus = String.Empty
        End If
    End Sub
#End Region

    ''' <summary>
    ''' A single lock object is shared by all CATEGORY instances in the process.
    ''' </summary>
    Private Shared _lockObj As New Object

#Region "Criteria"
    ''' <summary>
    ''' The criteria carry the key through the data portal and must be serializable, because the
    ''' portal may move them to a server.
    ''' </summary>
    <Serializable()> _
    Private Class Criteria
        Public _lookupCategory As String = String.Empty
        Public Sub New(ByVal pLookupCategory As String)
            _lookupCategory = pLookupCategory
        End Sub
    End Class
#End Region


End Class
#End Region

#Region "CATEGORY-INFO"
''' <summary>CATEGORYInfo 
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class CATEGORYInfo
    Inherits ReadOnlyBase(Of CATEGORYInfo)
    Implements IComparable
    Implements velvatix.Helper.IInfo

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        ' The key is the item's ToString, which CSLA takes from GetIdValue, the category key.
        Return ToString()
    End Function
    ''' <summary>
    ''' Group and GroupName are always empty and private, and only fill the IInfo contract.
    ''' </summary>
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

#Region " Business Methods "

    'Data field declarations
    Private _lookupCategory As String = String.Empty
    Private _lookupType As String = String.Empty
    Friend _descriptn As String = String.Empty
    Friend _header As String = String.Empty
    Private _linkTo As String = String.Empty
    ''' <summary>
    ''' The length is an Integer here, unlike the Byte in CATEGORY.
    ''' </summary>
    Private _len As Integer
    ''' <summary>
    ''' This field is declared without a type, so it is an Object that holds a string.
    ''' </summary>
    Private _nonValidated = String.Empty

    Private _infoQdId As String = String.Empty
    Private _infoCode As String = String.Empty
    Private _infoLookupAlt As String = String.Empty
    Private _infoDescriptn As String = String.Empty
    Private _infoDescriptn1 As String = String.Empty
    Private _infoStatus As String = String.Empty


    Public ReadOnly Property LookupCategory() As String
        Get
            Return _lookupCategory
        End Get
    End Property
    Public ReadOnly Property LookupType() As String
        Get
            Return _lookupType
        End Get
    End Property
    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property
    Public ReadOnly Property Header() As String
        Get
            Return _header
        End Get
    End Property
    Public ReadOnly Property LinkTo() As String
        Get
            Return _linkTo
        End Get
    End Property
    Public ReadOnly Property Len() As Integer
        Get
            ' A missing length of 0 reports 15 here, while CATEGORY.Len reports blank. For
            ' example, stored "0" reads 15 and stored "8" reads 8.
            Return If(_len = 0, 15, _len)
        End Get
    End Property
    Public ReadOnly Property NonValidated() As Boolean
        Get
            ' Case and spaces are ignored, so "y " counts as set.
            Return _nonValidated.ToUpper.Trim = "Y"
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lookupCategory
    End Function


    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements IComparable.CompareTo
        Dim tmp As String = IDObject.ToString()
        Dim id As String = tmp.Trim()
        ' The comparison matches CATEGORY.CompareTo: both keys are trimmed and compared with VB
        ' string operators.
        If (_lookupCategory.Trim()) < id Then
            Return -1
        ElseIf (_lookupCategory.Trim()) > id Then
            Return 1
        Else
            Return 0
        End If
    End Function

#End Region
    ''' <summary>
    ''' tiers assembly cannot acces to code, description
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.DataObjectField(True)> _
    Public ReadOnly Property Code() As String Implements velvatix.Helper.IInfo.Code
        Get
            ' IInfo.Code serves the key, while LookUp below gives the lookup type, not Header, and
            ' Description gives the description.
            Return _lookupCategory
        End Get
    End Property
    <System.ComponentModel.DataObjectField(False)> _
    Public ReadOnly Property LookUp() As String Implements velvatix.Helper.IInfo.LookUp
        Get
            Return _lookupType
        End Get
    End Property
    <System.ComponentModel.DataObjectField(False)> _
    Public ReadOnly Property Description() As String Implements velvatix.Helper.IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property
    ''''''
    'App specific
    ''''''
    Public ReadOnly Property InfoQdID() As String
        Get
            Return _infoQdId
        End Get
    End Property
    Public ReadOnly Property InfoCode() As String
        Get
            Return _infoCode
        End Get
    End Property
    Public ReadOnly Property InfoLookupAlt() As String
        Get
            Return _infoLookupAlt
        End Get
    End Property
    Public ReadOnly Property InfoDescriptn() As String
        Get
            Return _infoDescriptn
        End Get
    End Property
    Public ReadOnly Property InfoDescriptn1() As String
        Get
            Return _infoDescriptn1
        End Get
    End Property
    Public ReadOnly Property InfoStatus() As String
        Get
            Return _infoStatus
        End Get
    End Property
    Public Sub InvalidateCache() Implements velvatix.Helper.IInfo.InvalidateCache
        ' Any single item can drop the whole shared list cache.
        CATEGORYInfoList.InvalidateCache()
    End Sub
#Region "Factory"
    ''' <summary>gets a read-only collection of all <see cref="CATEGORYInfo"></see> objects.</summary>
    ''' <returns>A read-only list CATEGORYInfo <see cref="CATEGORYInfo"></see></returns>
    ''' <remarks>Used by CATEGORYInfoList and NameValueList constructors</remarks>
    Friend Shared Function GetCATEGORYInfo(ByVal dr As Csla.Data.SafeDataReader) As CATEGORYInfo
        ' Each reader row becomes one item through the private reader constructor.
        Return New CATEGORYInfo(dr)
    End Function
    Public Shared Function EmptyCATEGORYInfo(Optional ByVal pCategory As String = "") As CATEGORYInfo
        ' An empty item carries only the key, empty by default, so Len reads 15 and NonValidated
        ' reads False.
        Dim retour As New CATEGORYInfo()
        With retour
            ._lookupCategory = pCategory
        End With
        Return retour
    End Function
#End Region

#Region " Data Access row "
    Private Sub New(ByVal dr As Csla.Data.SafeDataReader)
        Dim PSM_DATA As String
        ' Value properties
        _lookupCategory = dr.GetString("KEY_FIELDS").TrimEnd
        ' The row is unpacked with the CATEGORY schema, so the field names inside PSM_DATA must
        ' stay the same for both classes.
        PSM_DATA = dr.GetString("PSM_DATA").TrimEnd
        _lookupType = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_lookupType", PSM_DATA).Trim
        _descriptn = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_descriptn", PSM_DATA).TrimEnd
        _header = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_header", PSM_DATA).Trim
        _linkTo = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_linkTo", PSM_DATA).Trim
        ' The length is converted by SmartInt32.StringToInt after Nz with a "0" fallback, rather
        ' than by CByte.
        _len = SmartInt32.StringToInt(StrUtilities.Nz(BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_len", PSM_DATA).Trim, "0"))
        _nonValidated = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_nonValidated", PSM_DATA).Trim

        ' info datas 
        _infoQdId = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoQdId", PSM_DATA).Trim
        _infoCode = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoCode", PSM_DATA).Trim
        _infoDescriptn = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoDescriptn", PSM_DATA).Trim
        _infoDescriptn1 = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoDescriptn1", PSM_DATA).Trim
        _infoLookupAlt = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoLookupAlt", PSM_DATA).Trim
        _infoStatus = BusinessRules.ClassSchema(Of CATEGORY).GetSubData("_infoStatus", PSM_DATA).Trim
    End Sub
    ''' <summary>
    ''' This constructor is used by EmptyCATEGORYInfo, and the fields keep their empty defaults.
    ''' </summary>
    Private Sub New()
        ' require by factory
    End Sub
#End Region
End Class
#End Region
