Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Gadget
''' <summary>
''' A dashboard of a business entity: a page of gadgets (Settings, the layout the dashboard
''' screen saves) with the variables P1...P10 and L1 that its gadgets follow. A variable changed
''' on the screen (UpdateVariables) is listed in _dirtyVariables so that the gadgets following it
''' are refreshed; one marked lazy and changed in lazy mode waits for the next change that is not.
''' A dashboard is seen by its owner, or by all when shared, and may be offered in other entities
''' (Entities). A new one gets the next free page number when first saved.
''' </summary>
<Serializable()> _
Public Class DDB
    Inherits BusinessBase(Of DDB)
    Implements IComparable

    Private Shared ReadOnly VariableNames As String() = {"P1", "P2", "P3", "P4", "P5", "P6", "P7", "P8", "P9", "P10", "L1"}

    ''' <summary>The business entity the dashboard belongs to.</summary>
    Public _DTB As String = String.Empty
    ''' <summary>The variables changed since the gadgets were last refreshed, with their values.</summary>
    Public _dirtyVariables As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>A variable's stored value was changed (the settings dialog), so the gadgets are refreshed.</summary>
    Public _parametersChanged As Boolean

    Private _pendingVariables As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private _variables As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private _lazy As New List(Of String)
    <NonSerialized()> Private _settings As XElement
    Private _settingsText As String = String.Empty

#Region " Business Properties "

    Private _ddbPage As String = String.Empty
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property DdbPage() As String
        Get
            Return _ddbPage
        End Get
    End Property

    Private _description As String = String.Empty
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Description", True)
            If value Is Nothing Then value = String.Empty
            If Not _description.Equals(value) Then
                _description = value
                PropertyHasChanged("Description")
            End If
        End Set
    End Property

    Private _owner As String = String.Empty
    Public Property Owner() As String
        Get
            Return _owner
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Owner", True)
            If value Is Nothing Then value = String.Empty
            If Not _owner.Equals(value) Then
                _owner = value
                PropertyHasChanged("Owner")
            End If
        End Set
    End Property

    Private _dataAccessGroup As String = String.Empty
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

    Private _entities As String = String.Empty
    Public Property Entities() As String
        Get
            Return _entities
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Entities", True)
            If value Is Nothing Then value = String.Empty
            If Not _entities.Equals(value) Then
                _entities = value
                PropertyHasChanged("Entities")
            End If
        End Set
    End Property

    Private _share As String = "N"
    Public Property Share() As Boolean
        Get
            Return _share = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("Share", True)
            If (_share = "Y") <> value Then
                _share = If(value, "Y", "N")
                PropertyHasChanged("Share")
            End If
        End Set
    End Property

    Public Property P1() As String
        Get
            Return _variables("P1")
        End Get
        Set(ByVal value As String)
            SetVariable("P1", value)
        End Set
    End Property

    Public Property P2() As String
        Get
            Return _variables("P2")
        End Get
        Set(ByVal value As String)
            SetVariable("P2", value)
        End Set
    End Property

    Public Property P3() As String
        Get
            Return _variables("P3")
        End Get
        Set(ByVal value As String)
            SetVariable("P3", value)
        End Set
    End Property

    Public Property P4() As String
        Get
            Return _variables("P4")
        End Get
        Set(ByVal value As String)
            SetVariable("P4", value)
        End Set
    End Property

    Public Property P5() As String
        Get
            Return _variables("P5")
        End Get
        Set(ByVal value As String)
            SetVariable("P5", value)
        End Set
    End Property

    Public Property P6() As String
        Get
            Return _variables("P6")
        End Get
        Set(ByVal value As String)
            SetVariable("P6", value)
        End Set
    End Property

    Public Property P7() As String
        Get
            Return _variables("P7")
        End Get
        Set(ByVal value As String)
            SetVariable("P7", value)
        End Set
    End Property

    Public Property P8() As String
        Get
            Return _variables("P8")
        End Get
        Set(ByVal value As String)
            SetVariable("P8", value)
        End Set
    End Property

    Public Property P9() As String
        Get
            Return _variables("P9")
        End Get
        Set(ByVal value As String)
            SetVariable("P9", value)
        End Set
    End Property

    Public Property P10() As String
        Get
            Return _variables("P10")
        End Get
        Set(ByVal value As String)
            SetVariable("P10", value)
        End Set
    End Property

    Public Property L1() As String
        Get
            Return _variables("L1")
        End Get
        Set(ByVal value As String)
            SetVariable("L1", value)
        End Set
    End Property

    Public Property P1IsLazy() As Boolean
        Get
            Return _lazy.Contains("P1")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("P1", value)
        End Set
    End Property

    Public Property P2IsLazy() As Boolean
        Get
            Return _lazy.Contains("P2")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("P2", value)
        End Set
    End Property

    Public Property P3IsLazy() As Boolean
        Get
            Return _lazy.Contains("P3")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("P3", value)
        End Set
    End Property

    Public Property P4IsLazy() As Boolean
        Get
            Return _lazy.Contains("P4")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("P4", value)
        End Set
    End Property

    Public Property P5IsLazy() As Boolean
        Get
            Return _lazy.Contains("P5")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("P5", value)
        End Set
    End Property

    Public Property P6IsLazy() As Boolean
        Get
            Return _lazy.Contains("P6")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("P6", value)
        End Set
    End Property

    Public Property P7IsLazy() As Boolean
        Get
            Return _lazy.Contains("P7")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("P7", value)
        End Set
    End Property

    Public Property P8IsLazy() As Boolean
        Get
            Return _lazy.Contains("P8")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("P8", value)
        End Set
    End Property

    Public Property P9IsLazy() As Boolean
        Get
            Return _lazy.Contains("P9")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("P9", value)
        End Set
    End Property

    Public Property P10IsLazy() As Boolean
        Get
            Return _lazy.Contains("P10")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("P10", value)
        End Set
    End Property

    Public Property L1IsLazy() As Boolean
        Get
            Return _lazy.Contains("L1")
        End Get
        Set(ByVal value As Boolean)
            SetLazy("L1", value)
        End Set
    End Property
    ''' <summary>The layout of the gadgets, as the dashboard screen writes it; one not laid out yet is an empty cell.</summary>
    Public Property Settings() As XElement
        Get
            If _settings Is Nothing Then _settings = If(_settingsText.Length > 0, XElement.Parse(_settingsText), <Cell/>)
            Return _settings
        End Get
        Set(ByVal value As XElement)
            _settings = value
            _settingsText = If(value Is Nothing, String.Empty, value.ToString(SaveOptions.DisableFormatting))
            PropertyHasChanged("Settings")
        End Set
    End Property

    Private Sub SetVariable(ByVal name As String, ByVal value As String)
        CanWriteProperty(name, True)
        If value Is Nothing Then value = String.Empty
        If Not _variables(name).Equals(value) Then
            _variables(name) = value
            _dirtyVariables(name) = value
            _parametersChanged = True
            PropertyHasChanged(name)
        End If
    End Sub

    Private Sub SetLazy(ByVal name As String, ByVal value As Boolean)
        CanWriteProperty(name & "IsLazy", True)
        If _lazy.Contains(name) = value Then Exit Sub
        If value Then _lazy.Add(name) Else _lazy.Remove(name)
        PropertyHasChanged(name & "IsLazy")
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _ddbPage
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Description", 250))
        ValidationRules.AddRule(AddressOf UsrMan.DAInfoList.ContainsDAG, "DataAccessGroup")
        MyBase.AddBusinessRules()
    End Sub

#Region " Variables "

    ''' <summary>The variables P1...P10 and L1 with their values.</summary>
    Public Function GetDashboardVariables() As Dictionary(Of String, String)
        Return New Dictionary(Of String, String)(_variables, StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' A value the screen sets (not saved): a change is listed in _dirtyVariables, but that of a
    ''' lazy variable in lazy mode waits for the next change that is not lazy.
    ''' </summary>
    Public Sub UpdateVariables(ByVal variable As String, ByVal value As String, ByVal lazyMode As Boolean)
        Dim name As String = If(variable, String.Empty).Trim.ToUpper
        If Not _variables.ContainsKey(name) Then Exit Sub
        If value Is Nothing Then value = String.Empty
        If _variables(name).Equals(value) Then Exit Sub
        _variables(name) = value
        If lazyMode AndAlso _lazy.Contains(name) Then
            _pendingVariables(name) = value
            Exit Sub
        End If
        For Each pending In _pendingVariables
            _dirtyVariables(pending.Key) = pending.Value
        Next
        _pendingVariables.Clear()
        _dirtyVariables(name) = value
    End Sub

    ''' <summary>The description with each variable [P1] of the dictionary filled.</summary>
    Public Function DecoratedDescription(ByVal variables As Dictionary(Of String, String)) As String
        If variables Is Nothing Then Return _description
        Dim values As New Dictionary(Of String, String)(variables, StringComparer.OrdinalIgnoreCase)
        Return Regex.Replace(_description, "\[(\w+)\]", Function(m) If(values.ContainsKey(m.Groups(1).Value), values(m.Groups(1).Value), m.Value))
    End Function

#End Region

#Region " Comparison "

    ''' <summary>The same dashboard: of the same entity and page, or a text that is its page.</summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If TypeOf obj Is String Then Return _ddbPage.Equals(CStr(obj))
        Dim other As DDB = TryCast(obj, DDB)
        Return other IsNot Nothing AndAlso other._DTB = _DTB AndAlso other._ddbPage = _ddbPage
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return (_DTB & ":" & _ddbPage).GetHashCode
    End Function

    ''' <summary>Orders by page, against another dashboard, its entry or a page.</summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Return String.CompareOrdinal(_ddbPage, If(obj, String.Empty).ToString)
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = velvatixContext.CurrentBECode
        _owner = velvatixContext.CurrentUserCode
        For Each name As String In VariableNames
            _variables(name) = String.Empty
        Next
    End Sub

    ''' <summary>A new dashboard of the current entity and user, with no page until saved.</summary>
    Public Shared Function BlankDDB() As DDB
        Dim item As New DDB
        item.MarkNew()
        Return item
    End Function

    ''' <summary>The page of the entity; one that is not stored comes back new with that page.</summary>
    Public Shared Function GetDDB(ByVal pDdbPage As String, ByVal pDTB As String) As DDB
        Return DataPortal.Fetch(Of DDB)(New Criteria(pDTB, pDdbPage))
    End Function

    ''' <summary>The page of the current entity.</summary>
    Public Shared Function GetBO(ByVal ID As String) As DDB
        Return GetDDB(ID, velvatixContext.CurrentBECode)
    End Function

    Public Shared Sub DeleteDDB(ByVal pDdbPage As String, ByVal pDTB As String)
        DataPortal.Delete(New Criteria(pDTB, pDdbPage))
        DDBInfoList.InvalidateCache()
    End Sub

    ''' <summary>Asks the database whether the entity has the page.</summary>
    Public Shared Function Exists(ByVal pDTB As String, ByVal pDdbPage As String) As Boolean
        If String.IsNullOrEmpty(pDdbPage) Then Return False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_DDB WHERE DTB = @DTB AND DDB_PAGE = @DDB_PAGE"
                AddKeyParameters(cm, pDTB, pDdbPage)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>Whether the current entity has the page (a dashboard's ID, as ToString gives it).</summary>
    Public Shared Function ExistsID(ByVal ID As String) As Boolean
        Return Exists(velvatixContext.CurrentBECode, ID)
    End Function

    ''' <summary>Refuses an unchanged or invalid dashboard. The cached list is dropped once the save is done.</summary>
    Public Overrides Function Save() As DDB
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("DDB")))
        ApplyEdit()
        Save = MyBase.Save()
        DDBInfoList.InvalidateCache()
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public ReadOnly DTB As String
        Public ReadOnly DdbPage As String
        Public Sub New(ByVal pDTB As String, ByVal pDdbPage As String)
            DTB = If(pDTB, String.Empty)
            DdbPage = If(pDdbPage, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pDdbPage As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@DDB_PAGE", If(pDdbPage, String.Empty).Trim())
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _DTB = criteria.DTB
        _ddbPage = criteria.DdbPage
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_DDB WHERE DTB = @DTB AND DDB_PAGE = @DDB_PAGE"
                AddKeyParameters(cm, _DTB, _ddbPage)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _description = dr.GetString("DESCRIPTN").TrimEnd()
                        _owner = dr.GetString("OWNER").TrimEnd()
                        _share = dr.GetString("SHARE").TrimEnd()
                        _dataAccessGroup = dr.GetString("DAG").TrimEnd()
                        _entities = dr.GetString("ENTITIES").TrimEnd()
                        For Each name As String In VariableNames
                            _variables(name) = dr.GetString(name).TrimEnd()
                        Next
                        _lazy = dr.GetString("LAZY").Split(","c).Where(Function(n) n.Length > 0).ToList
                        _settingsText = dr.GetString("SETTINGS")
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>A dashboard with no page takes the next number of its entity.</summary>
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            If _ddbPage.Length = 0 Then
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT DDB_PAGE FROM velvatix_DDB WHERE DTB = @DTB"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Dim last As Integer = 0
                    Using dr As SqlDataReader = cm.ExecuteReader()
                        While dr.Read()
                            Dim number As Integer
                            If Integer.TryParse(dr.GetString(0), number) Then last = Math.Max(last, number)
                        End While
                    End Using
                    _ddbPage = (last + 1).ToString
                End Using
            End If
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_DDB_InsertUpdate"
                AddKeyParameters(cm, _DTB, _ddbPage)
                cm.Parameters.AddWithValue("@DESCRIPTN", _description.Trim())
                cm.Parameters.AddWithValue("@OWNER", _owner.Trim())
                cm.Parameters.AddWithValue("@SHARE", _share)
                cm.Parameters.AddWithValue("@DAG", _dataAccessGroup.Trim())
                cm.Parameters.AddWithValue("@ENTITIES", _entities.Trim())
                For Each name As String In VariableNames
                    cm.Parameters.AddWithValue("@" & name, _variables(name))
                Next
                cm.Parameters.AddWithValue("@LAZY", String.Join(",", _lazy))
                cm.Parameters.AddWithValue("@SETTINGS", If(_settings Is Nothing, _settingsText, _settings.ToString(SaveOptions.DisableFormatting)))
                cm.ExecuteNonQuery()
            End Using
        End Using
        _parametersChanged = False
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_DTB, _ddbPage))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_DDB WHERE DTB = @DTB AND DDB_PAGE = @DDB_PAGE"
                AddKeyParameters(cm, criteria.DTB, criteria.DdbPage)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

#End Region

End Class
End Namespace
