' Two classes map rows of the velvatix_APPS_DATA table, keyed by LINE_NO: ADAT is the editable
' CSLA object and ADATInfo is its read-only counterpart, filled from the same columns. Factory
' methods reach the database through DataPortal. Insert and update both run one stored procedure,
' which returns the key through an in/out parameter. Saves, and data portal calls that run on the
' server, clear the ADATInfoList cache so that lists reread. The pin methods store a tile as XML
' in Data and record its owner in VersionNo as the business-entity code and user code joined by an
' underscore; an empty VersionNo means the tile is shared. ADATInfo parses that XML once, into a
' dictionary that is read by name.
Imports System.ComponentModel
Imports Csla
Imports Csla.Data
Imports System.Data.SqlClient
Imports velvatix.Helper
Imports velvatix.BO.BusinessRules

Namespace Apps
	<System.Serializable()> _
	Public Class ADAT
		Inherits BusinessBase(Of ADAT)
		Implements IGenPartObject, System.IComparable, IDocLink

#Region " Attributes & Properties "

#Region " Primary Key "

		Private _lineNo As Integer
		''' <summary>
		''' DataObjectField(True, True) marks LineNo as the primary key and an identity column for
		''' data-binding designers.
		''' </summary>
		<DataObjectField(True, True)> _
		Public ReadOnly Property LineNo() As Integer
			Get
				Return _lineNo
			End Get
		End Property

#End Region


		Private _developerId As String = String.Empty
		Public Property DeveloperId() As String
			Get
				Return _developerId
			End Get
			Set(ByVal value As String)
				' CanWriteProperty with True throws if the current user may not write this
				' property. Nothing becomes an empty string, so the Equals test never sees a null.
				' PropertyHasChanged runs only on a real change; it marks the object dirty and
				' rechecks this property's rules. The other setters follow the same steps.
				CanWriteProperty("DeveloperId", True)
				If value Is Nothing Then value = String.Empty
				If Not _developerId.Equals(value) Then
					_developerId = value
					PropertyHasChanged("DeveloperId")
				End If
			End Set
		End Property


		Private _appCode As String = String.Empty
		Public Property AppCode() As String
			Get
				Return _appCode
			End Get
			Set(ByVal value As String)
				CanWriteProperty("AppCode", True)
				If value Is Nothing Then value = String.Empty
				If Not _appCode.Equals(value) Then
					_appCode = value
					PropertyHasChanged("AppCode")
				End If
			End Set
		End Property


		Private _versionNo As String = String.Empty
		Public Property VersionNo() As String
			Get
				Return _versionNo
			End Get
			Set(ByVal value As String)
				CanWriteProperty("VersionNo", True)
				If value Is Nothing Then value = String.Empty
				If Not _versionNo.Equals(value) Then
					_versionNo = value
					PropertyHasChanged("VersionNo")
				End If
			End Set
		End Property


		''' <summary>
		''' The pin methods write their tile XML document here, and ADATInfo.DataDictionary parses
		''' it back.
		''' </summary>
		Private _data As String = String.Empty
		Public Property Data() As String
			Get
				Return _data
			End Get
			Set(ByVal value As String)
				CanWriteProperty("Data", True)
				If value Is Nothing Then value = String.Empty
				If Not _data.Equals(value) Then
					_data = value
					PropertyHasChanged("Data")
				End If
			End Set
		End Property


		Private _annotation As String = String.Empty
		Public Property Annotation() As String
			Get
				Return _annotation
			End Get
			Set(ByVal value As String)
				CanWriteProperty("Annotation", True)
				If value Is Nothing Then value = String.Empty
				If Not _annotation.Equals(value) Then
					_annotation = value
					PropertyHasChanged("Annotation")
				End If
			End Set
		End Property


		''' <summary>
		''' A value starting with "PIN_" marks a tile pinned by a user; ADATInfo.IsSystemTile treats
		''' any other value as a system tile.
		''' </summary>
		Private _dataType As String = String.Empty
		Public Property DataType() As String
			Get
				Return _dataType
			End Get
			Set(ByVal value As String)
				CanWriteProperty("DataType", True)
				If value Is Nothing Then value = String.Empty
				If Not _dataType.Equals(value) Then
					_dataType = value
					PropertyHasChanged("DataType")
				End If
			End Set
		End Property

#End Region

		''' <summary>
		''' The base class identifies the object by this value, so every unsaved object reports 0
		''' until an insert writes back the real key.
		''' </summary>
		Protected Overrides Function GetIdValue() As Object
			Return _lineNo
		End Function

		''' <summary>
		''' Compares by the text of the argument, trimmed and converted, so another object, an
		''' integer or the text " 42 " can all be used. For example, LineNo 5 against "42" returns
		''' -1. IDObject must not be Nothing, because ToString is called on it.
		''' </summary>
		Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo
			Dim cVal As String = IDObject.ToString
			Dim ID As Integer = cVal.Trim.ToInteger
			If Me._lineNo < ID Then
				Return -1
			ElseIf Me._lineNo > ID Then
				Return 1
			Else
				Return 0
			End If
		End Function

		Private Sub AddSharedCommonRules()
		End Sub

		''' <summary>
		''' Rules come from the schema's field list. A required field gets StringRequired at
		''' priority 0, and a field with a pattern gets RegExMatch at priority 1, so the required
		''' check runs ahead of the pattern check.
		''' </summary>
		Protected Overrides Sub AddBusinessRules()
			AddSharedCommonRules()
			Dim oField As ClassField
			For Each oField In ClassSchema(Of ADAT)._fieldList
				If oField.Required Then
					ValidationRules.AddRule(AddressOf Validation.CommonRules.StringRequired, oField.FieldName, 0)
				End If
				If Not (String.IsNullOrEmpty(oField.RegexPattern)) Then
					ValidationRules.AddRule(AddressOf Validation.CommonRules.RegExMatch, New Validation.CommonRules.RegExRuleArgs(oField.FieldName, oField.RegexPattern), 1)
				End If
			Next
			MyBase.AddBusinessRules()
		End Sub

		Private Sub New()
			' require use of factory methods
		End Sub

		''' <summary>
		''' Builds the object without going through DataPortal_Create, so no rules are checked on
		''' it.
		''' </summary>
		Public Shared Function BlankADAT() As ADAT
			Return New ADAT
		End Function

		''' <summary>
		''' The new object starts with LineNo 0; the first save replaces it with the number the
		''' stored procedure returns.
		''' </summary>
		Public Shared Function NewADAT(ByVal pLineNo As Integer) As ADAT
			Return DataPortal.Create(Of ADAT)(New Criteria(0))
		End Function

		Public Shared Function NewBO(ByVal ID As String) As ADAT
			Return NewADAT(0)
		End Function

		''' <summary>
		''' When no row matches, the object comes back still marked new. CreateAndSaveADAT and
		''' DoShare depend on this.
		''' </summary>
		Public Shared Function GetADAT(ByVal pLineNo As Integer) As ADAT
			Return DataPortal.Fetch(Of ADAT)(New Criteria(pLineNo))
		End Function

		Public Shared Function GetBO(ByVal ID As String) As ADAT
			Dim pLineNo As Integer = ID.Trim.ToInteger
			Return GetADAT(pLineNo)
		End Function

		Public Shared Sub DeleteADAT(ByVal pLineNo As Integer)
			DataPortal.Delete(New Criteria(pLineNo))
		End Sub


		''' <summary>
		''' An object that is not dirty or not valid is refused with a localized message; the
		''' "INVALID" text is a format string that receives the localized class name. ApplyEdit
		''' commits any open edit level before the save. Callers should keep the returned object,
		''' because it is the one that carries the saved state.
		''' </summary>
		Public Overrides Function Save() As ADAT
			If Not IsDirty Then
				Throw New Validation.ValidationException(Helper.SatResourceProxy.ResStr("NOTDIRTY"))
			End If
			If Not IsSavable Then
				Throw New Validation.ValidationException(String.Format(Helper.SatResourceProxy.ResStr("INVALID"), Helper.SatResourceProxy.ResStr("ADAT")))
			End If
			MyBase.ApplyEdit()
			ADATInfoList.InvalidateCache()
			Return MyBase.Save()
		End Function

		''' <summary>
		''' The clone is given the new key and marked new, so its next save runs the insert path.
		''' Its rules are then rechecked, so its broken rules reflect the copied values.
		''' </summary>
		Public Function CloneADAT(ByVal pLineNo As Integer) As ADAT
			Dim obj As ADAT = MyBase.Clone
			obj._lineNo = pLineNo
			obj.MarkNew()
			obj.ApplyEdit()
			obj.ValidationRules.CheckRules()
			Return obj
		End Function

		''' <summary>
		''' RunLocal keeps creation on the client, with no trip to the server. Checking the rules
		''' here makes a new object's broken rules known at once.
		''' </summary>
		<RunLocal()> _
		Private Sub DataPortal_Create(ByVal criteria As Criteria)
			_lineNo = criteria._lineNo
			ValidationRules.CheckRules()
		End Sub

		''' <summary>
		''' Reads at most one row. MarkOld is called only when a row was found; otherwise the object
		''' keeps its default fields and stays new.
		''' </summary>
		Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
			Using cn As ConnectionManager = ConnectionManager.GetManager
				Using cm As SqlCommand = cn.Connection.CreateCommand
					cm.CommandType = CommandType.Text
					cm.CommandText = "SELECT * FROM velvatix_APPS_DATA WHERE LINE_NO= @LINE_NO"
					cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
					Using dr As New SafeDataReader(cm.ExecuteReader)
						If dr.Read Then
							Me.FetchObject(dr)
							MarkOld()
						End If
					End Using
				End Using
			End Using
		End Sub


		''' <summary>
		''' TrimEnd strips trailing padding from stored values. Leading spaces are kept here but
		''' removed by AddInsertParameters.
		''' </summary>
		Private Sub FetchObject(ByVal dr As SafeDataReader)
			_lineNo = dr.GetInt32("LINE_NO")
			_developerId = dr.GetString("DEVELOPER_ID").TrimEnd
			_appCode = dr.GetString("APP_CODE").TrimEnd
			_versionNo = dr.GetString("VERSION_NO").TrimEnd
			_data = dr.GetString("DATA").TrimEnd
			_annotation = dr.GetString("ANNOTATION").TrimEnd
			_dataType = dr.GetString("DATA_TYPE").TrimEnd
		End Sub

		''' <summary>
		''' This lock is shared by all instances, so inserts and updates from this process run one
		''' at a time.
		''' </summary>
		Private Shared _lockObj As New Object
		Protected Overrides Sub DataPortal_Insert()
			SyncLock _lockObj
				Using cn As ConnectionManager = ConnectionManager.GetManager
					Using cm As SqlCommand = cn.Connection.CreateCommand
						cm.CommandType = CommandType.StoredProcedure
						cm.CommandText = "velvatix_ADAT1_InsertUpdate"
						AddInsertParameters(cm)
						cm.ExecuteNonQuery()
						_lineNo = CInt(cm.Parameters("@LINE_NO").Value)
					End Using
				End Using
			End SyncLock
		End Sub

		Private Sub AddInsertParameters(ByVal cm As SqlCommand)
			Dim parm As SqlParameter = cm.Parameters.AddWithValue("@LINE_NO", _lineNo)
			parm.Direction = ParameterDirection.InputOutput
			cm.Parameters.AddWithValue("@DEVELOPER_ID", _developerId.Trim)
			cm.Parameters.AddWithValue("@APP_CODE", _appCode.Trim)
			cm.Parameters.AddWithValue("@VERSION_NO", _versionNo.Trim)
			cm.Parameters.AddWithValue("@DATA", _data.Trim)
			cm.Parameters.AddWithValue("@ANNOTATION", _annotation.Trim)
			cm.Parameters.AddWithValue("@DATA_TYPE", _dataType.Trim)
		End Sub

		Protected Overrides Sub DataPortal_Update()
			DataPortal_Insert()
		End Sub

		Protected Overrides Sub DataPortal_DeleteSelf()
			DataPortal_Delete(New Criteria(_lineNo))
		End Sub

		Private Sub DataPortal_Delete(ByVal criteria As Criteria)
			Using cn As ConnectionManager = ConnectionManager.GetManager
				Using cm As SqlCommand = cn.Connection.CreateCommand
					cm.CommandType = CommandType.Text
					cm.CommandText = "DELETE velvatix_APPS_DATA WHERE LINE_NO= @LINE_NO"
					cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
					cm.ExecuteNonQuery()
				End Using
			End Using
		End Sub

		''' <summary>
		''' The cache is cleared only when the call ran on the server. A RunLocal create on the
		''' client leaves it untouched.
		''' </summary>
		Protected Overrides Sub DataPortal_OnDataPortalInvokeComplete(ByVal e As DataPortalEventArgs)
			If ApplicationContext.ExecutionLocation = ApplicationContext.ExecutionLocations.Server Then
				ADATInfoList.InvalidateCache()
			End If
		End Sub

		''' <summary>
		''' Checks the cached info list, not the database. pLineNo must be numeric text, because
		''' CInt throws otherwise.
		''' </summary>
		Public Shared Function Exists(ByVal pLineNo As String) As Boolean
			Dim LineNo As Integer = CInt(pLineNo)
			Dim tmp As ADATInfo = Nothing
			Return ADATInfoList.ContainsCode(LineNo, tmp)
		End Function

#Region " Key Duplicated "

		''' <summary>
		''' Goes straight to the database rather than the cache, so it reflects the table at the
		''' time of the call.
		''' </summary>
		Public Shared Function KeyDuplicated(ByVal pLineNo As Integer) As Boolean
			Dim sqlQuery As String
			' Builds plain SQL text; 42 gives "SELECT COUNT(*) FROM velvatix_APPS_DATA WHERE
			' LINE_NO= '42'".
			sqlQuery = New XElement("SqlText", "SELECT COUNT(*) FROM velvatix_APPS_DATA WHERE LINE_NO= '", pLineNo, "'").Value.Trim
			Return SQLCommander.GetScalarInteger(sqlQuery, "") > 0
		End Function

#End Region

#Region " OBJECT INTERFACE "

		''' <summary>
		''' newId must be numeric text, because CInt throws otherwise.
		''' </summary>
		Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
			Return Me.CloneADAT(CInt(newId))
		End Function

		Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
			Return GetBO(id)
		End Function

		Public Function myCommands() As String() Implements IGenPartObject.myCommands
			Return Action.StandardReferenceCommands()
		End Function

		Public Function myFullName() As String Implements IGenPartObject.myFullName
			Return GetType(ADAT).ToString
		End Function

		Public Function myName() As String Implements IGenPartObject.myName
			Return GetType(ADAT).ToString.Leaf
		End Function

		Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
			Return ADATInfoList.GetADATInfoList
		End Function

#End Region

		''' <summary>
		''' Joins the type text, '#', and then the developer id, app code and version number with no
		''' separators between them.
		''' </summary>
		Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
			Return String.Format("{0}#{1}{2}{3}", Get_TransType(), _developerId, _appCode, _versionNo)
		End Function


		''' <summary>
		''' String.Format with a single argument and no placeholders returns that text unchanged.
		''' </summary>
		Public Function Get_TransType() As String Implements IDocLink.Get_TransType
			Return String.Format(Me.GetType.ToString.Leaf)
		End Function

#Region " Pin Icon UI Part"

		''' <summary>
		''' Gives "PIN_" followed by the line number, for example "PIN_12".
		''' </summary>
		Private Function GetPinImageCode() As String
			Return String.Format("PIN_{0}", LineNo)
		End Function

		''' <summary>
		''' Saves a new private pin owned by the current business entity and user. Its XML holds the
		''' title, the security key, an empty access group and the serialized args. The result of
		''' Save is not used, so the caller learns only that no exception was thrown.
		''' </summary>
		Public Shared Function PinUIPart(ByVal args As velvatixCmdArgs, ByVal Title As String, ByVal SecurityKey As String) As Boolean
			Dim newp = NewADAT(0)
			newp._appCode = "VELVATIX"
			newp._developerId = "SPC Technology"
			newp._versionNo = String.Format("{0}_{1}", Context.velvatixContext.CurrentBECode, Context.velvatixContext.CurrentUserCode)
			' The data type is built as "PIN_" plus the shortcut, which is the prefix
			' ADATInfo.IsSystemTile tests.
			newp._dataType = StrUtilities.Nz(newp._dataType, String.Format("PIN_{0}", args.ShortCut))
			With newp
				Dim DATAXml = New XElement("data", _
						New XElement("Title", Title), _
						New XElement("SecurityKey", SecurityKey), _
						New XElement("DataAccessGroup", ""), _
						New XElement("Args", args.Base64Serializer) _
														)
				._data = DATAXml.ToString
				.Save()
			End With

			Return True
		End Function

#End Region


		' Briefcase Shortcut Pin Icon UI Part


		Public Shared Function PinShortCmd(ByVal args As velvatixCmdArgs, ByVal pShared As Boolean, ByVal pDataAccessGroup As String) As ADAT
			' A non-empty access group forces the pin to be shared, whatever pShared says. A
			' shared pin gets an empty VersionNo, and a private pin gets the "entity_user" owner
			' key. Returns the saved object that Save hands back.
			Dim newp As ADAT = NewADAT(0)
			If Not String.IsNullOrEmpty(pDataAccessGroup) Then pShared = True
			newp._appCode = "VELVATIX"
			newp._developerId = "SPC Technology"
			If Not pShared Then
				newp._versionNo = String.Format("{0}_{1}", Context.velvatixContext.CurrentBECode, Context.velvatixContext.CurrentUserCode)
			Else
				newp._versionNo = String.Empty
			End If
			newp._dataType = StrUtilities.Nz(newp._dataType, String.Format("PIN_{0}", args.ShortCut))
			With newp
				Dim DATAXml = New XElement("data", _
						 New XElement("SecurityKey", args.GetValueByKey("securityid", String.Empty)), _
						 New XElement("DataAccessGroup", pDataAccessGroup), _
						 New XElement("Args", args.Base64Serializer) _
							)
				._data = DATAXml.ToString
				newp = .Save()
			End With
			Return newp
		End Function

		''' <summary>
		''' Rewrites this record in place. Its XML also carries TileGroup and the Shared flag, which
		''' DataDictionary otherwise fills with defaults.
		''' </summary>
		Public Function UpdatePinShortCmd(ByVal args As velvatixCmdArgs, ByVal pGroup As String, ByVal pShared As Boolean, ByVal pDataAccessGroup As String) As ADAT
			_appCode = "VELVATIX"
			_developerId = "SPC Technology"
			If Not String.IsNullOrEmpty(pDataAccessGroup) Then pShared = True
			If Not pShared Then
				_versionNo = String.Format("{0}_{1}", Context.velvatixContext.CurrentBECode, Context.velvatixContext.CurrentUserCode)
			Else
				_versionNo = String.Empty
			End If
			_dataType = StrUtilities.Nz(_dataType, String.Format("PIN_{0}", args.ShortCut))
			With Me
				Dim DATAXml = New XElement("data", _
						 New XElement("TileGroup", pGroup), _
						 New XElement("SecurityKey", args.GetValueByKey("securityid", String.Empty)), _
						 New XElement("DataAccessGroup", pDataAccessGroup), _
						 New XElement("Args", args.Base64Serializer), _
						 New XElement("Shared", pShared) _
							)
				._data = DATAXml.ToString
				' The fields above were set directly, without PropertyHasChanged. MarkDirty is
				' therefore needed, because Save throws on an object that is not dirty.
				.MarkDirty()
				.Save()
			End With
			Return Me
		End Function


		''' <summary>
		''' Id 0 and tiles that are already shared are ignored. A missing record also comes back
		''' with an empty VersionNo, so it is ignored as well. Only the owner, whose "entity_user"
		''' key equals VersionNo, may share a tile, which is done by clearing VersionNo. Anyone else
		''' gets a business-rule stop.
		''' </summary>
		Public Shared Sub DoShare(ByVal ADAT_Id As Integer)
			If ADAT_Id = 0 Then
				Exit Sub
			End If
			Dim currentADAT = GetADAT(ADAT_Id)
			If String.IsNullOrEmpty(currentADAT._versionNo) Then
				Exit Sub
			End If
			If currentADAT._versionNo = String.Format("{0}_{1}", Context.velvatixContext.CurrentBECode, Context.velvatixContext.CurrentUserCode) Then

				currentADAT._versionNo = String.Empty
				' Clearing a field directly does not mark the object dirty, so it is marked here
				' before saving.
				currentADAT.MarkDirty()
				currentADAT.Save()
			Else
				ExceptionThower.BusinessRuleStop("Tiles can only be shared by theirs owner")
			End If

		End Sub

		Public Shared Function CreateAndSaveADAT(ByVal tileXml As XElement, ByVal pDataAccessGroup As String) As ADAT
			' Only the first tile element is used. A missing, zero or unknown Code pins a new
			' private tile; the Code of a stored record overwrites the Data of that record.
			Dim firstXel = tileXml.Descendants("tile").FirstOrDefault
			If Not firstXel Is Nothing Then
				' If the Code text does not convert to a number other than 0, the tile is treated
				' as new.
				Dim tileCode As Integer = StrUtilities.Nz(firstXel.@Code, CStr(0)).ToInteger
				Dim AppCmd As String = StrUtilities.Nz(firstXel.Descendants("Command").Value, String.Empty)
				If tileCode = 0 Then
					Return PinShortCmd(velvatixCmdArgs.NewArgsFromURLLink(AppCmd), False, pDataAccessGroup)
				Else
					Dim tADAT = GetADAT(tileCode)
					If tADAT.IsNew Then
						Return PinShortCmd(velvatixCmdArgs.NewArgsFromURLLink(AppCmd), False, pDataAccessGroup)
					End If
					' The replacement XML has an empty SecurityKey and no TileGroup or Shared
					' elements, so readers fall back to "Pin Functions" and False. VersionNo is
					' untouched, so the tile keeps its owner.
					Dim tileDat = New XElement("data", _
									   New XElement("SecurityKey", String.Empty), _
									   New XElement("DataAccessGroup", pDataAccessGroup), _
									   New XElement("Args", velvatixCmdArgs.NewArgsFromURLLink(AppCmd).Base64Serializer))
					With tADAT
						._data = tileDat.ToString
						.MarkDirty()
						.Save()
					End With
					Return tADAT
				End If
			Else
				Return Nothing
			End If

		End Function
#Region "Criteria"

		''' <summary>
		''' Carries only the line number. It is serializable so it can cross the data portal.
		''' </summary>
		<Serializable()> _
		 Private Class Criteria
			Public _lineNo As Integer

			Public Sub New(ByVal pLineNo As Integer)

				_lineNo = pLineNo

			End Sub

		End Class

#End Region

	End Class

	''' <summary>
	''' A read-only snapshot of one row. It is built only through the factories below, either from
	''' the reader's current row or as a placeholder that carries just a line number.
	''' </summary>
	<Serializable()> _
	Public Class ADATInfo
		Inherits ReadOnlyBase(Of ADATInfo)
		Implements IComparable, IInfo, IDocLink

		''' <summary>The item's key (its ToString); it belongs to no group.</summary>
		Public Function Key() As String Implements IInfo.Key
			Return ToString()
		End Function
		''' <summary>
		''' Group and GroupName always return empty strings.
		''' </summary>
		Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
		Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
		Private Property URLCommand As String Implements IInfo.URLCommand

#Region "Attributes"

#Region " Primary Key "

		Private _lineNo As Integer
		Public ReadOnly Property LineNo() As Integer
			Get
				Return _lineNo
			End Get
		End Property

#End Region

		Private _developerId As String = String.Empty
		Public ReadOnly Property DeveloperId() As String
			Get
				Return _developerId
			End Get
		End Property


		Private _appCode As String = String.Empty
		Public ReadOnly Property AppCode() As String
			Get
				Return _appCode
			End Get
		End Property


		Private _versionNo As String = String.Empty
		Public ReadOnly Property VersionNo() As String
			Get
				Return _versionNo
			End Get
		End Property


		Private _data As String = String.Empty
		Public ReadOnly Property Data() As String
			Get
				Return _data
			End Get
		End Property


		Private _annotation As String = String.Empty
		Public ReadOnly Property Annotation() As String
			Get
				Return _annotation
			End Get
		End Property


		Private _dataType As String = String.Empty
		Public ReadOnly Property DataType() As String
			Get
				Return _dataType
			End Get
		End Property

#End Region

#Region "Override Methods"

		Protected Overrides Function GetIdValue() As Object
			Return _lineNo
		End Function

		Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo
			Dim cVal As String = IDObject.ToString
			Dim ID As Integer = cVal.Trim.ToInteger
			If Me._lineNo < ID Then
				Return -1
			ElseIf Me._lineNo > ID Then
				Return 1
			Else
				Return 0
			End If
		End Function

#End Region

#Region " DAT - InfoList "

		''' <summary>
		''' The line number as text, which is the code that IInfo callers use.
		''' </summary>
		ReadOnly Property Code() As String Implements IInfo.Code
			Get
				Return CStr(_lineNo)
			End Get
		End Property

		ReadOnly Property LookUp() As String Implements IInfo.LookUp
			Get
				' For a private tile, VersionNo itself contains an underscore, e.g. "SPC
				' Technology_VELVATIX_B01_U7", so the result cannot be split back on underscores.
				Return String.Format("{0}_{1}_{2}", _developerId, _appCode, _versionNo)
			End Get
		End Property

		ReadOnly Property Description() As String Implements IInfo.Description
			Get
				Return _annotation
			End Get
		End Property

		Public Sub InvalidateCache() Implements IInfo.InvalidateCache
			ADATInfoList.InvalidateCache()
		End Sub

		''' <summary>
		''' Reads the reader's current row; the caller advances the reader.
		''' </summary>
		Friend Shared Function GetADATInfo(ByVal dr As SafeDataReader) As ADATInfo
			Dim obj As New ADATInfo(dr)
			Return obj
		End Function

		''' <summary>
		''' All string fields stay empty, and only LineNo is set.
		''' </summary>
		Friend Shared Function EmptyADATInfo(Optional ByVal pLineNo As Integer = 0) As ADATInfo
			Dim obj As New ADATInfo()
			With obj
				._lineNo = pLineNo
			End With
			Return obj
		End Function

		Private Sub New(ByVal dr As SafeDataReader)

			_lineNo = dr.GetInt32("LINE_NO")
			_developerId = dr.GetString("DEVELOPER_ID").TrimEnd
			_appCode = dr.GetString("APP_CODE").TrimEnd
			_versionNo = dr.GetString("VERSION_NO").TrimEnd
			_data = dr.GetString("DATA").TrimEnd
			_annotation = dr.GetString("ANNOTATION").TrimEnd
			_dataType = dr.GetString("DATA_TYPE").TrimEnd

		End Sub

		Private Sub New()
			' require use of factory methods
		End Sub

#End Region

		Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
			Return String.Format("{0}#{1}{2}{3}", Get_TransType(), _developerId, _appCode, _versionNo)
		End Function


		Public Function Get_TransType() As String Implements IDocLink.Get_TransType
			Return String.Format(Me.GetType.ToString.Leaf)
		End Function

		Private _args As velvatixCmdArgs = Nothing

		''' <summary>
		''' Uses an ordinal, case-insensitive prefix test: "pin_7" counts as pinned and returns
		''' False, while "" returns True.
		''' </summary>
		Public Function IsSystemTile() As Boolean
			Return Not _dataType.StartsWith("PIN_", System.StringComparison.OrdinalIgnoreCase)
		End Function


		''' <summary>
		''' Like the other getters here, returns an empty string when the name is absent from the
		''' dictionary.
		''' </summary>
		Public Function GetSecurityKey() As String
			Return GetDataByName("SecurityKey")
		End Function
		Public Function DataAccessGroup() As String
			Return GetDataByName("DataAccessGroup")
		End Function

		Public Function GetArgs() As velvatixCmdArgs
			Return CType(GetDataByName("Args").Base64DeSerializer, velvatixCmdArgs)
		End Function

		''' <summary>
		''' Built once and then reused. Because this object is read-only, Data never changes, so the
		''' cache cannot go stale.
		''' </summary>
		Private _dic As Dictionary(Of String, String) = Nothing
		''' <summary>
		''' The Visual Basic Value on Descendants gives the first match, or Nothing when there is
		''' none, and Nz then supplies the default. ForeColor comes from the Color element. Defaults
		''' are "False" for Shared, "0" for TileSize and "Pin Functions" for TileGroup. If parsing
		''' or any later step throws, the error is logged and the keys added so far remain. The
		''' dictionary is never rebuilt afterwards.
		''' </summary>
		Private Function DataDictionary() As Dictionary(Of String, String)
			If _dic Is Nothing Then
				_dic = New Dictionary(Of String, String)
				Try
					Dim DataXml = XElement.Parse(_data)
					_dic.Add("Args", DataXml.Descendants("Args").Value)
					_dic.Add("SecurityKey", StrUtilities.Nz(DataXml.Descendants("SecurityKey").Value, String.Empty))
					_dic.Add("DataAccessGroup", StrUtilities.Nz(DataXml.Descendants("DataAccessGroup").Value, String.Empty))
					_dic.Add("ImageID", StrUtilities.Nz(DataXml.Descendants("ImageID").Value, String.Empty))
					_dic.Add("BackgroundColor", StrUtilities.Nz(DataXml.Descendants("BackgroundColor").Value, String.Empty))
					_dic.Add("ForeColor", StrUtilities.Nz(DataXml.Descendants("Color").Value, String.Empty))
					_dic.Add("TextA1", StrUtilities.Nz(DataXml.Descendants("TextA1").Value, String.Empty))
					_dic.Add("TextA2", StrUtilities.Nz(DataXml.Descendants("TextA2").Value, String.Empty))
					_dic.Add("TextB1", StrUtilities.Nz(DataXml.Descendants("TextB1").Value, String.Empty))
					_dic.Add("TextB2", StrUtilities.Nz(DataXml.Descendants("TextB2").Value, String.Empty))
					_dic.Add("Shared", StrUtilities.Nz(DataXml.Descendants("Shared").Value, CStr(False)))
					_dic.Add("TileSize", StrUtilities.Nz(DataXml.Descendants("TileSize").Value, CStr(0)))
					_dic.Add("TileGroup", StrUtilities.Nz(DataXml.Descendants("TileGroup").Value, "Pin Functions"))

					Dim xmlTileDef = DataXml.Descendants("TileLayout").FirstOrDefault
					If Not xmlTileDef Is Nothing Then
						' Only the markup of the first child node is kept. A TileLayout with no
						' children makes FirstNode Nothing, which throws and is caught above.
						_dic.Add("TileLayout", xmlTileDef.FirstNode.ToString)
					End If
				Catch ex As Exception
					TextLogger.Log(ex)
				End Try
			End If
			Return _dic
		End Function

		''' <summary>
		''' Names missing from the dictionary give an empty string rather than an exception.
		''' </summary>
		Public Function GetDataByName(ByVal dataname As String) As String
			If DataDictionary.ContainsKey(dataname) Then
				Return DataDictionary()(dataname)
			Else
				Return String.Empty
			End If

		End Function

	End Class

End Namespace
