Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace Mail

''' <summary>
''' A mailing definition (see MCDInfo, which runs it): the query of its recipients (QdId) and the
''' roles of its columns (Email the address, KeyCols the key of a recipient, P1..P20 the values its
''' message takes), the template of its message, what is attached (AttachmentType) and where files
''' go (OutputFolder), whether messages need approval before they are sent, and Target.
''' </summary>
<Serializable()> _
Public Class MCD
    Inherits BusinessBase(Of MCD)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _code As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _qdId As String = String.Empty
    Private _dataRange As String = String.Empty
    Private _template As String = String.Empty
    Private _target As String = String.Empty
    Private _email As String = String.Empty
    Private _keyCols As String = String.Empty
    Private _p1 As String = String.Empty
    Private _p2 As String = String.Empty
    Private _p3 As String = String.Empty
    Private _p4 As String = String.Empty
    Private _p5 As String = String.Empty
    Private _p6 As String = String.Empty
    Private _p7 As String = String.Empty
    Private _p8 As String = String.Empty
    Private _p9 As String = String.Empty
    Private _p10 As String = String.Empty
    Private _p11 As String = String.Empty
    Private _p12 As String = String.Empty
    Private _p13 As String = String.Empty
    Private _p14 As String = String.Empty
    Private _p15 As String = String.Empty
    Private _p16 As String = String.Empty
    Private _p17 As String = String.Empty
    Private _p18 As String = String.Empty
    Private _p19 As String = String.Empty
    Private _p20 As String = String.Empty
    Private _attachmentType As String = String.Empty
    Private _outputFolder As String = String.Empty
    Private _noApproval As Boolean
    Private _suspend As String = String.Empty
    Private _dataAccessGroup As String = String.Empty

    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Descriptn", True)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property QdId() As String
        Get
            Return _qdId
        End Get
        Set(ByVal value As String)
            CanWriteProperty("QdId", True)
            If value Is Nothing Then value = String.Empty
            If Not _qdId.Equals(value) Then
                _qdId = value
                PropertyHasChanged("QdId")
            End If
        End Set
    End Property

    Public Property DataRange() As String
        Get
            Return _dataRange
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DataRange", True)
            If value Is Nothing Then value = String.Empty
            If Not _dataRange.Equals(value) Then
                _dataRange = value
                PropertyHasChanged("DataRange")
            End If
        End Set
    End Property

    Public Property Template() As String
        Get
            Return _template
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Template", True)
            If value Is Nothing Then value = String.Empty
            If Not _template.Equals(value) Then
                _template = value
                PropertyHasChanged("Template")
            End If
        End Set
    End Property

    Public Property Target() As String
        Get
            Return _target
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Target", True)
            If value Is Nothing Then value = String.Empty
            If Not _target.Equals(value) Then
                _target = value
                PropertyHasChanged("Target")
            End If
        End Set
    End Property

    Public Property Email() As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Email", True)
            If value Is Nothing Then value = String.Empty
            If Not _email.Equals(value) Then
                _email = value
                PropertyHasChanged("Email")
            End If
        End Set
    End Property

    Public Property KeyCols() As String
        Get
            Return _keyCols
        End Get
        Set(ByVal value As String)
            CanWriteProperty("KeyCols", True)
            If value Is Nothing Then value = String.Empty
            If Not _keyCols.Equals(value) Then
                _keyCols = value
                PropertyHasChanged("KeyCols")
            End If
        End Set
    End Property

    Public Property P1() As String
        Get
            Return _p1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P1", True)
            If value Is Nothing Then value = String.Empty
            If Not _p1.Equals(value) Then
                _p1 = value
                PropertyHasChanged("P1")
            End If
        End Set
    End Property

    Public Property P2() As String
        Get
            Return _p2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P2", True)
            If value Is Nothing Then value = String.Empty
            If Not _p2.Equals(value) Then
                _p2 = value
                PropertyHasChanged("P2")
            End If
        End Set
    End Property

    Public Property P3() As String
        Get
            Return _p3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P3", True)
            If value Is Nothing Then value = String.Empty
            If Not _p3.Equals(value) Then
                _p3 = value
                PropertyHasChanged("P3")
            End If
        End Set
    End Property

    Public Property P4() As String
        Get
            Return _p4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P4", True)
            If value Is Nothing Then value = String.Empty
            If Not _p4.Equals(value) Then
                _p4 = value
                PropertyHasChanged("P4")
            End If
        End Set
    End Property

    Public Property P5() As String
        Get
            Return _p5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P5", True)
            If value Is Nothing Then value = String.Empty
            If Not _p5.Equals(value) Then
                _p5 = value
                PropertyHasChanged("P5")
            End If
        End Set
    End Property

    Public Property P6() As String
        Get
            Return _p6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P6", True)
            If value Is Nothing Then value = String.Empty
            If Not _p6.Equals(value) Then
                _p6 = value
                PropertyHasChanged("P6")
            End If
        End Set
    End Property

    Public Property P7() As String
        Get
            Return _p7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P7", True)
            If value Is Nothing Then value = String.Empty
            If Not _p7.Equals(value) Then
                _p7 = value
                PropertyHasChanged("P7")
            End If
        End Set
    End Property

    Public Property P8() As String
        Get
            Return _p8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P8", True)
            If value Is Nothing Then value = String.Empty
            If Not _p8.Equals(value) Then
                _p8 = value
                PropertyHasChanged("P8")
            End If
        End Set
    End Property

    Public Property P9() As String
        Get
            Return _p9
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P9", True)
            If value Is Nothing Then value = String.Empty
            If Not _p9.Equals(value) Then
                _p9 = value
                PropertyHasChanged("P9")
            End If
        End Set
    End Property

    Public Property P10() As String
        Get
            Return _p10
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P10", True)
            If value Is Nothing Then value = String.Empty
            If Not _p10.Equals(value) Then
                _p10 = value
                PropertyHasChanged("P10")
            End If
        End Set
    End Property

    Public Property P11() As String
        Get
            Return _p11
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P11", True)
            If value Is Nothing Then value = String.Empty
            If Not _p11.Equals(value) Then
                _p11 = value
                PropertyHasChanged("P11")
            End If
        End Set
    End Property

    Public Property P12() As String
        Get
            Return _p12
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P12", True)
            If value Is Nothing Then value = String.Empty
            If Not _p12.Equals(value) Then
                _p12 = value
                PropertyHasChanged("P12")
            End If
        End Set
    End Property

    Public Property P13() As String
        Get
            Return _p13
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P13", True)
            If value Is Nothing Then value = String.Empty
            If Not _p13.Equals(value) Then
                _p13 = value
                PropertyHasChanged("P13")
            End If
        End Set
    End Property

    Public Property P14() As String
        Get
            Return _p14
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P14", True)
            If value Is Nothing Then value = String.Empty
            If Not _p14.Equals(value) Then
                _p14 = value
                PropertyHasChanged("P14")
            End If
        End Set
    End Property

    Public Property P15() As String
        Get
            Return _p15
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P15", True)
            If value Is Nothing Then value = String.Empty
            If Not _p15.Equals(value) Then
                _p15 = value
                PropertyHasChanged("P15")
            End If
        End Set
    End Property

    Public Property P16() As String
        Get
            Return _p16
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P16", True)
            If value Is Nothing Then value = String.Empty
            If Not _p16.Equals(value) Then
                _p16 = value
                PropertyHasChanged("P16")
            End If
        End Set
    End Property

    Public Property P17() As String
        Get
            Return _p17
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P17", True)
            If value Is Nothing Then value = String.Empty
            If Not _p17.Equals(value) Then
                _p17 = value
                PropertyHasChanged("P17")
            End If
        End Set
    End Property

    Public Property P18() As String
        Get
            Return _p18
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P18", True)
            If value Is Nothing Then value = String.Empty
            If Not _p18.Equals(value) Then
                _p18 = value
                PropertyHasChanged("P18")
            End If
        End Set
    End Property

    Public Property P19() As String
        Get
            Return _p19
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P19", True)
            If value Is Nothing Then value = String.Empty
            If Not _p19.Equals(value) Then
                _p19 = value
                PropertyHasChanged("P19")
            End If
        End Set
    End Property

    Public Property P20() As String
        Get
            Return _p20
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P20", True)
            If value Is Nothing Then value = String.Empty
            If Not _p20.Equals(value) Then
                _p20 = value
                PropertyHasChanged("P20")
            End If
        End Set
    End Property

    Public Property AttachmentType() As String
        Get
            Return _attachmentType
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AttachmentType", True)
            If value Is Nothing Then value = String.Empty
            If Not _attachmentType.Equals(value) Then
                _attachmentType = value
                PropertyHasChanged("AttachmentType")
            End If
        End Set
    End Property

    Public Property OutputFolder() As String
        Get
            Return _outputFolder
        End Get
        Set(ByVal value As String)
            CanWriteProperty("OutputFolder", True)
            If value Is Nothing Then value = String.Empty
            If Not _outputFolder.Equals(value) Then
                _outputFolder = value
                PropertyHasChanged("OutputFolder")
            End If
        End Set
    End Property

    Public Property NoApproval() As Boolean
        Get
            Return _noApproval
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("NoApproval", True)
            If _noApproval <> value Then
                _noApproval = value
                PropertyHasChanged("NoApproval")
            End If
        End Set
    End Property

    Public Property Suspend() As String
        Get
            Return _suspend
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Suspend", True)
            If value Is Nothing Then value = String.Empty
            If Not _suspend.Equals(value) Then
                _suspend = value
                PropertyHasChanged("Suspend")
            End If
        End Set
    End Property

    Public Property DataAccessGroup() As String
        Get
            Return _dataAccessGroup
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DataAccessGroup", True)
            If value Is Nothing Then value = String.Empty
            If Not _dataAccessGroup.Equals(value) Then
                _dataAccessGroup = value
                PropertyHasChanged("DataAccessGroup")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Code")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Code", 20))
        ValidationRules.AddRule(AddressOf SQLBuilder.QDInfoList.ContainsCodeOrEmpty, "QdId")
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankMCD() As MCD
        Dim item As New MCD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewMCD(ByVal pCode As String) As MCD
        If KeyDuplicated(pCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("MCD"))
        End If
        Return DataPortal.Create(Of MCD)(New Criteria(pCode))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetMCD(ByVal pCode As String) As MCD
        Return DataPortal.Fetch(Of MCD)(New Criteria(pCode))
    End Function

    Public Shared Sub DeleteMCD(ByVal pCode As String)
        DataPortal.Delete(New Criteria(pCode))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the key as text.</summary>
    Public Shared Function NewBO(ByVal ID As String) As MCD
        Return NewMCD(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As MCD
        Return GetMCD(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pCode As String) As Boolean
        Return MCDInfoList.ContainsCode(pCode)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_MCD WHERE DTB = @DTB AND CODE = @CODE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pCode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As MCD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("MCD")))
        ApplyEdit()
        Save = MyBase.Save()
        MCDInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneMCD(ByVal pCode As String) As MCD
        If KeyDuplicated(pCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("MCD"))
        End If
        Dim item As MCD = MyBase.Clone()
        item._code = pCode
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands().Concat({"|", "Test", "Design"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "MCD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return MCDInfoList.GetMCDInfoList()
    End Function

    ''' <summary>The id is the mailing definition code.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetMCD(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneMCD(newId)
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pCode As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@CODE", If(pCode, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _code = criteria.Code
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_MCD WHERE DTB = @DTB AND CODE = @CODE"
                AddKeyParameters(cm, _DTB, criteria.Code)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _code = dr.GetString("CODE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _qdId = dr.GetString("QD_ID").TrimEnd()
                        _dataRange = dr.GetString("DATA_RANGE").TrimEnd()
                        _template = dr.GetString("TEMPLATE").TrimEnd()
                        _target = dr.GetString("TARGET").TrimEnd()
                        _email = dr.GetString("EMAIL").TrimEnd()
                        _keyCols = dr.GetString("KEY_COLS").TrimEnd()
                        _p1 = dr.GetString("P1").TrimEnd()
                        _p2 = dr.GetString("P2").TrimEnd()
                        _p3 = dr.GetString("P3").TrimEnd()
                        _p4 = dr.GetString("P4").TrimEnd()
                        _p5 = dr.GetString("P5").TrimEnd()
                        _p6 = dr.GetString("P6").TrimEnd()
                        _p7 = dr.GetString("P7").TrimEnd()
                        _p8 = dr.GetString("P8").TrimEnd()
                        _p9 = dr.GetString("P9").TrimEnd()
                        _p10 = dr.GetString("P10").TrimEnd()
                        _p11 = dr.GetString("P11").TrimEnd()
                        _p12 = dr.GetString("P12").TrimEnd()
                        _p13 = dr.GetString("P13").TrimEnd()
                        _p14 = dr.GetString("P14").TrimEnd()
                        _p15 = dr.GetString("P15").TrimEnd()
                        _p16 = dr.GetString("P16").TrimEnd()
                        _p17 = dr.GetString("P17").TrimEnd()
                        _p18 = dr.GetString("P18").TrimEnd()
                        _p19 = dr.GetString("P19").TrimEnd()
                        _p20 = dr.GetString("P20").TrimEnd()
                        _attachmentType = dr.GetString("ATTACHMENT_TYPE").TrimEnd()
                        _outputFolder = dr.GetString("OUTPUT_FOLDER").TrimEnd()
                        _noApproval = dr.GetString("NO_APPROVAL").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
                        _suspend = dr.GetString("SUSPEND").TrimEnd()
                        _dataAccessGroup = dr.GetString("DAG").TrimEnd()
                        MarkOld()
                    Else
                        _code = criteria.Code
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_MCD_InsertUpdate"
                AddKeyParameters(cm, _DTB, _code)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@QD_ID", _qdId.Trim())
                cm.Parameters.AddWithValue("@DATA_RANGE", _dataRange.Trim())
                cm.Parameters.AddWithValue("@TEMPLATE", _template.Trim())
                cm.Parameters.AddWithValue("@TARGET", _target.Trim())
                cm.Parameters.AddWithValue("@EMAIL", _email.Trim())
                cm.Parameters.AddWithValue("@KEY_COLS", _keyCols.Trim())
                cm.Parameters.AddWithValue("@P1", _p1.Trim())
                cm.Parameters.AddWithValue("@P2", _p2.Trim())
                cm.Parameters.AddWithValue("@P3", _p3.Trim())
                cm.Parameters.AddWithValue("@P4", _p4.Trim())
                cm.Parameters.AddWithValue("@P5", _p5.Trim())
                cm.Parameters.AddWithValue("@P6", _p6.Trim())
                cm.Parameters.AddWithValue("@P7", _p7.Trim())
                cm.Parameters.AddWithValue("@P8", _p8.Trim())
                cm.Parameters.AddWithValue("@P9", _p9.Trim())
                cm.Parameters.AddWithValue("@P10", _p10.Trim())
                cm.Parameters.AddWithValue("@P11", _p11.Trim())
                cm.Parameters.AddWithValue("@P12", _p12.Trim())
                cm.Parameters.AddWithValue("@P13", _p13.Trim())
                cm.Parameters.AddWithValue("@P14", _p14.Trim())
                cm.Parameters.AddWithValue("@P15", _p15.Trim())
                cm.Parameters.AddWithValue("@P16", _p16.Trim())
                cm.Parameters.AddWithValue("@P17", _p17.Trim())
                cm.Parameters.AddWithValue("@P18", _p18.Trim())
                cm.Parameters.AddWithValue("@P19", _p19.Trim())
                cm.Parameters.AddWithValue("@P20", _p20.Trim())
                cm.Parameters.AddWithValue("@ATTACHMENT_TYPE", _attachmentType.Trim())
                cm.Parameters.AddWithValue("@OUTPUT_FOLDER", _outputFolder.Trim())
                cm.Parameters.AddWithValue("@NO_APPROVAL", If(_noApproval, "Y", String.Empty))
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim())
                cm.Parameters.AddWithValue("@DAG", _dataAccessGroup.Trim())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_code))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_MCD WHERE DTB = @DTB AND CODE = @CODE"
                AddKeyParameters(cm, _DTB, criteria.Code)
                cm.ExecuteNonQuery()
            End Using
        End Using
        MCDInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public Code As String
        Public Sub New(ByVal pCode As String)
            Code = pCode
        End Sub
    End Class

#End Region

End Class

End Namespace
