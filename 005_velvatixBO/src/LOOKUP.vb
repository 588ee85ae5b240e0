' Editable CSLA business object for one lookup entry, keyed by category plus code under the
' business-entity code captured when the object is built. Factory methods create, fetch, clone and
' delete entries through the data portal. Ids passed as a single string take the form
' "category:code" and are split by one regular expression. Status and data-access group are packed
' together into the STATUS column on save and unpacked on fetch. Saving, and data-portal calls
' that run on the server, clear the shared LOOKUPInfoList cache. Validation combines fixed rules
' with per-field rules read from the class schema.
Option Strict Off

Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.BO.BusinessRules

<Serializable()> _
Public Class LOOKUP
    Inherits BusinessBase(Of LOOKUP)
    Implements Helper.IGenPartObject
    Implements IComparable
    Implements IDocLink

#Region " Properties "


    ''' <summary>
    ''' BE code captured in the constructor. Fetch, insert and delete all filter on it, so an object
    ''' keeps working against the entity it was created under even if the context changes later.
    ''' </summary>
    Private _DTB As String = String.Empty

    Private _lookupCategory As String = String.Empty
    ''' <summary>
    ''' LOOKUP_CATEGORY is part of the business key. Maximum length is 2 Ch.
    ''' </summary>
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property LookupCategory() As String
        Get
            Return _lookupCategory
        End Get
    End Property

    Private _code As String = String.Empty
    ''' <summary>
    ''' CODE is part of the business key
    ''' </summary>
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    Private _lookupAlt As String = String.Empty
    ''' <summary>
    ''' LOOKUP_ALT Maximum length is 8 Ch.
    ''' </summary>
    Public Property LookupAlt() As String
        Get
            Return _lookupAlt

        End Get

        Set(ByVal value As String)

            ' Throws if the current user may not write the property, before anything changes.
            ' Nothing is turned into an empty string, so the field never holds Nothing.
            ' PropertyHasChanged runs only on a real change; it marks the object dirty and
            ' rechecks the property's rules.
            CanWriteProperty("LookupAlt", True)

            If value Is Nothing Then _
                value = String.Empty
            If Not _lookupAlt.Equals(value) Then
                _lookupAlt = value
                PropertyHasChanged("LookupAlt")
            End If

        End Set
    End Property

    Private _descriptn As String = String.Empty
    ''' <summary>
    ''' DESCRIPTN Maximum length is 30 Ch.
    ''' </summary>
    Public Property Descriptn() As String
        Get
            Return _descriptn

        End Get

        Set(ByVal value As String)

            ' Uses the same write pattern as LookupAlt: permission check first, Nothing stored as
            ' empty, and a change notice only when the value differs.
            CanWriteProperty("Descriptn", True)

            If value Is Nothing Then _
                value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If

        End Set
    End Property

    Private _descriptn1 As String = String.Empty
    ''' <summary>
    ''' DESCRIPTN1 Maximum length is 30 Ch.
    ''' </summary>
    Public Property Descriptn1() As String
        Get
            Return _descriptn1

        End Get

        Set(ByVal value As String)

            CanWriteProperty("Descriptn1", True)

            If value Is Nothing Then _
                value = String.Empty
            If Not _descriptn1.Equals(value) Then
                _descriptn1 = value
                PropertyHasChanged("Descriptn1")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored as one packed part of the STATUS column, next to the data-access group, not as the
    ''' whole column.
    ''' </summary>
    Private _status As String = String.Empty
    ''' <summary>
    ''' STATUS Maximum length is 4000 Ch.
    ''' </summary>
    Public Property Status() As String
        Get
            Return _status

        End Get

        Set(ByVal value As String)

            CanWriteProperty("Status", True)

            If value Is Nothing Then _
                value = String.Empty
            If Not _status.Equals(value) Then
                _status = value
                PropertyHasChanged("Status")
            End If

        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Packed with _status into the STATUS column; its value is validated by
    ''' UsrMan.DAInfoList.ContainsDAG.
    ''' </summary>
    Private _dag As String = String.Empty
    '''<summary>
    '''INDEX3 Maximum length is 4 Ch.
    '''</summary>
    Public Property DataAccessGroup() As String
        Get
            Return _dag
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DataAccessGroup", True)
            If value Is Nothing Then value = String.Empty
            If Not _dag.Equals(value) Then
                _dag = value
                PropertyHasChanged("DataAccessGroup")
            End If
        End Set
    End Property


	Protected Overrides Function GetIdValue() As Object
		' Builds the id as "category:code" with both parts trimmed; for example, category "AB "
		' and code "12" give "AB:12". CompareTo, NewBO, GetBO, CloneLOOKUP and CloneBO parse this
		' same format.
		Return String.Format("{0}:{1}", Me._lookupCategory.Trim(), Me._code.Trim())
	End Function

	Public Function CompareTo(ByVal IDObject As Object) As Integer Implements IComparable.CompareTo
        Dim IDString As String = IDObject.ToString()
		' Match 0 is the text before the first colon, and each later match is the text after a
		' colon up to the next colon. "AB:12" yields "AB" and "12", and "AB:" yields "AB" and an
		' empty code. The input needs a colon, because match(1) requires a second match.
		Dim match As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(IDString, "(?<=[\:])[^\:]*|^[^\:]*")
		Dim idCategory As String = match(0).Value.Trim()
		Dim idCode As String = match(1).Value.Trim()
		' Orders by trimmed category first, then by trimmed code when the categories are equal.
		If Me._lookupCategory.Trim() < idCategory Then
			Return -1
		ElseIf Me._lookupCategory.Trim() > idCategory Then
			Return 1
		Else
			If Me._code.Trim() < idCode Then
				Return -1
			ElseIf Me._code.Trim() > idCode Then
				Return 1
			Else
				Return 0
			End If
		End If
    End Function
#End Region

#Region " Validation Rules "

    Private Shared Function LookupLenValidator(ByVal target As Object, ByVal e As Validation.RuleArgs) As Boolean
        Dim LOOKbo As LOOKUP = DirectCast(target, LOOKUP)
        ' Takes the maximum code length from the linked category's Len; zero or less means no
        ' limit. For example, a Len of 3 rejects the code "1234" and accepts "123".
        Dim MaxLen As Integer = CATEGORYInfoList.GetCATEGORYInfo(LOOKbo.LookupCategory).Len
        If MaxLen > 0 AndAlso LOOKbo.Code.Length > MaxLen Then
            e.Description = String.Format(Helper.SatResourceProxy.ResStr("Maximum lenght is {0} characters"), MaxLen)
            Return False
        End If
        Return True
    End Function

    Private Sub AddSharedCommonRules()
        ValidationRules.AddRule(AddressOf LookupLenValidator, "Code")
        ValidationRules.AddRule(AddressOf UsrMan.DAInfoList.ContainsDAG, "DataAccessGroup")
    End Sub


    Protected Overrides Sub AddBusinessRules()
        AddSharedCommonRules()
        ' Reads per-field rules from LOOKUP's class schema. Required fields get an error-level
        ' required check, and a non-empty RegexPattern adds a warning-level pattern check. Because
        ' only error-level rules affect validity, a pattern mismatch on its own still lets the
        ' object be saved.
        For Each fld As BusinessRules.ClassField In BusinessRules.ClassSchema(Of LOOKUP)._fieldList
            If fld.Required Then
                ValidationRules.AddRule(AddressOf CommonRules.StringRequired, fld.FieldName, RuleSeverity.Error)
            End If
            If Not String.IsNullOrEmpty(fld.RegexPattern) Then
                ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs(fld.FieldName, fld.RegexPattern), RuleSeverity.Warning)
            End If
        Next
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New() ' require use of factory methods
        ' Runs for every instance, including those the data portal builds for create and fetch, so
        ' _DTB always reflects the context at construction time.
        _DTB = Helper.Context.velvatixContext.CurrentBECode()
    End Sub


    ''' <summary>
    ''' Builds the object directly, without the data portal, with only a category set. It checks
    ''' rules immediately so any broken rules show before the first edit.
    ''' </summary>
    Public Shared Function BlankLOOKUP(Optional ByVal pCategory As String = "") As LOOKUP
        Dim RetVal As New LOOKUP
        RetVal._lookupCategory = pCategory
        RetVal.ValidationRules.CheckRules()
        Return RetVal
    End Function

    Public Shared Function NewLOOKUP(ByVal pCategory As String, ByVal pCode As String) As LOOKUP
        ' Refuses a category/code pair that already exists in the database by throwing a
        ' SecurityException with the no-access message. Otherwise it creates the object through
        ' DataPortal_Create, which runs locally.
        If KeyDuplicated(pCategory, pCode) Then
            Throw New Security.SecurityException(String.Format(Helper.SatResourceProxy.ResStr("NOACCESS"), Helper.SatResourceProxy.ResStr("LOOKUP")))
        End If
        Return DataPortal.Create(Of LOOKUP)(New Criteria(pCategory, pCode))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As LOOKUP
        Dim match As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(ID, "(?<=[\:])[^\:]*|^[^\:]*")
        Return NewLOOKUP(match(0).Value.Trim(), match(1).Value.Trim())
    End Function


    Public Shared Function GetLOOKUP(ByVal pCategory As String, ByVal pCode As String) As LOOKUP
        ' If no row matches, the returned object stays new with empty keys, because FetchObject
        ' and MarkOld run only when a row is read.
        Return DataPortal.Fetch(Of LOOKUP)(New Criteria(pCategory, pCode))
    End Function
    Public Shared Function GetBO(ByVal ID As String) As LOOKUP
        Dim match As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(ID, "(?<=[\:])[^\:]*|^[^\:]*")
        Return GetLOOKUP(match(0).Value.Trim(), match(1).Value.Trim())
    End Function

    Public Shared Sub DeleteLOOKUP(ByVal pCategory As String, ByVal pCode As String)
        DataPortal.Delete(New Criteria(pCategory, pCode))
    End Sub

    ''' <summary>
    ''' Rejects unchanged or invalid objects with a ValidationException. It then commits pending
    ''' edits and clears the list cache before the base Save, which inserts, updates or deletes
    ''' according to the object's state.
    ''' </summary>
    Public Overrides Function Save() As LOOKUP
        If Not IsDirty Then _
            Throw New Validation.ValidationException(Helper.SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then _
            Throw New Validation.ValidationException(String.Format(Helper.SatResourceProxy.ResStr("INVALID"), Helper.SatResourceProxy.ResStr("LOOKUP")))
        ApplyEdit()
        LOOKUPInfoList.InvalidateCache()
        Return MyBase.Save()

    End Function

    Public Function CloneLOOKUP(ByVal ID As String) As LOOKUP
        Dim match As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(ID, "(?<=[\:])[^\:]*|^[^\:]*")
        Return CloneLOOKUP(match(0).Value.Trim(), match(1).Value.Trim())
    End Function

    Public Function CloneLOOKUP(ByVal pCategory As String, ByVal pCode As String) As LOOKUP
        ' The clone takes the new keys and is marked new, and therefore dirty, so saving it
        ' inserts a separate row rather than updating the source. Every other field is copied from
        ' this object.
        Dim retVal As LOOKUP = MyBase.Clone()
        retVal._lookupCategory = pCategory
        retVal._code = pCode
        retVal.MarkNew()
        retVal.ValidationRules.CheckRules()
        retVal.ApplyEdit()
        Return retVal
    End Function

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)

        _lookupCategory = criteria._category
        _code = criteria._code
        ValidationRules.CheckRules()

    End Sub
    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)

        Using ctx As ConnectionManager = ConnectionManager.GetManager()
            Using cm As SqlClient.SqlCommand = ctx.Connection.CreateCommand()
                cm.CommandType = CommandType.Text
                ' Filters on this object's own _DTB plus the criteria keys; keys that are Nothing
                ' become empty strings.
                cm.CommandText = <SqlText>SELECT * FROM velvatix_LOOKUP WHERE DTB=@DTB  AND LOOKUP_CATEGORY= @LOOKUP_CATEGORY AND CODE= @CODE </SqlText>.Value.Trim()
                cm.Parameters.AddWithValue("@DTB", If(_DTB, String.Empty))
                cm.Parameters.AddWithValue("@LOOKUP_CATEGORY", If(criteria._category, String.Empty))
                cm.Parameters.AddWithValue("@CODE", If(criteria._code, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        FetchObject(dr)
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    Private Sub FetchObject(ByVal dr As SafeDataReader)

        ' Text columns are right-trimmed. STATUS is treated as packed data and split into the
        ' data-access group and status by schema field name.
        _lookupCategory = (dr.GetString("LOOKUP_CATEGORY")).TrimEnd()
        _code = (dr.GetString("CODE")).TrimEnd()
        _lookupAlt = (dr.GetString("LOOKUP_ALT")).TrimEnd()
        _descriptn = (dr.GetString("DESCRIPTN")).TrimEnd()
        _descriptn1 = (dr.GetString("DESCRIPTN1")).TrimEnd()

        ' Set SubData for Bit fields.
        Dim PSM_DATA As String = dr.GetString("STATUS")
        _dag = ClassSchema(Of LOOKUP).GetSubData("_dag", PSM_DATA).Trim()
        _status = ClassSchema(Of LOOKUP).GetSubData("_status", PSM_DATA).Trim()

    End Sub


    Protected Overrides Sub DataPortal_Insert()

        Using ctx As ConnectionManager = ConnectionManager.GetManager()
            Using cm As SqlClient.SqlCommand = ctx.Connection.CreateCommand()
                ' Insert and update both call the same insert-or-update stored procedure with
                ' every field.
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_LOOKUP_InsertUpdate"
                AddInsertParameters(cm)
                cm.ExecuteNonQuery()
            End Using
        End Using

    End Sub
    Private Sub AddInsertParameters(ByVal cm As SqlClient.SqlCommand)
        cm.Parameters.AddWithValue("@DTB", _DTB)
        cm.Parameters.AddWithValue("@LOOKUP_CATEGORY", _lookupCategory.Trim())
        cm.Parameters.AddWithValue("@CODE", _code.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_ALT", _lookupAlt.Trim())
        cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
        cm.Parameters.AddWithValue("@DESCRIPTN1", _descriptn1.Trim())
        ' SetSubData builds the packed value up from an empty string, adding _status and then
        ' _dag, before it is sent as @STATUS.
        Dim PSM_DATA As String = String.Empty
        ClassSchema(Of LOOKUP).SetSubData("_status", _status, PSM_DATA)
        ClassSchema(Of LOOKUP).SetSubData("_dag", _dag, PSM_DATA)
        cm.Parameters.AddWithValue("@STATUS", PSM_DATA)

    End Sub


    Protected Overrides Sub DataPortal_Update()
        ' Sends exactly the same parameters as an insert.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        ' Deletes using the object's current keys under its own _DTB.
        DataPortal_Delete(New Criteria(_lookupCategory, _code))
    End Sub
    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using ctx As ConnectionManager = ConnectionManager.GetManager()
            Using cm As SqlClient.SqlCommand = ctx.Connection.CreateCommand()
                cm.CommandType = CommandType.Text
                cm.CommandText = <SqlText>DELETE velvatix_LOOKUP WHERE DTB=@DTB  AND LOOKUP_CATEGORY= @LOOKUP_CATEGORY AND CODE= @CODE </SqlText>.Value.Trim()
                cm.Parameters.AddWithValue("@DTB", If(_DTB, String.Empty))
                cm.Parameters.AddWithValue("@LOOKUP_CATEGORY", If(criteria._category, String.Empty))
                cm.Parameters.AddWithValue("@CODE", If(criteria._code, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_OnDataPortalInvokeComplete( _
     ByVal e As Csla.DataPortalEventArgs)
        ' Runs after each data-portal call on this type. The cache is cleared here only when the
        ' call executes on the server; Save clears it on the calling side.
        If ApplicationContext.ExecutionLocation = _
           ApplicationContext.ExecutionLocations.Server Then
            LOOKUPInfoList.InvalidateCache()
        End If
    End Sub


#End Region

#Region " ExistsCheck "

    Public Shared Function Exists(ByVal ID As String) As Boolean
        Dim RetVal As LOOKUPInfo = Nothing
        ' Checks the cached LOOKUPInfoList, not the database; ID uses the "category:code" form.
        Return LOOKUPInfoList.ContainsID(ID, RetVal)
    End Function

    Public Shared Function Exists(ByVal pCategory As String, ByVal pCode As String) As Boolean
        Dim RetVal As LOOKUPInfo = Nothing
        Return LOOKUPInfoList.ContainsCode(pCategory, pCode, RetVal)
    End Function


    <Serializable()> _
    Private Class Criteria

        Public _category As String = String.Empty
        Public _code As String = String.Empty

        Public Sub New(ByVal pCategory As String, ByVal pCode As String)
            _category = pCategory
            _code = pCode
        End Sub
    End Class

	Public Shared Function KeyDuplicated(ByVal pLookupCategory As String, _
							ByVal pCode As String) As Boolean

        ' Uses the BE code current at call time. Single quotes in the key values are doubled
        ' before they are placed in the SQL text, and any count above zero counts as a duplicate.
        Dim SQLText As String = <SqlText>SELECT COUNT(*) FROM velvatix_LOOKUP WHERE DTB='<%= Helper.Context.velvatixContext.CurrentBECode() %>'  AND LOOKUP_CATEGORY= '<%= If(pLookupCategory, String.Empty).Replace("'", "''") %>' AND CODE= '<%= If(pCode, String.Empty).Replace("'", "''") %>'</SqlText>.Value.Trim()

		Dim RecCount As Integer = SQLCommander.GetScalarInteger(SQLText, "")
		Return (RecCount > 0)

	End Function

#End Region

#Region " IGenPartObject "

    Public Function CloneBO(ByVal newId As String) As Object Implements Helper.IGenPartObject.CloneBO
        Dim match As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(newId, "(?<=[\:])[^\:]*|^[^\:]*")
        ' Interface form of CloneLOOKUP: newId must be "category:code".
        Return CloneLOOKUP(match(0).Value.Trim(), match(1).Value.Trim())
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements Helper.IGenPartObject.GetBO
        ' Delegates to the shared GetBO, so id must use the "category:code" form.
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements Helper.IGenPartObject.myCommands
        Return Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements Helper.IGenPartObject.myFullName
        Return GetType(LOOKUP).ToString()
    End Function

    Public Function myName() As String Implements Helper.IGenPartObject.myName
        Return Helper.spcExtensions.Leaf(GetType(LOOKUP).ToString())
    End Function

    Public Function myQueryList() As IList Implements Helper.IGenPartObject.myQueryList
        ' With no category, returns the whole cached list; otherwise it returns only the entries
        ' whose Group exactly equals this object's category.
        If String.IsNullOrEmpty(_lookupCategory) Then
            Return LOOKUPInfoList.GetLOOKUPInfoList()
        Else
            Return LOOKUPInfoList.GetLOOKUPInfoList().Where(Function(info) info.Group.Equals(_lookupCategory)).ToList()
        End If
    End Function

#End Region

#Region " IDocLink "

    Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
        ' Builds the reference as "category#code"; for example, category "AB" and code "12" give
        ' "AB#12".
        Return String.Format("{0}#{1}", Get_TransType(), _code)
    End Function

    Public Function Get_TransType() As String Implements IDocLink.Get_TransType
        Return _lookupCategory
    End Function

#End Region

End Class
