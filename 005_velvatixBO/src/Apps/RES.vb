' Defines an editable CSLA business object for one resource row, keyed by resource type plus code,
' and a read-only row class used for lists and galleries. RES is created client-side through
' NewRES/NewBO, loaded through GetRES/GetBO from the velvatix_RESOURCES_ table suffixed with the
' business-entity code, and persisted by Save, which sends both inserts and updates to a single
' stored procedure. The text id "type:code" produced by GetIdValue is split back into its two
' parts by the same regex in CompareTo, NewBO, GetBO, Exists and CloneBO. RESInfo is filled from
' one data-reader row and maps its fields onto the IInfo and IGalleryItem members.
Imports System.Xml.Linq
Imports System.Text.RegularExpressions
Imports Csla
Imports System.Text
Imports velvatix.Helper

Namespace Apps
#Region " Server Side Code "
    <Serializable()> _
    Public Class RES
        Inherits BusinessBase(Of RES)
        Implements IComparable
        Implements IGenPartObject

#Region "Attributes and Properties"
        ''' <summary>
        ''' Business-entity code read from the context when the object is constructed; it is
        ''' appended to the table name in fetch and delete, and to the stored procedure name in
        ''' insert.
        ''' </summary>
        Private _DTB As String = String.Empty
        ''' <summary>
        ''' Shared by every RES instance in the process, so only one DataPortal_Insert (and
        ''' therefore one DataPortal_Update) runs at a time.
        ''' </summary>
        Private Shared _lockObj As New Object

        Private _resourceType As String = String.Empty
        ''' <summary>
        ''' Type and code together form the key, and both are read-only; they are set by
        ''' DataPortal_Create, FetchObject or CloneRES.
        ''' </summary>
        <System.ComponentModel.DataObjectField(True, False)> _
        Public ReadOnly Property [ResourceType]() As String
            Get
                Return _resourceType
            End Get
        End Property

        Private _code As String = String.Empty
        <System.ComponentModel.DataObjectField(True, False)> _
        Public ReadOnly Property [Code]() As String
            Get
                Return _code
            End Get
        End Property

        Private _suspend As String = String.Empty
        Public Property [Suspend]() As String
            Get
                Return _suspend
            End Get
            Set(ByVal Value As String)
                ' CanWriteProperty with True throws when writing is not allowed. Nothing is turned
                ' into an empty string so Equals never runs on a null field. PropertyHasChanged,
                ' which marks the object dirty and rechecks this property's rules, is called only
                ' on a real change. The DataAccessGroup, UploadFrom and Data setters follow the
                ' same pattern.
                CanWriteProperty("Suspend", True)
                If Value Is Nothing Then Value = String.Empty
                If Not _suspend.Equals(Value) Then
                    _suspend = Value
                    PropertyHasChanged("Suspend")
                End If
            End Set
        End Property

        Private _dag As String = String.Empty
        Public Property [DataAccessGroup]() As String
            Get
                Return _dag
            End Get
            Set(ByVal Value As String)
                CanWriteProperty("DataAccessGroup", True)
                If Value Is Nothing Then Value = String.Empty
                If Not _dag.Equals(Value) Then
                    _dag = Value
                    PropertyHasChanged("DataAccessGroup")
                End If
            End Set
        End Property

        Private _updatedBy As String = String.Empty
        Public ReadOnly Property [UpdatedBy]() As String
            Get
                Return _updatedBy
            End Get
        End Property

        Private _uploadFrom As String = String.Empty
        Public Property [UploadFrom]() As String
            Get
                Return _uploadFrom
            End Get
            Set(ByVal Value As String)
                CanWriteProperty("UploadFrom", True)
                If Value Is Nothing Then Value = String.Empty
                If Not _uploadFrom.Equals(Value) Then
                    _uploadFrom = Value
                    PropertyHasChanged("UploadFrom")
                End If
            End Set
        End Property

        Private _data As String = String.Empty
        Public Property [Data]() As String
            Get
                Return _data
            End Get
            Set(ByVal Value As String)
                CanWriteProperty("Data", True)
                If Value Is Nothing Then Value = String.Empty
                If Not _data.Equals(Value) Then
                    _data = Value
                    PropertyHasChanged("Data")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Filled only by FetchObject; the value written to the database comes from Now in
        ''' AddInsertParameters, not from this field.
        ''' </summary>
        Private _updated As velvatix.Helper.SmartDate
        Public ReadOnly Property [Updated]() As String
            Get
                Return _updated.Text
            End Get
        End Property

#End Region 'Attributes and Properties

#Region "Identity implementation"

        Protected Overrides Function GetIdValue() As Object
            ' Both parts are trimmed so padded and unpadded keys give the same id. Example: type
            ' "IMG " and code "LOGO" give "IMG:LOGO".
            Return String.Format("{0}:{1}", _resourceType.Trim, _code.Trim)
        End Function

        Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo
            ' The argument's text is expected in the same "type:code" form that GetIdValue builds.
            Dim str As String = IDObject.ToString
            ' The first alternative matches the text after each colon, and the second matches the
            ' text before the first colon. For "IMG:LOGO" the matches are "IMG" and "LOGO"; for
            ' "A:B:C" a third match "C" is ignored. The text must contain at least one colon,
            ' because Item(1) needs a second match.
            Dim mc As MatchCollection = Regex.Matches(str, "(?<=[\:])[^\:]*|^[^\:]*")
            Dim _resourceType As String = mc.Item(0).Value.Trim
            Dim _code As String = mc.Item(1).Value.Trim
            ' Ordering is by resource type first, then by code, using VB string comparison on
            ' trimmed values; it returns 0 only when both parts are equal.
            If (Me._resourceType.Trim < _resourceType) Then Return -1
            If (Me._resourceType.Trim > _resourceType) Then Return 1
            If (Me._code.Trim < _code) Then Return -1
            If (Me._code.Trim > _code) Then Return 1
            Return 0
        End Function

#End Region 'Identity implementation

#Region "Validation"

        Protected Overrides Sub AddBusinessRules()
            ' Code must be non-empty. Suspend must be empty or exactly one character from the
            ' class C, comma, S or whitespace, so "S" passes while "X" or "CS" fail.
            ValidationRules.AddRule(AddressOf Csla.Validation.CommonRules.StringRequired, "Code", 0)
            ValidationRules.AddRule(AddressOf Validation.CommonRules.RegExMatch, New Validation.CommonRules.RegExRuleArgs("Suspend", "^[C,S,\s]{0,1}$"))
            MyBase.AddBusinessRules()
        End Sub

#End Region

#Region "Constructors"

        Private Sub New()
            MyBase.New()
            ' Runs on every construction, including the one the data portal does before fetch, so
            ' _DTB reflects the context on the side doing the data access.
            _DTB = Context.velvatixContext.CurrentBECode()
        End Sub

#End Region 'Constructors

#Region "Factory Methods"

        Public Shared Function BlankRES() As RES
            ' Skips the data portal, so type and code stay empty and no rules are checked until a
            ' property changes.
            Return New RES
        End Function


        Public Shared Function NewRES(ByVal pResourceType As String, ByVal pCode As String) As RES
            ' DataPortal_Create is marked RunLocal, so this sets the key and runs all rules on the
            ' calling side without a database call.
            Return DataPortal.Create(Of RES)(New Criteria(pResourceType, pCode))
        End Function
        Public Shared Function NewBO(ByVal ID As String) As RES
            ' The id is split the same way as in CompareTo and needs at least one colon.
            Dim str As String = ID
            Dim mc As MatchCollection = Regex.Matches(str, "(?<=[\:])[^\:]*|^[^\:]*")
            Dim _resourceType As String = mc.Item(0).Value.Trim
            Dim _code As String = mc.Item(1).Value.Trim
            Return NewRES(_resourceType, _code)
        End Function

        Public Shared Function GetRES(ByVal pResourceType As String, ByVal pCode As String) As RES
            Return DataPortal.Fetch(Of RES)(New Criteria(pResourceType, pCode))
        End Function
        Public Shared Function GetBO(ByVal ID As String) As RES
            Dim str As String = ID
            Dim mc As MatchCollection = Regex.Matches(str, "(?<=[\:])[^\:]*|^[^\:]*")
            Dim _resourceType As String = mc.Item(0).Value.Trim
            Dim _code As String = mc.Item(1).Value.Trim
            Return GetRES(_resourceType, _code)
        End Function

        Public Shared Sub DeleteRES(ByVal pResourceType As String, ByVal pCode As String)
            ' After the row is deleted, the shared RESInfoList cache is cleared so lists reload
            ' without the deleted row.
            DataPortal.Delete(New Criteria(pResourceType, pCode))
            RESInfoList.InvalidateCache()
        End Sub

        Public Overloads Overrides Function Save() As RES
            ' Saving an unchanged object is rejected with the resource string keyed "NOTDIRTY". An
            ' invalid one is rejected with the "INVALID" message formatted with the "RES" name.
            If Not IsDirty Then
                Throw New Validation.ValidationException(ResStr("NOTDIRTY"))
            End If
            If Not IsSavable Then
                Throw New Validation.ValidationException(String.Format(ResStr("INVALID"), ResStr("RES")))
            End If

            ' Commits any open BeginEdit levels first; CSLA's base Save refuses an object that is
            ' still being edited.
            ApplyEdit()
            Return MyBase.Save()
        End Function

        Public Function CloneRES(ByVal pResourceType As String, ByVal pCode As String) As RES
            ' Clone returns a full copy of this object. Only the key and Suspend are then changed,
            ' so Data, DataAccessGroup and UploadFrom carry over unchanged.
            Dim theClone As RES = Clone()
            theClone._resourceType = pResourceType
            theClone._code = pCode
            theClone._suspend = String.Empty
            ' MarkNew also marks the copy dirty, so a following Save passes the IsDirty check and
            ' runs an insert.
            theClone.MarkNew()
            theClone.ApplyEdit()
            Return theClone
        End Function
#End Region 'Factory Methods

#Region "Criteria"


        <Serializable()> _
        Private Class Criteria
            Public _resourceType As String = String.Empty
            Public _code As String = String.Empty
            Public Sub New(ByVal pResourceType As String, ByVal pCode As String)
                _resourceType = pResourceType
                _code = pCode
            End Sub
        End Class
#End Region 'Criteria

#Region "Data Access Portal"

        <RunLocal()> _
        Private Sub DataPortal_Create(ByVal criteria As Criteria)
            _resourceType = criteria._resourceType
            _code = criteria._code
            ' Rules run at once so a new object with an empty code reports itself invalid before
            ' any edit.
            ValidationRules.CheckRules()
        End Sub

        Private Sub DataPortal_Fetch(ByVal criteria As Criteria)

            Using cm As ConnectionManager = ConnectionManager.GetManager
                Using cmd As SqlClient.SqlCommand = cm.Connection.CreateCommand

                    cmd.CommandType = CommandType.Text
                    ' The XElement's Value concatenates its text parts into one statement, with
                    ' _DTB as the table suffix. RESOURCE_TYPE is matched as a prefix, so "IMG"
                    ' also finds a row whose type is "IMGX", while CODE must match exactly.
                    cmd.CommandText = New XElement("SqlText", _
                        "SELECT * FROM velvatix_RESOURCES_", _DTB, _
                        " WHERE RESOURCE_TYPE like @RESOURCE_TYPE + '%' AND CODE=@CODE ORDER BY ROW_STAMP DESC "
                        ).Value.Trim
                    ' If() turns a Nothing key into an empty string, because a null parameter
                    ' value would not bind.
                    cmd.Parameters.AddWithValue("@RESOURCE_TYPE", If(criteria._resourceType, String.Empty))
                    cmd.Parameters.AddWithValue("@CODE", If(criteria._code, String.Empty))
                    Using dr As New Csla.Data.SafeDataReader(cmd.ExecuteReader)
                        ' Only the first row is read; with ORDER BY ROW_STAMP DESC that is the row
                        ' with the highest ROW_STAMP. When no row matches, nothing is loaded and
                        ' the fields keep their defaults.
                        If dr.Read Then
                            FetchObject(dr)
                            MarkOld()
                        End If
                    End Using
                End Using
            End Using
        End Sub
        Private Sub FetchObject(ByVal dr As Csla.Data.SafeDataReader)
            ' TrimEnd strips trailing padding from the column values, so the keys compare equal to
            ' the trimmed values used in GetIdValue and in the SQL parameters.
            _resourceType = dr.GetString("RESOURCE_TYPE").TrimEnd
            _code = dr.GetString("CODE").TrimEnd
            _suspend = dr.GetString("SUSPEND").TrimEnd
            _updatedBy = dr.GetString("UPDATED_BY").TrimEnd
            _dag = dr.GetString("DAG").TrimEnd
            _uploadFrom = dr.GetString("UPLOAD_FROM").TrimEnd
            _data = dr.GetString("DATA").TrimEnd
            _updated.Date = dr.GetSmartDate("UPDATED").Date
        End Sub

        Protected Overrides Sub DataPortal_Insert()
            ' The lock is held across the whole connection and procedure call, so concurrent saves
            ' in this process reach the procedure one after another.
            SyncLock _lockObj
                Using cm As ConnectionManager = ConnectionManager.GetManager
                    Using cmd As SqlClient.SqlCommand = cm.Connection.CreateCommand
                        cmd.CommandType = CommandType.StoredProcedure
                        ' One procedure serves both insert and update; its name is the prefix, the
                        ' business-entity code, then "_InsertUpdate".
                        cmd.CommandText = String.Format("velvatix_RES{0}_InsertUpdate", _DTB)
                        AddInsertParameters(cmd)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            End SyncLock
        End Sub
        Private Sub AddInsertParameters(ByVal cm As SqlClient.SqlCommand)
            cm.Parameters.AddWithValue("@RESOURCE_TYPE", _resourceType.Trim)
            cm.Parameters.AddWithValue("@CODE", _code.Trim)
            cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim)
            ' DAG is the only value passed untrimmed.
            cm.Parameters.AddWithValue("@DAG", _dag)
            ' The writer is always the current context user and the time is always Now, so
            ' UpdatedBy and Updated on the object are not sent.
            cm.Parameters.AddWithValue("@UPDATED_BY", Context.velvatixContext.CurrentUserCode)
            cm.Parameters.AddWithValue("@UPLOAD_FROM", _uploadFrom.Trim)
            cm.Parameters.AddWithValue("@DATA", _data.Trim)
            cm.Parameters.AddWithValue("@UPDATED", Now)

        End Sub
        Protected Overrides Sub DataPortal_Update()
            ' Update and insert are the same operation here; the stored procedure decides whether
            ' the row already exists.
            DataPortal_Insert()
        End Sub

        Protected Overrides Sub DataPortal_DeleteSelf()
            ' Deletes by the object's current type and code.
            DataPortal_Delete(New Criteria(_resourceType, _code))
        End Sub

        Private Sub DataPortal_Delete(ByVal criteria As Criteria)
            Using cm As ConnectionManager = ConnectionManager.GetManager
                Using cmd As SqlClient.SqlCommand = cm.Connection.CreateCommand

                    cmd.CommandType = CommandType.Text
                    ' Unlike the fetch, both keys use "=", so only the exact type and code are
                    ' deleted.
                    cmd.CommandText = New XElement("SqlText", _
                        "DELETE velvatix_RESOURCES_", _DTB, _
                        " WHERE RESOURCE_TYPE= @RESOURCE_TYPE AND CODE= @CODE "
                        ).Value.Trim
                    cmd.Parameters.AddWithValue("@RESOURCE_TYPE", If(criteria._resourceType, String.Empty))
                    cmd.Parameters.AddWithValue("@CODE", If(criteria._code, String.Empty))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Public Shared Function Exists(ByVal ID As String) As Boolean
            Dim str As String = ID
            ' Needs at least one colon in ID, as in CompareTo.
            Dim mc As MatchCollection = Regex.Matches(str, "(?<=[\:])[^\:]*|^[^\:]*")
            Dim _resourceType As String = mc.Item(0).Value.Trim
            Dim _code As String = mc.Item(1).Value.Trim
            Return RES.KeyDuplicated(_resourceType, _code)
        End Function
        Public Shared Function KeyDuplicated(ByVal pResourceType As String, ByVal pCode As String) As Boolean
            Dim sql As String
            ' The values are placed into the SQL text with each single quote doubled, so a code
            ' "O'B" becomes 'O''B'. The table suffix is read from the context at call time, not
            ' from an instance, and the type is again a prefix match.
            sql = New XElement("SqlText", _
                "SELECT COUNT(*) FROM velvatix_RESOURCES_", Context.velvatixContext.CurrentBECode, _
                "  WHERE RESOURCE_TYPE like '", If(pResourceType, String.Empty).Replace("'", "''"), "%' AND CODE= '", If(pCode, String.Empty).Replace("'", "''"), "'" _
                ).Value.Trim
            ' True when at least one row matches.
            Return (SQLCommander.GetScalarInteger(sql, "") > 0)
        End Function
#End Region 'Data Access Portal
#Region "IGenPartObject"
        ''' <summary>
        ''' A public entry point that reaches the shared GetBO from an instance; the interface's
        ''' GetBO is implemented privately through it.
        ''' </summary>
        Public Function getBO1(ByVal id As String) As Object
            Return GetBO(id)
        End Function
        Private Function GenPartGetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
            Return getBO1(id)
        End Function

        Public Function myCommands() As String() Implements IGenPartObject.myCommands
            ' Uses the standard set of reference-data commands from velvatix.Helper.Action.
            Return velvatix.Helper.Action.StandardReferenceCommands
        End Function

        Public Function myFullName() As String Implements IGenPartObject.myFullName
            Return GetType(RES).ToString
        End Function

        Public Function myName() As String Implements IGenPartObject.myName
            ' Passes the full type name through the Leaf extension.
            Return GetType(RES).ToString.Leaf
        End Function

        Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
            ' No query list is offered for this object.
            Return Nothing
        End Function

        ''' <summary>
        ''' Splits newId like the other "type:code" parsers and returns an unsaved copy of this
        ''' instance under that key.
        ''' </summary>
        Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
            Dim str As String = newId
            Dim mc As MatchCollection = Regex.Matches(str, "(?<=[\:])[^\:]*|^[^\:]*")
            Dim _resourceType As String = mc.Item(0).Value.Trim
            Dim _code As String = mc.Item(1).Value.Trim
            Return CloneRES(_resourceType, _code)
        End Function
#End Region 'IGenPartObject
    End Class
#End Region 'Server Side Code
#Region " Shared Code "
    <Serializable()> _
    Public Class RESInfo
        Inherits ReadOnlyBase(Of RESInfo)
        Implements IComparable
        Implements IInfo
        Implements IGalleryItem

        ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
        Public Function Key() As String Implements IInfo.Key
            Return ToString()
        End Function
        ''' <summary>
        ''' Both group members are fixed empty strings, and URLCommand is never set in this class.
        ''' </summary>
        Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
        Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
        Private Property URLCommand As String Implements IInfo.URLCommand

#Region "Attributes and Properties"
        Private _code As String = String.Empty
        ''' <summary>
        ''' The code alone is marked as the key for data binding, not the type:code pair RES uses.
        ''' </summary>
        <System.ComponentModel.DataObjectField(True, True)> _
        Public ReadOnly Property [Code]() As String Implements IInfo.Code
            Get
                Return _code
            End Get
        End Property

        Private _resourceType As String = String.Empty
        Public ReadOnly Property [ResourceType]() As String
            Get
                Return _resourceType
            End Get
        End Property

        Private _dag As String = String.Empty
        Public ReadOnly Property [Dag]() As String
            Get
                Return _dag
            End Get
        End Property

        Private _suspend As String = String.Empty
        Public ReadOnly Property [Suspend]() As String
            Get
                Return _suspend
            End Get
        End Property

        Private _updatedBy As String = String.Empty
        Public ReadOnly Property [UpdatedBy]() As String
            Get
                Return _updatedBy
            End Get
        End Property
        ''' <summary>
        ''' Set from the reader; the Updated property formats it as "yyyy-MM-dd".
        ''' </summary>
        Private _updated As velvatix.Helper.SmartDate
        Public ReadOnly Property [Updated]() As String
            Get
                Return _updated.ToString("yyyy-MM-dd")
            End Get
        End Property

        Private _uploadFrom As String = String.Empty
        Public ReadOnly Property [UploadFrom]() As String
            Get
                Return _uploadFrom
            End Get
        End Property

        ''' <summary>
        ''' Holds the raw data column and is read only by ResImage.
        ''' </summary>
        Private _data As String = String.Empty

#End Region 'Attributes and Properties

#Region "Identity implementation"

        Protected Overrides Function GetIdValue() As Object
            ' Identity is the code alone, so two rows with the same code but different types have
            ' equal ids.
            Return _code
        End Function

        Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo
            ' The argument's trimmed text is compared with this trimmed code.
            Dim str As String = IDObject.ToString
            Dim id As String = str.Trim
            If (Me._code.Trim < id) Then Return -1
            If (Me._code.Trim > id) Then Return 1
            Return 0
        End Function

#End Region 'Identity implementation

        ''' <summary>
        ''' For IInfo, the lookup value is the resource type and the description is UploadFrom.
        ''' </summary>
        Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
            Get
                Return _resourceType
            End Get
        End Property
        Public ReadOnly Property Description() As String Implements IInfo.Description
            Get
                Return _uploadFrom
            End Get
        End Property

        Public ReadOnly Property ResImage() As Drawing.Image
            Get
                ' A type starting with "Image" is decoded from the stored data. A type starting
                ' with "Shape" shows the shared "Map" image. Any other type has no image.
                If (ResourceType.MatchesRegExp("^Image", True)) Then
                    Return _data.ToImg
                ElseIf (ResourceType.MatchesRegExp("^Shape", True)) Then
                    Return SatResourceProxy.ResImg("Map", Nothing)
                Else
                    Return Nothing
                End If
            End Get
        End Property
        Public Sub InvalidateCache() Implements IInfo.InvalidateCache
            ' Clears the shared RESInfoList cache, not just this item.
            RESInfoList.InvalidateCache()
        End Sub

#Region "Factory Methods"

        Friend Shared Function GetRESInfo(ByVal dr As Csla.Data.SafeDataReader) As RESInfo
            ' Each call consumes the reader's current row; the caller advances the reader.
            Return New RESInfo(dr)
        End Function

        Friend Shared Function EmptyRESInfo(Optional ByVal pCode As String = "") As RESInfo
            ' A placeholder with only the code set; every other field keeps its empty default.
            Dim theInfo As New RESInfo()
            With theInfo
                ._code = pCode
            End With
            Return theInfo
        End Function
#End Region 'Factory Methods

#Region "Constructors"
        Private Sub New(ByVal dr As Csla.Data.SafeDataReader)
            MyBase.New()
            ' Populate properties from the DataReader
            _code = dr.GetString("CODE").TrimEnd
            _resourceType = dr.GetString("RESOURCE_TYPE").TrimEnd
            _dag = dr.GetString("DAG").TrimEnd
            _suspend = dr.GetString("SUSPEND").TrimEnd
            _updatedBy = dr.GetString("UPDATED_BY").TrimEnd
            _data = dr.GetString("DATA").TrimEnd
            _updated.Date = dr.GetSmartDate("UPDATED").Date
            _uploadFrom = dr.GetString("UPLOAD_FROM").TrimEnd
        End Sub

        Private Sub New()
            ' Prevent direct creation
        End Sub
#End Region 'Constructors


#Region "IGalleryItem  : Image,GroupId"
        ''' <summary>
        ''' Caption reads and writes the code, so setting it also changes Code, GetItemId and the
        ''' identity.
        ''' </summary>
        Public Property Caption() As String Implements IGalleryItem.Caption
            Get
                Return Me._code
            End Get
            Set(ByVal value As String)
                Me._code = StrUtilities.Nz(value, String.Empty)
            End Set
        End Property
        ''' <summary>
        ''' The gallery description and the IInfo Description both map to UploadFrom.
        ''' </summary>
        Private Property GalleryDescription() As String Implements IGalleryItem.Description
            Get
                Return _uploadFrom
            End Get
            Set(ByVal value As String)
                _uploadFrom = StrUtilities.Nz(value, String.Empty)
            End Set
        End Property
        Public Function GetItemId() As String Implements IGalleryItem.GetItemId
            Return Me.Code
        End Function
        ''' <summary>
        ''' Auto-property that is not read or written anywhere in this class.
        ''' </summary>
        Public Property GroupId As String Implements IGalleryItem.GroupId
#End Region
    End Class
#End Region 'Shared Code
End Namespace
