Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper

''' <summary>
''' The format of one text box of one screen, which the screen applies when it shows (FtbId is
''' "PartName.FieldName", the field name being the box's name without its TextBox suffix): the
''' longest text (MaxLength) and the width in pixels, both kept as they are when 0; the casing (U
''' upper, L lower, empty as typed); fore and background colours as HTML colours ("#RRGGBB" or a
''' name). UpdateForm makes a change of the box run the screen's backing template.
''' </summary>
<Serializable()> _
Public Class FTB
    Inherits BusinessBase(Of FTB)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _ftbId As String = String.Empty
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property FtbId() As String
        Get
            Return _ftbId
        End Get
    End Property

    Private _maxLength As Integer
    Public Property MaxLength() As Integer
        Get
            Return _maxLength
        End Get
        Set(ByVal value As Integer)
            CanWriteProperty("MaxLength", True)
            If _maxLength <> value Then
                _maxLength = value
                PropertyHasChanged("MaxLength")
            End If
        End Set
    End Property

    Private _width As Integer
    Public Property Width() As Integer
        Get
            Return _width
        End Get
        Set(ByVal value As Integer)
            CanWriteProperty("Width", True)
            If _width <> value Then
                _width = value
                PropertyHasChanged("Width")
            End If
        End Set
    End Property

    Private _characterCasing As String = String.Empty
    Public Property CharacterCasing() As String
        Get
            Return _characterCasing
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CharacterCasing", True)
            If value Is Nothing Then value = String.Empty
            If Not _characterCasing.Equals(value) Then
                _characterCasing = value
                PropertyHasChanged("CharacterCasing")
            End If
        End Set
    End Property

    Private _foreColor As String = String.Empty
    Public Property ForeColor() As String
        Get
            Return _foreColor
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ForeColor", True)
            If value Is Nothing Then value = String.Empty
            If Not _foreColor.Equals(value) Then
                _foreColor = value
                PropertyHasChanged("ForeColor")
            End If
        End Set
    End Property

    Private _backGroundColor As String = String.Empty
    Public Property BackGroundColor() As String
        Get
            Return _backGroundColor
        End Get
        Set(ByVal value As String)
            CanWriteProperty("BackGroundColor", True)
            If value Is Nothing Then value = String.Empty
            If Not _backGroundColor.Equals(value) Then
                _backGroundColor = value
                PropertyHasChanged("BackGroundColor")
            End If
        End Set
    End Property

    Private _updateForm As String = String.Empty
    Public Property UpdateForm() As Boolean
        Get
            Return _updateForm = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("UpdateForm", True)
            If (_updateForm = "Y") <> value Then
                _updateForm = If(value, "Y", String.Empty)
                PropertyHasChanged("UpdateForm")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _ftbId
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "FtbId")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("FtbId", "^[^.]+\.[^.]+$"))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("CharacterCasing", "^[UL]?$"))
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankFTB() As FTB
        Dim item As New FTB
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewFTB(ByVal pFtbId As String) As FTB
        If KeyDuplicated(pFtbId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("FTB"))
        End If
        Return DataPortal.Create(Of FTB)(New Criteria(pFtbId))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetFTB(ByVal pFtbId As String) As FTB
        Return DataPortal.Fetch(Of FTB)(New Criteria(pFtbId))
    End Function

    Public Shared Sub DeleteFTB(ByVal pFtbId As String)
        DataPortal.Delete(New Criteria(pFtbId))
    End Sub

    Public Shared Function GetBO(ByVal ID As String) As FTB
        Return GetFTB(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pFtbId As String) As Boolean
        Return FTBInfoList.ContainsCode(pFtbId)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pFtbId As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_FTB WHERE DTB = @DTB AND FTB_ID = @FTB_ID"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pFtbId)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As FTB
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("FTB")))
        ApplyEdit()
        Save = MyBase.Save()
        FTBInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneFTB(ByVal pFtbId As String) As FTB
        If KeyDuplicated(pFtbId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("FTB"))
        End If
        Dim item As FTB = MyBase.Clone()
        item._ftbId = pFtbId
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pFtbId As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@FTB_ID", If(pFtbId, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _ftbId = criteria.FtbId
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_FTB WHERE DTB = @DTB AND FTB_ID = @FTB_ID"
                AddKeyParameters(cm, _DTB, criteria.FtbId)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _ftbId = dr.GetString("FTB_ID").TrimEnd()
                        _maxLength = dr.GetInt32("MAX_LENGTH")
                        _width = dr.GetInt32("WIDTH")
                        _characterCasing = dr.GetString("CHARACTER_CASING").TrimEnd()
                        _foreColor = dr.GetString("FORE_COLOR").TrimEnd()
                        _backGroundColor = dr.GetString("BACK_GROUND_COLOR").TrimEnd()
                        _updateForm = dr.GetString("UPDATE_FORM").TrimEnd()
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_FTB_InsertUpdate"
                AddKeyParameters(cm, _DTB, _ftbId)
                cm.Parameters.AddWithValue("@MAX_LENGTH", _maxLength)
                cm.Parameters.AddWithValue("@WIDTH", _width)
                cm.Parameters.AddWithValue("@CHARACTER_CASING", _characterCasing.Trim())
                cm.Parameters.AddWithValue("@FORE_COLOR", _foreColor.Trim())
                cm.Parameters.AddWithValue("@BACK_GROUND_COLOR", _backGroundColor.Trim())
                cm.Parameters.AddWithValue("@UPDATE_FORM", _updateForm)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_ftbId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_FTB WHERE DTB = @DTB AND FTB_ID = @FTB_ID"
                AddKeyParameters(cm, _DTB, criteria.FtbId)
                cm.ExecuteNonQuery()
            End Using
        End Using
        FTBInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public FtbId As String
        Public Sub New(ByVal pFtbId As String)
            FtbId = pFtbId
        End Sub
    End Class

#End Region

#Region " IGenPartObject "

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneFTB(newId)
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(FTB).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "FTB"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return FTBInfoList.GetFTBInfoList()
    End Function

#End Region

End Class
