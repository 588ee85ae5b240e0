' Maintains rows of table SSRFANV keyed by category and code within the current business entity.
' NC is the editable business object for a row, and NCInfo is its read-only counterpart. Shared
' factories create, fetch and delete NC through the CSLA data portal. Creating an object first
' checks the key against the database. Fetch and delete run parameterised SQL, and insert and
' update both run one stored procedure. Save and DeleteNC invalidate the cached NCInfoList that
' Exists answers from. Several entry points take one ID string of the form category:code and split
' it with one regular expression, which matches the shape GetIdValue produces.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports Csla
Imports Csla.Validation
Imports velvatix.Helper


Namespace LA
''' <summary>
''' The object's identity is the pair of category and code, which only the factories, the fetch and
''' cloning set. Other fields change through properties that call PropertyHasChanged only when the
''' value really differs.
''' </summary>
<Serializable()> _
Public Class NC
    Inherits Csla.BusinessBase(Of NC)
    Implements velvatix.Helper.IGenPartObject

     
#Region " Business Methods "
#Region " Business Properties "
    ''' <summary>
    ''' Business entity code captured once in the constructor. Every fetch, insert and delete of
    ''' this instance sends it as SUN_DB, so the object keeps the scope it was built in even if the
    ''' current entity changes later.
    ''' </summary>
    Private _DTB As String
    Private _category As String = String.Empty
    Private _code As String = String.Empty
    Private _lookup As String = String.Empty

    ''' <summary>
    ''' Exposed only as text through Updated. The date written on save does not come from this field
    ''' but is today's date (see AddInsertParameters).
    ''' </summary>
    Private _updated As velvatix.Helper.SmartDate

    Dim _name As String = String.Empty
    ''' <summary>
    ''' Flag fields hold "Y" for true and an empty string for false; ProhbPost and BudgetStop turn
    ''' them into Boolean values.
    ''' </summary>
    Dim _prohbPost As String = String.Empty
    Dim _budgetCheck As String = String.Empty
    Dim _budgetStop As String = String.Empty
    Dim _data1 As String = String.Empty

#Region "  Properties and Methods "

    ''' <summary>
    ''' Marked as primary key and not identity. It is read-only because changing it would point the
    ''' object at a different row.
    ''' </summary>
    <DataObjectField(True, False)> _
    Public ReadOnly Property Category() As String
        Get
            Return _category
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property
    Public Property Lookup() As String
        Get
            Return _lookup
        End Get
        Set(ByVal value As  String)
            ' Nothing is stored as an empty string, so the Equals call below and the later Trim on
            ' insert never meet a null.
            If value Is Nothing Then value = String.Empty
            ' Only a real change marks the object dirty, so assigning the same value again does
            ' not make Save possible.
            If Not _lookup.Equals(value) Then
                _lookup = value
                PropertyHasChanged("Lookup")
            End If
        End Set
    End Property

    Public Property Updated() As String
        Get
            Return _updated.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _updated.Text.Equals(value) Then
                _updated.Text = value
                PropertyHasChanged("Updated")
            End If
        End Set
    End Property
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _name.Equals(value) Then
                _name = value
                PropertyHasChanged("Name")
            End If
        End Set
    End Property
    Public Property ProhbPost() As Boolean
        Get
            Me.CanReadProperty("ProhbPost", True)
            ' Only an exact "Y" counts as true; any other stored text, including a lowercase y,
            ' reads as False.
            Return _prohbPost = "Y"
        End Get
        Set(ByVal value As Boolean)
            Me.CanWriteProperty("ProhbPost", True)
            Dim Can As Boolean = (_prohbPost = "Y")
            If Not Can = value Then
                ' False stores an empty string, not "N". A value of "N" read from the database
                ' therefore stays "N" when set to False, and only becomes empty after being set to
                ' True and then False.
                If value Then _prohbPost = "Y" Else _prohbPost = String.Empty
                PropertyHasChanged("ProhbPost")
            End If
        End Set
    End Property
    Public Property BudgetCheck() As String
        Get
            Return _budgetCheck
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _budgetCheck.Equals(value) Then
                _budgetCheck = value
                PropertyHasChanged("BudgetCheck")
            End If
        End Set
    End Property
    Public Property BudgetStop() As Boolean
        Get
            Me.CanReadProperty("BudgetStop", True)
            Return _budgetStop = "Y"
        End Get
        Set(ByVal value As Boolean)
            ' Same Y-or-empty encoding as ProhbPost.
            Me.CanWriteProperty("BudgetStop", True)
            Dim Can As Boolean = (_budgetStop = "Y")
            If Not Can = value Then
                If value Then _budgetStop = "Y" Else _budgetStop = String.Empty
                PropertyHasChanged("BudgetStop")
            End If
        End Set
    End Property
    Public Property DataAccessGroup() As String
        Get
            Return _data1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _data1.Equals(value) Then
                _data1 = value
                PropertyHasChanged("DataAccessGroup")
            End If
        End Set
    End Property


#End Region

    Protected Overrides Function GetIdValue() As Object
        ' For category AB and code 1001 this yields "AB:1001", the form that NewBO, GetBO, Exists
        ' and CloneBO split back into its two parts.
        Return String.Format("{0}:{1}", _category, _code)
    End Function

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Private Sub AddSharedCommonRules()
        ' Category and Name must be non-empty and Code must be at most 15 characters. Category
        ' must also pass NDInfoList.ContainsCode.
        ValidationRules.AddRule(AddressOf Csla.Validation.CommonRules.StringRequired, "Category")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, _
        New CommonRules.MaxLengthRuleArgs("Code", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Name")
        ' The pattern is anchored, so a value passes only if it is a single Y, N, C or
        ' whitespace character. An empty string passes through ^$.
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, _
              New CommonRules.RegExRuleArgs("BudgetCheck", "^[YNC\s]$|^$"))
        ValidationRules.AddRule(AddressOf NDInfoList.ContainsCode, "Category")
    End Sub
    Protected Overrides Sub AddBusinessRules()
        ' The common rules are registered before the base class adds its own.
        AddSharedCommonRules()
        MyBase.AddBusinessRules()
    End Sub

    Public Shared Function BlankNC(Optional ByVal pCategory As String = "") As NC
        ' Builds the object directly, outside the data portal and with no duplicate check, setting
        ' only the category. Name is empty, so the rules checked here leave it invalid until Name
        ' is set.
        Dim item As NC = New NC
        item._category = pCategory
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewNC(ByVal category As String, ByVal code As String) As NC
        ' Rejects a key that already has a row in the current business entity before anything is
        ' created; BusinessRuleStop reports it along with the code.
        If KeyDuplicated(category, code) Then
            Dim Str As String = SatResourceProxy.ResStr("NOACCESS")
            ExceptionThower.BusinessRuleStop(Str, code)
        End If
        ' DataPortal_Create is RunLocal, so creation runs in this process and only copies the key
        ' and checks the rules; nothing is read from the database.
        Return DataPortal.Create(Of NC)(New Criteria(category, code))

    End Function
    Public Shared Function NewBO(ByVal ID As String) As NC
        Dim xcategory, xcode As String
        ' For "AB:1001" the first match is "AB" through the ^ branch, and NextMatch is "1001"
        ' through the colon lookbehind. With no colon the code comes back empty, and for "AB:1:2"
        ' the third part is ignored.
        xcategory = System.Text.RegularExpressions.Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").ToString
        xcode = System.Text.RegularExpressions.Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").NextMatch.ToString
        Return NewNC(xcategory, xcode)
    End Function
    Public Shared Function GetNC(ByVal category As String, ByVal code As String) As NC
        Return DataPortal.Fetch(Of NC)(New Criteria(category, code))
    End Function
    Public Shared Function GetBO(ByVal ID As String) As NC
        Dim xcategory, xcode As String
        ' Same split as NewBO, and here too the parts are not trimmed, unlike in CloneBO.
        xcategory = System.Text.RegularExpressions.Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").ToString
        xcode = System.Text.RegularExpressions.Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").NextMatch.ToString

        Return GetNC(xcategory, xcode)
    End Function

    Public Shared Sub DeleteNC(ByVal category As String, ByVal code As String)
        ' Deletes by key without loading the row. The portal runs DataPortal_Delete on a fresh
        ' instance whose business entity scope is taken when that instance is constructed.
        DataPortal.Delete(New Criteria(category, code))
        ' Exists answers from the cached list, which a delete makes stale as a save does.
        NCInfoList.InvalidateCache()
    End Sub


    Public Overloads Overrides Function Save() As NC
        ' A clean or invalid object is refused with a ValidationException before the base Save is
        ' reached; both messages come from the resource proxy.
        If Not IsDirty Then
            Throw New Validation.ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("NC")))
        End If

        ' ApplyEdit commits any pending edit level first. The base Save returns a new object,
        ' which callers must use in place of this one. The cache is invalidated only after that
        ' save returns without throwing.
        ApplyEdit()
        Save = MyBase.Save()
        NCInfoList.InvalidateCache()
    End Function

    Public Function CloneNC(ByVal Category As String, ByVal CloningCode As String) As NC
        If KeyDuplicated(Category, CloningCode) Then
            Dim Str As String = SatResourceProxy.ResStr("NOACCESS")
            ExceptionThower.BusinessRuleStop(Str, CloningCode)
        End If
        ' The copy keeps every other field of the source, including its business entity scope,
        ' name and flags; only the key is replaced below.
        CloneNC = MyBase.Clone
        CloneNC._category = Category
        CloneNC._code = CloningCode
        ' MarkNew makes the next Save an insert. CheckRules revalidates with the new key, so, for
        ' example, a code longer than 15 characters now shows as broken.
        CloneNC.MarkNew()
        CloneNC.ValidationRules.CheckRules()
        Return CloneNC
    End Function

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _category = criteria.Category
        _code = criteria.Code
        ValidationRules.CheckRules()
    End Sub

    ' DataPortal_Fetch
    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)

        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cmd As SqlCommand = cn.Connection.CreateCommand
                cmd.CommandType = CommandType.Text
                ' Parameterised by business entity, category and code; If() sends an empty string
                ' in place of a null value.
                cmd.CommandText = <Script>SELECT * FROM SSRFANV WHERE SUN_DB=@SUN_DB AND CATEGORY=@CATEGORY AND CODE=@CODE</Script>.Value.Trim()
                cmd.Parameters.AddWithValue("@SUN_DB", If(_DTB, String.Empty))
                cmd.Parameters.AddWithValue("@CATEGORY", If(criteria.Category, String.Empty))
                cmd.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))

                Using dr As New Csla.Data.SafeDataReader(cmd.ExecuteReader())
                    ' When no row matches, every field keeps its default. The returned object then
                    ' has an empty category and code rather than the requested key.
                    If dr.Read() Then
                        ' Columns are trimmed on read, so a padded "Y " still reads as a true
                        ' flag.
                        _category = dr.GetString("CATEGORY").Trim()
                        _code = dr.GetString("CODE").Trim()
                        _lookup = dr.GetString("LOOKUP").Trim()
                        _updated.Text = dr.GetString("UPDATED").Trim()
                        _name = dr.GetString("NAME").Trim()
                        _prohbPost = dr.GetString("PROHB_POST").Trim()
                        _budgetCheck = dr.GetString("BUDGET_CHECK").Trim()
                        _budgetStop = dr.GetString("BUDGET_STOP").Trim()
                        _data1 = dr.GetString("DATA_1").Trim()
                    End If
                End Using
            End Using
        End Using
    End Sub

    ' DataPortal_Insert
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cmd As SqlCommand = cn.Connection.CreateCommand
                cmd.CommandType = CommandType.StoredProcedure
                ' DataPortal_Update calls this same method, so new and existing objects send
                ' identical parameters to one stored procedure.
                cmd.CommandText = "velvatix_NC_InsertUpdate"

                AddInsertParameters(cmd)
                cmd.ExecuteNonQuery()

            End Using
        End Using
    End Sub
    Private Sub AddInsertParameters(ByVal cm As SqlCommand)
        cm.Parameters.AddWithValue("@SUN_DB", _DTB)
        cm.Parameters.AddWithValue("@CATEGORY", _category.Trim)
        cm.Parameters.AddWithValue("@CODE", _code.Trim)
        cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
        ' The stored date is always today's, in the form ToSunDate gives; any value set through
        ' Updated is not sent.
        cm.Parameters.AddWithValue("@UPDATED", Today.ToSunDate)
        cm.Parameters.AddWithValue("@NAME", _name.Trim)

        ' Flags are sent as held, "Y" or empty, without trimming.
        cm.Parameters.AddWithValue("@PROHB_POST", _prohbPost)
        cm.Parameters.AddWithValue("@BUDGET_CHECK", _budgetCheck)
        cm.Parameters.AddWithValue("@BUDGET_STOP", _budgetStop)
        cm.Parameters.AddWithValue("@DATA_1", _data1.Trim)

    End Sub

    ' DataPortal_Update
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    ' DataPortal_DeleteSelf
    Protected Overrides Sub DataPortal_DeleteSelf()
        ' Uses the object's current key, which cannot differ from the one it was loaded or created
        ' with because Category and Code are read-only.
        DataPortal_Delete(New Criteria(_category, _code))
    End Sub

    ' DataPortal_Delete
    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cmd As SqlCommand = cn.Connection.CreateCommand
                cmd.CommandType = CommandType.Text
                cmd.CommandText = <script>DELETE FROM SSRFANV WHERE SUN_DB=@SUN_DB AND CATEGORY=@CATEGORY AND CODE=@CODE</script>.Value.Trim
                cmd.Parameters.AddWithValue("@SUN_DB", If(_DTB, String.Empty))
                cmd.Parameters.AddWithValue("@CATEGORY", If(criteria.Category, String.Empty))
                cmd.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))
                cmd.ExecuteNonQuery()

            End Using
        End Using
    End Sub

    Public Overloads Shared Function Exists(ByVal ID As String) As Boolean
        Dim xcategory, xcode As String
        xcategory = System.Text.RegularExpressions.Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").ToString
        xcode = System.Text.RegularExpressions.Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").NextMatch.ToString

        Return Exists(xcategory, xcode)
    End Function
    Public Overloads Shared Function Exists(ByVal category As String, ByVal code As String) As Boolean
        Dim item As NCInfo = Nothing
        ' Answers from NCInfoList.ContainsCode instead of querying the table; the item it finds is
        ' not used.
        Return NCInfoList.ContainsCode(category, code, item)
    End Function

    Public Shared Function KeyDuplicated(ByVal pCategory As String, ByVal pCode As String) As Boolean

        ' Built as literal SQL from an XML literal, with each value passed through SqlQuote. The
        ' entity code is read from the current context at call time, not from any instance.
        Dim xSQLQueryTemplate As XElement = <Script>SELECT COUNT(CODE) FROM SSRFANV WHERE SUN_DB='<%= SqlQuote(velvatix.Helper.Context.velvatixContext.CurrentBECode) %>' AND CATEGORY='<%= SqlQuote(pCategory) %>' AND CODE='<%= SqlQuote(pCode) %>'</Script>
        Dim xSQL As String = xSQLQueryTemplate.Value.Trim
        Dim res As Integer = SQLCommander.GetScalarInteger(xSQL, "")
        ' Any count above zero counts as a duplicate.
        Return res > 0
    End Function

    Private Shared Function SqlQuote(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        ' Doubling each quote keeps the value inside its SQL string literal: AB'C becomes AB''C.
        Return value.Replace("'", "''")
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        ' Unlike the other parsers, this one trims both parts and needs a colon in newId. Without
        ' one there is only a single match, and Item(1) fails.
        Dim myMatches As MatchCollection = System.Text.RegularExpressions.Regex.Matches(newId, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim xcategory As String = myMatches.Item(0).Value.Trim
        Dim xcode As String = myMatches.Item(1).Value.Trim
        Return CloneNC(xcategory, xcode)
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Overloads Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "NC"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        ' The interface's query list is the cached read-only list.
        Return NCInfoList.GetNCInfoList
    End Function
#End Region
#Region "Custom Criteria"
    ''' <summary>
    ''' Serializable so it can cross the data portal; being nested in NC ties it to that class for
    ''' the portal.
    ''' </summary>
    <Serializable()> _
    Private Class Criteria
        Public Category As String
        Public Code As String
        Public Sub New(ByVal category As String, ByVal code As String)
            Me.Category = category
            Me.Code = code

        End Sub
    End Class
#End Region
#End Region

End Class


#Region " NCInfo Class "
''' <summary>
''' Read-only form of a row, built only from a data reader or empty through the Friend factories; it
''' does not read the UPDATED column.
''' </summary>
<Serializable()> _
 Public Class NCInfo
    Inherits Csla.ReadOnlyBase(Of NCInfo)
    Implements IInfo, IInfoStatus, IComparable

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

#Region " Business Properties "

    Private _category As String = String.Empty
    Private _code As String = String.Empty
    Private _lookup As String = String.Empty

    Private _name As String = String.Empty
    Private _prohbPost As String = String.Empty
    Private _data1 As String = String.Empty
    Private _budgetCheck As String = String.Empty
    Private _budgetStop As String = String.Empty

#End Region
#Region " Properties and Methods "
    Public ReadOnly Property Category() As String

        Get
            Return _category
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _code
        End Get
    End Property


    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookup
        End Get
    End Property


    ''' <summary>
    ''' Description returns the name after StrUtilities.VNI2UniCode, while Descriptn returns the
    ''' stored name unchanged.
    ''' </summary>
    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return StrUtilities.VNI2UniCode(_name)
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _name
        End Get
    End Property
    Public ReadOnly Property ProhbPost() As String
        Get
            Return _prohbPost
        End Get

    End Property
    ''' <summary>
    ''' The values of Status, numbered as InfoStatus numbers them.
    ''' </summary>
    Public Enum LiveStatus As Byte
        Open
        Closed
        Suspended
    End Enum
    Public ReadOnly Property Status() As Byte Implements IInfoStatus.Status
        Get
            ' The value is trimmed and upper-cased first, so "y" counts here, although
            ' NC.ProhbPost needs an exact "Y". The result 1 is Closed in LiveStatus and 0 is Open;
            ' Suspended is never returned.
            If _prohbPost.Trim.ToUpper = "Y" Then Return 1 Else Return 0
        End Get
    End Property
    Public ReadOnly Property BudgetCheck() As String
        Get
            Return _budgetCheck
        End Get

    End Property
    Public ReadOnly Property BudgetStop() As Boolean
        Get

            CanReadProperty("BudgetStop", True)
            Return _budgetStop = "Y"

        End Get


    End Property
    Public ReadOnly Property DataAccessGroup() As String
        Get
            Return _data1
        End Get

    End Property


#End Region

    Protected Overrides Function GetIdValue() As Object
        ' Same category:code form as NC, so the key that Key returns can be split by the pattern
        ' used in CompareTo.
        Return _category & ":" & _code
    End Function
    Public Function CompareTo(ByVal ID As Object) As Integer Implements IComparable.CompareTo

        Dim xcategory, xcode As String
        ' ID is converted with ToString and split like an NC ID, so a key string such as "AB:1001"
        ' compares correctly.
        xcategory = System.Text.RegularExpressions.Regex.Match(ID.ToString, "(?<=[\:])[^\:]*|^[^\:]*").ToString
        xcode = System.Text.RegularExpressions.Regex.Match(ID.ToString, "(?<=[\:])[^\:]*|^[^\:]*").NextMatch.ToString


        Dim result As Integer
        ' Category decides first, then code. Both are compared as strings, so within one category
        ' code "10" sorts before "2".
        result = _category.Trim.CompareTo(xcategory.Trim)
        If result <> 0 Then Return result

        result = _code.Trim.CompareTo(xcode.Trim)
        Return result
    End Function
    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        ' Clears the shared list cache, not anything held by this item.
        NCInfoList.InvalidateCache()
    End Sub

    Friend Shared Function GetNCInfo(ByVal dr As Csla.Data.SafeDataReader) As NCInfo
        Return New NCInfo(dr)
    End Function
    Friend Shared Function EmptyNCInfo() As NCInfo
        ' Every field stays an empty string.
        Return New NCInfo
    End Function
    Private Sub New()
        ' require use of factory method 
    End Sub

    ''' <summary>
    ''' Reads the reader's current row, so the caller must already have called Read. Every column is
    ''' trimmed, as in NC's fetch.
    ''' </summary>
    Private Sub New(ByVal dr As Csla.Data.SafeDataReader)
        With dr
            _category = .GetString("CATEGORY").Trim
            _code = .GetString("CODE").Trim
            _lookup = .GetString("LOOKUP").Trim
            _name = .GetString("NAME").Trim
            _prohbPost = .GetString("PROHB_POST").Trim
            _budgetCheck = .GetString("BUDGET_CHECK").Trim
            _budgetStop = .GetString("BUDGET_STOP").Trim
            _data1 = .GetString("DATA_1").Trim
        End With
    End Sub
End Class
#End Region
End Namespace
