' Editable business object for one category-mapping record, stored as a velvatix_RFMSC row with
' table code "CAM", keyed by FieldId and scoped to the business entity code captured at
' construction. Apart from the key, all properties travel packed in the PSM_DATA column:
' FetchObject unpacks them by field name and AddInsertParameters packs them under the same names,
' so the two lists must stay in step. New objects come from NewCATMAP, which refuses a key already
' in the table, and insert and update share one stored procedure. Save and server-side portal
' calls clear the CATMAPInfoList cache so lookups such as Exists see the change.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Csla
Imports Csla.Validation
Imports spc = System.String
Imports dte = System.DateTime
Imports bln = System.Boolean

Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO.BusinessRules

<Serializable()> _
Public Class CATMAP
    Inherits BusinessBase(Of CATMAP)
    Implements IComparable, IGenPartObject

#Region " Business Properties and Methods "
    'Database Name is used to retain the hotlink to the correct segment of the RFMSC table.
    Private _DTB As String = String.Empty
    ''' <summary>
    ''' Table code written to VELVATIX_TB; it keeps these rows apart from other kinds in
    ''' velvatix_RFMSC.
    ''' </summary>
    Const _VELVATIX_TB As String = "CAM"
    ''' <summary>
    ''' Shared, so inserts from all instances in the process run one at a time.
    ''' </summary>
    Private Shared _lockObj As New Object

    ''' <summary>
    ''' Data key for binding; it has no setter and is set only by create, fetch or clone.
    ''' </summary>
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property FieldId() As String
        Get
            Return _fieldId
        End Get
    End Property
    Private _fieldId As String = String.Empty


    Public Property LookupCategory() As String
        Get
            Return _lookupCategory
        End Get
        Set(ByVal value As String)
            ' Checks write permission first; Nothing is stored as an empty string, and
            ' PropertyHasChanged runs only on a real change, so assigning the same text again does
            ' not make the object dirty.
            CanWriteProperty("LookupCategory", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupCategory.Equals(value) Then
                _lookupCategory = value
                PropertyHasChanged("LookupCategory")
            End If
        End Set
    End Property
    Private _lookupCategory As String = String.Empty

    Public Property FieldDescriptn() As String
        Get
            Return _fieldDescriptn
        End Get
        Set(ByVal value As String)
            CanWriteProperty("FieldDescriptn", True)
            If value Is Nothing Then value = String.Empty
            If Not _fieldDescriptn.Equals(value) Then
                _fieldDescriptn = value
                PropertyHasChanged("FieldDescriptn")
            End If
        End Set
    End Property
    Private _fieldDescriptn As String = String.Empty

    Public Property FieldHeader() As String
        Get
            Return _fieldHeader
        End Get
        Set(ByVal value As String)
            CanWriteProperty("FieldHeader", True)
            If value Is Nothing Then value = String.Empty
            If Not _fieldHeader.Equals(value) Then
                _fieldHeader = value
                PropertyHasChanged("FieldHeader")
            End If
        End Set
    End Property
    Private _fieldHeader As String = String.Empty

    ''' <summary>
    ''' Backed by a "Y" or empty flag string as held in PSM_DATA. Reading ignores case, so a stored
    ''' "y" also counts as True; writing stores "Y" or empty, and only when the boolean value
    ''' changes.
    ''' </summary>
    Public Property NonValidated() As Boolean
        Get
            Return _nonValidated.Equals("Y", StringComparison.OrdinalIgnoreCase)
        End Get
        Set(ByVal Value As Boolean)
            CanWriteProperty("NonValidated", True)
            If NonValidated <> Value Then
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


    ''' <summary>
    ''' Same flag scheme as NonValidated.
    ''' </summary>
    Public Property IsMultiValue() As Boolean
        Get
            Return _isMultiValue.Equals("Y", StringComparison.OrdinalIgnoreCase)
        End Get
        Set(ByVal Value As Boolean)
            CanWriteProperty("IsMultiValue", True)
            If IsMultiValue <> Value Then
                If Value Then
                    _isMultiValue = "Y"
                Else
                    _isMultiValue = String.Empty
                End If
                PropertyHasChanged("IsMultiValue")
            End If
        End Set
    End Property
    Private _isMultiValue As String = String.Empty

    ''' <summary>
    ''' The key is the object's identity value.
    ''' </summary>
    Protected Overrides Function GetIdValue() As Object

        Return _fieldId
    End Function

    ''' <summary>
    ''' Compares trimmed key text with the VB string operators, so ordering follows the project's
    ''' Option Compare; e.g. FieldId "AB " against "AB" gives 0, and "AA" against "AB" gives -1. A
    ''' Nothing argument throws on ToString.
    ''' </summary>
    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo

        Dim ItemTo As String = IDObject.ToString
        Dim MyString As String = _fieldId.Trim
        Dim Other As String = ItemTo.Trim

        If MyString < Other Then
            Return -1
        ElseIf MyString > Other Then
            Return 1
        Else
            Return 0
        End If

    End Function

#End Region

#Region " Validation Rules"

    Private Sub AddSharedCommonRules()
        ' LookupCategory must be non-empty whatever the schema says; priority 0 runs it with the
        ' other required checks.
        ValidationRules.AddRule(AddressOf Csla.Validation.CommonRules.StringRequired, "LookupCategory", 0)
    End Sub

    Protected Overrides Sub AddBusinessRules()
        AddSharedCommonRules()

        ' Adds required and pattern rules from the field list ClassSchema holds for CATMAP, so
        ' constraints can change without editing this class; pattern rules get priority 1, after
        ' the priority 0 required checks.
        For Each FL As ClassField In ClassSchema(Of CATMAP)._fieldList
            If FL.Required Then
                ValidationRules.AddRule(AddressOf CommonRules.StringRequired, FL.FieldName, 0)
            End If
            If Not String.IsNullOrEmpty(FL.RegexPattern) Then
                ValidationRules.AddRule( _
                AddressOf CommonRules.RegExMatch, _
                New CommonRules.RegExRuleArgs(FL.FieldName, FL.RegexPattern), 1)
            End If
        Next

        MyBase.AddBusinessRules()
    End Sub


#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Private, so instances come only from the factories and the data portal; the entity code
    ''' captured here is used by fetch, insert and delete.
    ''' </summary>
    Private Sub New() 'constructor
        _DTB = velvatixContext.CurrentBECode
    End Sub
    Public Shared Function BlankCATMAP() As CATMAP
        Return New CATMAP()
    End Function

    Public Shared Function NewCATMAP(ByVal pFieldId As String) As CATMAP
        ' KeyDuplicated queries the table rather than the cache, so a key saved elsewhere is also
        ' refused.
        If KeyDuplicated(pFieldId) Then

            Throw New System.Security.SecurityException( _
                               String.Format(ResStr("NOACCESS"), ResStr("CATMAP")))
        Else
            Return DataPortal.Create(Of CATMAP)(New Criteria(pFieldId))
        End If
    End Function
    ''' <summary>
    ''' NewBO and GetBO trim the id; the direct factories pass it unchanged.
    ''' </summary>
    Public Shared Function NewBO(ByVal ID As String) As CATMAP
        Dim strKey As String = ID.Trim
        Return NewCATMAP(strKey)
    End Function

    Public Shared Function GetCATMAP(ByVal pFieldId As String) As CATMAP
        Return DataPortal.Fetch(Of CATMAP)(New Criteria(pFieldId))
    End Function
    Public Shared Function GetBO(ByVal ID As String) As CATMAP
        Dim strKey As String = ID.Trim
        Return GetCATMAP(strKey)
    End Function


    Public Shared Sub DeleteCATMAP(ByVal pFieldId As String)
        DataPortal.Delete(New Criteria(pFieldId))
    End Sub

    ''' <summary>
    ''' Rejects an unchanged or invalid object with a ValidationException carrying a resource
    ''' message, ends any edit, clears the list cache, then lets the base class choose insert,
    ''' update or delete.
    ''' </summary>
    Public Overrides Function Save() As CATMAP

        If Not IsDirty Then Throw New Validation.ValidationException( _
                               ResStr("NOTDIRTY"))

        If Not IsSavable Then Throw New Validation.ValidationException( _
                              String.Format(ResStr("INVALID"), ResStr("CATMAP")))


        ApplyEdit()
        CATMAPInfoList.InvalidateCache()
        Return MyBase.Save
    End Function

    Public Function CloneCATMAP(ByVal ID As String) As CATMAP
        ' Copies this object, gives the copy the trimmed new key and marks it new so saving writes
        ' a separate record; rules are checked again for the new key.
        Dim o As CATMAP = MyBase.Clone()
        Dim NewId As String = ID.Trim
        o._fieldId = NewId
        o.MarkNew()
        o.ValidationRules.CheckRules()
        o.ApplyEdit()
        Return o
    End Function
    <Serializable()> _
    Private Class Criteria
        Public _fieldId As String = String.Empty

        Public Sub New(ByVal pFieldId As String)
            Me._fieldId = pFieldId
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        ' Runs locally with no database access: only the key is set and rules are checked, so
        ' required-field errors show at once.
        _fieldId = criteria._fieldId
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)

        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", _VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", criteria._fieldId)

                Using dr As New SafeDataReader(cm.ExecuteReader)
                    ' Only the first matching row is used; with no match the object stays new with
                    ' empty fields, and saving it inserts a record.
                    If dr.Read() Then
                        FetchObject(dr)
                        ' Marks the object as existing so a later Save goes to DataPortal_Update.
                        MarkOld()
                    End If
                End Using
            End Using

        End Using
    End Sub

    Private Sub FetchObject(ByVal dr As SafeDataReader)
        Dim PSMData As spc
        ' Padding is trimmed from the key and the packed data before each field is extracted by
        ' name.
        _fieldId = dr.GetString("KEY_FIELDS").TrimEnd()
        PSMData = dr.GetString("PSM_DATA").TrimEnd()
        _lookupCategory = ClassSchema(Of CATMAP).GetSubData("_lookupCategory", PSMData).Trim
        _fieldHeader = ClassSchema(Of CATMAP).GetSubData("_fieldHeader", PSMData).Trim
        _fieldDescriptn = ClassSchema(Of CATMAP).GetSubData("_fieldDescriptn", PSMData).Trim
        _nonValidated = ClassSchema(Of CATMAP).GetSubData("_nonValidated", PSMData).Trim
        _isMultiValue = ClassSchema(Of CATMAP).GetSubData("_isMultiValue", PSMData).Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        SyncLock _lockObj
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand

                    'Necessary to separate in order to run validations and business rules etc.
                    cm.CommandType = CommandType.StoredProcedure
                    cm.CommandText = "velvatix_RFMSC_InsertUpdate"

                    AddInsertParameters(cm)

                    cm.ExecuteNonQuery()
                End Using
            End Using
        End SyncLock
    End Sub

    Private Sub AddInsertParameters(ByVal cm As SqlCommand)
        ' Packs each property into PSMData under the names FetchObject reads; the description is
        ' stored untrimmed, the others trimmed. The procedure also gets LookupCategory as its own
        ' LOOKUP value and today's date converted by ToSunDate.
        Dim PSMData As spc = String.Empty
        Dim PKValues As spc = _fieldId.Trim

        ClassSchema(Of CATMAP).SetSubData("_lookupCategory", _lookupCategory.Trim, PSMData)
        ClassSchema(Of CATMAP).SetSubData("_fieldHeader", _fieldHeader.Trim, PSMData)
        ClassSchema(Of CATMAP).SetSubData("_fieldDescriptn", _fieldDescriptn, PSMData)
        ClassSchema(Of CATMAP).SetSubData("_nonValidated", _nonValidated.Trim, PSMData)
        ClassSchema(Of CATMAP).SetSubData("_isMultiValue", _isMultiValue.Trim, PSMData)
        cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
        cm.Parameters.AddWithValue("@VELVATIX_TB", _VELVATIX_TB)
        cm.Parameters.AddWithValue("@KEY_FIELDS", PKValues.Trim)
        cm.Parameters.AddWithValue("@LOOKUP", _lookupCategory)
        cm.Parameters.AddWithValue("@UPDATED", Today.ToSunDate)
        cm.Parameters.AddWithValue("@PSM_DATA", PSMData)

    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert() 'the transact SQL MERGE handles inserts and updates as a single method.
    End Sub

    ''' <summary>
    ''' Deleting a fetched object removes its row by its own key.
    ''' </summary>
    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_fieldId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria) ' used for Deleting a MultiRecord

        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", _VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", criteria._fieldId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_OnDataPortalInvokeComplete(ByVal e As Csla.DataPortalEventArgs)
        ' Server side only, so a remote call also clears the cache in the server process; Save
        ' clears the client copy.
        If ApplicationContext.ExecutionLocation = ApplicationContext.ExecutionLocations.Server Then
            CATMAPInfoList.InvalidateCache()
        End If
    End Sub

#End Region

#Region "Static Connections"

    ''' <summary>
    ''' Answers from the cached CATMAPInfoList, unlike KeyDuplicated, which queries the table.
    ''' </summary>
    Public Shared Function Exists(ByVal pFieldId As spc) As bln

        Return CATMAPInfoList.ContainsCode(pFieldId)
    End Function


    Public Shared Function KeyDuplicated(ByVal pFieldId As String) As Boolean
        ' Embeds the current entity code and the key in quoted query text, doubling any single
        ' quote inside them, e.g. A'B becomes A''B; any count above zero means the key exists.
        Dim sqlText As String = <SqlText>SELECT COUNT(*) FROM velvatix_RFMSC WHERE VELVATIX_DB='<%= Replace(velvatixContext.CurrentBECode, "'", "''") %>' AND VELVATIX_TB= '<%= _VELVATIX_TB %>' AND KEY_FIELDS= '<%= Replace(pFieldId, "'", "''") %>'</SqlText>.Value.Trim
        Return SQLCommander.GetScalarInteger(sqlText, "") > 0
    End Function

#End Region

#Region "Interface Connections"

    ''' <summary>
    ''' Members for the generic part interface: cloning, loading by id, the standard reference
    ''' commands, type names and the cached query list.
    ''' </summary>
    Public Function CloneBO(newId As String) As Object Implements IGenPartObject.CloneBO
        Return Me.CloneCATMAP(newId)
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Helper.Action.StandardReferenceCommands
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(CATMAP).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return GetType(CATMAP).ToString.Leaf
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return CATMAPInfoList.GetCATMAPInfoList
    End Function

#End Region

End Class
