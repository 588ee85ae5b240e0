' A CSLA editable object for one category definition in the SSRFMSC table. Its rows carry the
' SUN_TB value held in _SUNTB, with category and subcategory concatenated into KEY_FIELDS and the
' descriptive fields packed into SUN_DATA through ClassSchema. The shared factories go through the
' DataPortal to the DataPortal_* methods, and those scope every query to the business entity code
' captured at construction. Saving clears the NDInfoList cache so readers reload. The
' IGenPartObject members let generic commands create, fetch and clone instances from
' "category:subcategory" ids.
Option Strict On

Imports System.Collections.Generic
Imports System
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper
Imports velvatix.BO.BusinessRules
Imports System.Data.SqlClient
Imports System.Text
Imports velvatix.UsrMan

Namespace LA
<Serializable()> _
Public Class ND
    Inherits BusinessBase(Of ND)
    Implements IGenPartObject
#Region " Business Methods "

    ''' <summary>
    ''' Captured once in the constructor and used as SUN_DB for fetch, insert and delete. A later
    ''' change of business entity does not affect an existing instance.
    ''' </summary>
    Private _DTB As String
    ''' <summary>
    ''' The SUN_TB value shared by fetch, insert, delete and KeyDuplicated, so all of them address
    ''' the same rows.
    ''' </summary>
    Friend Const _SUNTB As String = "AND"
    ''' <summary>
    ''' Shared by all instances, so inserts from different objects in one process run one at a time.
    ''' </summary>
    Private Shared _lockObj As New Object()
    ''' <summary>
    ''' Marks Category as a key field, not an identity, for data-bound designers. SubCategory is
    ''' marked the same way.
    ''' </summary>
    <DataObjectField(True, False)> _
    Public ReadOnly Property Category() As String
        Get
            Return _category
        End Get
    End Property
    Private _category As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property SubCategory() As String
        Get
            Return _subCategory
        End Get
    End Property
    Private _subCategory As String = String.Empty
    Public Property LookUp() As String
        Get
            Return _lookUp
        End Get
        Set(ByVal Value As String)
            ' Null is turned into an empty string so the Equals check works. PropertyHasChanged
            ' runs only when the value really differs; the other string setters follow the same
            ' pattern.
            If Value Is Nothing Then Value = String.Empty

            If Not _lookUp.Equals(Value) Then
                _lookUp = Value
                PropertyHasChanged("LookUp")
            End If
        End Set

    End Property

    Private _lookUp As String = String.Empty
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty

            If Not _description.Equals(Value) Then
                _description = Value
                PropertyHasChanged("Description")
            End If
        End Set
    End Property
    Private _description As String = String.Empty
    Public Property ShortDesc() As String
        Get
            Return _shortDesc
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty

            If Not _shortDesc.Equals(Value) Then
                _shortDesc = Value
                PropertyHasChanged("ShortDesc")
            End If
        End Set
    End Property
    Private _shortDesc As String = String.Empty
    Public Property Mask() As String
        Get
            Return _mask
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty

            If Not _mask.Equals(Value) Then
                _mask = Value
                PropertyHasChanged("Mask")
            End If
        End Set
    End Property
    Private _mask As String = String.Empty
    ''' <summary>
    ''' Stored as "Y" or an empty string, matching the SUN_DATA format. NCInfoList.ContainsLiveCode
    ''' skips validation for categories where this is True.
    ''' </summary>
    Public Property NonValidated() As Boolean
        Get
            CanReadProperty("NonValidated", True)
            Return (_nonValidated = "Y")
        End Get
        Set(ByVal Value As Boolean)
            CanWriteProperty("NonValidated", True)
            If (_nonValidated = "Y") <> Value Then
                If Value Then
                    _nonValidated = "Y"
                Else
                    _nonValidated = String.Empty
                End If
                PropertyHasChanged("NonValidated")
            End If
        End Set
    End Property
    Private _nonValidated As String = String.Empty

    Public Property Amendable() As Boolean
        Get
            CanReadProperty("Amendable", True)
            Return (_amendable = "Y")
        End Get
        Set(ByVal Value As Boolean)
            CanWriteProperty("Amendable", True)
            If (_amendable = "Y") <> Value Then
                If Value Then
                    _amendable = "Y"
                Else
                    _amendable = String.Empty
                End If
                PropertyHasChanged("Amendable")
            End If
        End Set
    End Property
    Private _amendable As String = String.Empty

    Private _updated As Helper.SmartDate
    Public Property Updated() As String
        Get
            Return _updated.Text
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not _updated.Equals(Value) Then
                _updated.Text = Value
                PropertyHasChanged("Updated")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Produces ids like "A1:X". This is the same format that NewBO, GetBO and CloneBO split on the
    ''' colon.
    ''' </summary>
    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _category, _subCategory)
    End Function
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub
    ''' <summary>
    ''' Category must be one uppercase letter followed by one digit, such as "A1", and ShortDesc
    ''' must not be empty.
    ''' </summary>
    Private Sub AddSharedCommonRules()
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, _
                   New CommonRules.RegExRuleArgs("Category", "^[A-Z][0-9]$"))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ShortDesc")
    End Sub

    Protected Overrides Sub AddBusinessRules()
        AddSharedCommonRules()
        MyBase.AddBusinessRules()
    End Sub
    ''' <summary>
    ''' Runs the rules immediately so the new blank object reports its broken rules at once. For
    ''' example, its empty Category fails the pattern.
    ''' </summary>
    Public Shared Function BlankND() As ND
        Dim blank As ND = New ND()
        blank.ValidationRules.CheckRules()
        Return blank
    End Function


    ''' <summary>
    ''' When the key already exists, ExceptionThower.BusinessRuleStop is called with the NOACCESS
    ''' message before any create.
    ''' </summary>
    Public Shared Function NewND(ByVal category As String, ByVal subCategory As String) As ND
        If KeyDuplicated(category, subCategory) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), category)
        End If
        Return DataPortal.Create(Of ND)(New Criteria(category, subCategory))
    End Function
    Public Shared Function NewBO(ByVal ID As String) As ND
        ' The first match is the text before the first colon, and NextMatch is the text after it.
        ' "A1:X" yields "A1" and "X". "A1" alone yields "A1" and an empty subcategory.
        Dim category As String = Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").ToString()
        Dim subCategory As String = Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").NextMatch.ToString
        Return NewND(category, subCategory)
    End Function
    Public Shared Function GetND(ByVal category As String, ByVal subCategory As String) As ND
        Return DataPortal.Fetch(Of ND)(New Criteria(category, subCategory))
    End Function
    Public Shared Function GetBO(ByVal ID As String) As ND
        Dim category As String = Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").ToString()
        Dim subCategory As String = Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").NextMatch.ToString
        Return GetND(category, subCategory)
    End Function
    Public Shared Sub DeleteND(ByVal category As String, ByVal subCategory As String)
        DataPortal.Delete(New Criteria(category, subCategory))
    End Sub
    ''' <summary>
    ''' Fails when nothing has changed or the object is invalid. Otherwise it clears the NDInfoList
    ''' cache and commits the pending edit before the base save runs.
    ''' </summary>
    Public Overrides Function Save() As ND
        If Not IsDirty Then 'don't save anything
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ND")))
        End If

        NDInfoList.InvalidateCache()
        ApplyEdit()
        Return MyBase.Save()
    End Function
    ''' <summary>
    ''' Clones the object, then puts the new key on the copy. MarkNew makes the save an insert, and
    ''' the rules are checked again against the new category.
    ''' </summary>
    Public Function CloneND(ByVal CloningCode As String, ByVal subCategory As String) As ND

        Dim v = MyBase.Clone()
        v._category = CloningCode
        v._subCategory = subCategory
        v.MarkNew()
        v.ValidationRules.CheckRules()
        Return v
    End Function
    ''' <summary>
    ''' RunLocal keeps creation on the client. It only stores the key and evaluates the rules.
    ''' </summary>
    <RunLocal()> Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _category = criteria.Category
        _subCategory = criteria.SubCategory
        ValidationRules.CheckRules()
    End Sub
    ''' <summary>
    ''' Reads the single row whose KEY_FIELDS equals Criteria.MyKey. When no row matches, the fields
    ''' keep their empty defaults.
    ''' </summary>
    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)

        Using cn As ConnectionManager = ConnectionManager.GetManager()

            Using cm As SqlCommand = cn.Connection.CreateCommand()
                cm.CommandType = CommandType.Text
                cm.CommandText = (<SqlText>SELECT * FROM SSRFMSC WHERE SUN_DB=@SUN_DB  AND SUN_TB= @SUN_TB AND KEY_FIELDS= @KEY_FIELDS </SqlText>).Value.Trim
                cm.Parameters.AddWithValue("@SUN_DB", If(_DTB, String.Empty))
                cm.Parameters.AddWithValue("@SUN_TB", _SUNTB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", criteria.MyKey())

                Using dr As SafeDataReader = New SafeDataReader(cm.ExecuteReader())

                    If dr.Read Then
                        Me.FetchObject(dr)
                        MarkOld()
                    End If

                End Using

            End Using
        End Using

    End Sub
    ''' <summary>
    ''' Category and subcategory are cut out of KEY_FIELDS, and the descriptive fields out of
    ''' SUN_DATA, by ClassSchema field name. All of them are trimmed.
    ''' </summary>
    Private Sub FetchObject(ByVal dr As SafeDataReader)
        Dim sunData As String
        Dim keys As String = dr.GetString("KEY_FIELDS").TrimEnd
        _category = ClassSchema(Of ND).GetSubData("_category", keys).Trim
        _subCategory = ClassSchema(Of ND).GetSubData("_subCategory", keys).Trim
        sunData = dr.GetString("SUN_DATA").TrimEnd
        _lookUp = dr.GetString("LOOKUP").TrimEnd

        '///// SubData//////////////////////////////
        _description = ClassSchema(Of ND).GetSubData("_description", sunData).Trim
        _shortDesc = ClassSchema(Of ND).GetSubData("_shortDesc", sunData).Trim
        _mask = ClassSchema(Of ND).GetSubData("_mask", sunData).Trim
        _nonValidated = ClassSchema(Of ND).GetSubData("_nonValidated", sunData).Trim
        _amendable = ClassSchema(Of ND).GetSubData("_amendable", sunData).Trim
        _updated.Text = dr.GetString("UPDATED")
    End Sub

    ''' <summary>
    ''' The stored procedure does both insert and update, which is why DataPortal_Update simply
    ''' calls this method.
    ''' </summary>
    Protected Overrides Sub DataPortal_Insert()
        SyncLock _lockObj
            Using cn As ConnectionManager = ConnectionManager.GetManager()
                Using cm As SqlCommand = cn.Connection.CreateCommand()
                    cm.CommandType = CommandType.StoredProcedure
                    cm.CommandText = "velvatix_SSRFMSC_InsertUpdate"
                    AddInsertParameters(cm)
                    cm.ExecuteNonQuery()
                End Using
            End Using
        End SyncLock
    End Sub
    ''' <summary>
    ''' Packs the descriptive fields into one SUN_DATA string, in the reverse of FetchObject's
    ''' layout.
    ''' </summary>
    Private Sub AddInsertParameters(ByVal cm As SqlCommand)
        Dim sunData As String = String.Empty

        ClassSchema(Of ND).SetSubData("_description", _description, sunData)
        ClassSchema(Of ND).SetSubData("_shortDesc", _shortDesc, sunData)
        ClassSchema(Of ND).SetSubData("_mask", _mask, sunData)
        ClassSchema(Of ND).SetSubData("_nonValidated", _nonValidated, sunData)
        ClassSchema(Of ND).SetSubData("_amendable", _amendable, sunData)

        cm.Parameters.AddWithValue("@SUN_DB", _DTB.Trim)
        cm.Parameters.AddWithValue("@SUN_TB", _SUNTB.Trim)
        ' The key is a plain concatenation, so "A1" and "X" give "A1X". Fetch builds it through
        ' Criteria.MyKey instead.
        cm.Parameters.AddWithValue("@KEY_FIELDS", _category + _subCategory)
        cm.Parameters.AddWithValue("@LOOKUP", _lookUp.Trim)
        ' UPDATED is always set to today's date, whatever the Updated property holds.
        cm.Parameters.AddWithValue("@UPDATED", Today.ToSunDate) ' present date in sun date format
        cm.Parameters.AddWithValue("@SUN_DATA", sunData)

    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub
    ''' <summary>
    ''' Deletes by this object's own key through the same path as DeleteND.
    ''' </summary>
    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_category, _subCategory))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)

        Using cn As ConnectionManager = ConnectionManager.GetManager()

            Using cm As SqlCommand = cn.Connection.CreateCommand()
                cm.CommandType = CommandType.Text
                cm.CommandText = (<script>DELETE FROM SSRFMSC WHERE SUN_DB=@SUN_DB AND SUN_TB=@SUN_TB AND KEY_FIELDS=@KEY_FIELDS</script>).Value.Trim
                cm.Parameters.AddWithValue("@SUN_DB", If(_DTB, String.Empty))
                cm.Parameters.AddWithValue("@SUN_TB", _SUNTB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", criteria.Category + criteria.SubCategory)
                cm.ExecuteNonQuery()
            End Using

        End Using

    End Sub
    ''' <summary>
    ''' After any data portal call that runs on the server, that process's NDInfoList cache is
    ''' cleared. Save clears the caller's cache separately.
    ''' </summary>
    Protected Overrides Sub DataPortal_OnDataPortalInvokeComplete(ByVal e As DataPortalEventArgs)
        If ApplicationContext.ExecutionLocation = ApplicationContext.ExecutionLocations.Server Then
            ' code runs on server
            NDInfoList.InvalidateCache()
        End If
    End Sub
    Public Shared Function Exists(ByVal ID As String) As Boolean
        Return NDInfoList.ContainsID(ID)
    End Function
    ''' <summary>
    ''' With no subcategory, only the category code is looked up. Otherwise the
    ''' "category:subcategory" id form is looked up. Both checks use the cached NDInfoList.
    ''' </summary>
    Public Shared Function Exists(ByVal category As String, ByVal subCategory As String) As Boolean
        If String.IsNullOrEmpty(subCategory) Then
            Return NDInfoList.ContainsCode(category)
        Else
            Return Exists(String.Format("{0}:{1}", category, subCategory))
        End If
    End Function

    ''' <summary>
    ''' Counts matching rows directly in the database, scoped by the current business entity code
    ''' rather than an instance's _DTB. Single quotes in the key are doubled because the values are
    ''' embedded in the SQL text.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal category As String, ByVal subCategory As String) As Boolean
        Dim key As String = CStr((<Script>SELECT COUNT(KEY_FIELDS) FROM SSRFMSC WHERE SUN_DB='<%= Context.velvatixContext.CurrentBECode %>' AND SUN_TB='<%= _SUNTB %>' AND KEY_FIELDS='<%= (category + subCategory).Replace("'", "''") %>'</Script>).Value.Trim)
        Return (SQLCommander.GetScalarInteger(key, "") > 0)
    End Function
    ''' <summary>
    ''' Splits newId the same way as GetBO and uses the first two matches as category and
    ''' subcategory, trimmed.
    ''' </summary>
    Public Function CloneBO(newId As String) As Object Implements Helper.IGenPartObject.CloneBO
        Dim allMatches As MatchCollection = Regex.Matches(newId, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim category As String = allMatches(0).Value.Trim
        Dim subCategory As String = allMatches(1).Value.Trim
        Return CloneND(category, subCategory)
    End Function

    Public Function getBO1(id As String) As Object
        Return GetBO(id)
    End Function
    ''' <summary>
    ''' Return a class to be used to run Sat partial commands 
    ''' </summary>
    Private Function IGenPartObject_GetBO(id As String) As Object Implements IGenPartObject.GetBO
        Return getBO1(id)
    End Function

    ''' <summary>
    ''' Generic command hosts get the standard set of reference-data commands.
    ''' </summary>
    Public Function myCommands() As String() Implements Helper.IGenPartObject.myCommands
        Return Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements Helper.IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements Helper.IGenPartObject.myName
        Return "ND"
    End Function

    ''' <summary>
    ''' The query list is the shared NDInfoList, filtered as NDInfoList.GetNDInfoList decides.
    ''' </summary>
    Public Function myQueryList() As System.Collections.IList Implements Helper.IGenPartObject.myQueryList
        Return NDInfoList.GetNDInfoList
    End Function


#End Region

#Region " Criteria "

    ''' <summary>
    ''' Serializable because it carries the key through the data portal.
    ''' </summary>
    <Serializable()> _
    Private Class Criteria
        Public Category As String
        Public SubCategory As String
        Public Sub New(ByVal category As String, ByVal subCategory As String)

            Me.Category = category
            Me.SubCategory = subCategory
        End Sub
        ''' <summary>
        ''' Category is passed through StrUtilities.FitRight with width 2 and a space filler before
        ''' the subcategory is appended. This key is compared with KEY_FIELDS on fetch.
        ''' </summary>
        Public Function MyKey() As String
            Return StrUtilities.FitRight(Category, 2, " "c) + SubCategory
        End Function
    End Class

#End Region

End Class
End Namespace
