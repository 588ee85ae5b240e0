Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace DM
''' <summary>
''' The document management settings of a business entity: the folder documents are stored in
''' (StorageLoc) and the one watched for new files (MonitoringLoc); whether a submitted file
''' replaces a stored one of the same name (Overwrite) and is removed from where it came
''' (ClearSource); the references documents of journals (LAReference) and of stock movements
''' (ICReference) are linked under; whether links follow data access groups (ApplyDAG).
''' </summary>
<Serializable()> _
Public Class DMD
    Inherits BusinessBase(Of DMD)
    Implements IGenPartObject

    Private Shared _info As DMD
    Private Shared _infoDTB As String = String.Empty

    Private _DTB As String = String.Empty

#Region " Business Properties "

    Private _storageLoc As String = String.Empty
    Public Property StorageLoc() As String
        Get
            Return _storageLoc
        End Get
        Set(ByVal value As String)
            CanWriteProperty("StorageLoc", True)
            If value Is Nothing Then value = String.Empty
            If Not _storageLoc.Equals(value) Then
                _storageLoc = value
                PropertyHasChanged("StorageLoc")
            End If
        End Set
    End Property

    Private _monitoringLoc As String = String.Empty
    Public Property MonitoringLoc() As String
        Get
            Return _monitoringLoc
        End Get
        Set(ByVal value As String)
            CanWriteProperty("MonitoringLoc", True)
            If value Is Nothing Then value = String.Empty
            If Not _monitoringLoc.Equals(value) Then
                _monitoringLoc = value
                PropertyHasChanged("MonitoringLoc")
            End If
        End Set
    End Property

    Private _laReference As String = String.Empty
    Public Property LAReference() As String
        Get
            Return _laReference
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LAReference", True)
            If value Is Nothing Then value = String.Empty
            If Not _laReference.Equals(value) Then
                _laReference = value
                PropertyHasChanged("LAReference")
            End If
        End Set
    End Property

    Private _icReference As String = String.Empty
    Public Property ICReference() As String
        Get
            Return _icReference
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ICReference", True)
            If value Is Nothing Then value = String.Empty
            If Not _icReference.Equals(value) Then
                _icReference = value
                PropertyHasChanged("ICReference")
            End If
        End Set
    End Property

    Private _clearSource As String = "N"
    Public Property ClearSource() As Boolean
        Get
            Return _clearSource = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("ClearSource", True)
            If (_clearSource = "Y") <> value Then
                _clearSource = If(value, "Y", "N")
                PropertyHasChanged("ClearSource")
            End If
        End Set
    End Property

    Private _overwrite As String = "N"
    Public Property Overwrite() As Boolean
        Get
            Return _overwrite = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("Overwrite", True)
            If (_overwrite = "Y") <> value Then
                _overwrite = If(value, "Y", "N")
                PropertyHasChanged("Overwrite")
            End If
        End Set
    End Property

    Private _applyDAG As String = "N"
    Public Property ApplyDAG() As Boolean
        Get
            Return _applyDAG = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("ApplyDAG", True)
            If (_applyDAG = "Y") <> value Then
                _applyDAG = If(value, "Y", "N")
                PropertyHasChanged("ApplyDAG")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _DTB
    End Function

#Region " Factory Methods "

    Private Sub New()
        _DTB = velvatixContext.CurrentBECode
    End Sub

    ''' <summary>Whether the current entity has its settings.</summary>
    Public Shared Function Exists() As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_DMD WHERE DTB = @DTB"
                cm.Parameters.AddWithValue("@DTB", velvatixContext.CurrentBECode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Shared Function NewDMD() As DMD
        Return DataPortal.Create(Of DMD)(New Criteria(velvatixContext.CurrentBECode))
    End Function

    ''' <summary>The settings of the current entity; new ones when it has none.</summary>
    Public Shared Function GetDMD() As DMD
        Return DataPortal.Fetch(Of DMD)(New Criteria(velvatixContext.CurrentBECode))
    End Function

    ''' <summary>
    ''' The settings in force, cached until saved: those of the current entity, documents stored
    ''' under the program's folder (Documents) when it names none.
    ''' </summary>
    Public Shared Function GetDMDInfo() As DMD
        If _info Is Nothing OrElse _infoDTB <> velvatixContext.CurrentBECode Then
            Dim item As DMD = GetDMD()
            If item._storageLoc.Trim.Length = 0 Then item._storageLoc = IO.Path.Combine(FileRepository.GetAppFolder(), "Documents")
            _infoDTB = velvatixContext.CurrentBECode
            _info = item
        End If
        Return _info
    End Function

    Public Overrides Function Save() As DMD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        ApplyEdit()
        Save = MyBase.Save()
        _info = Nothing
    End Function

#End Region

#Region " IGenPartObject "
    ''' <summary>The entity has one set of settings: it is only amended.</summary>
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Amend}
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "DMD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return Nothing
    End Function

    ''' <summary>The settings of the current entity whatever the id.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetDMD()
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return Clone()
    End Function
#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public ReadOnly DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _DTB = criteria.DTB
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _DTB = criteria.DTB
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_DMD WHERE DTB = @DTB"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _storageLoc = dr.GetString("STORAGE_LOC").TrimEnd()
                        _monitoringLoc = dr.GetString("MONITORING_LOC").TrimEnd()
                        _clearSource = dr.GetString("CLEAR_SOURCE").TrimEnd()
                        _overwrite = dr.GetString("OVERWRITE").TrimEnd()
                        _laReference = dr.GetString("LA_REFERENCE").TrimEnd()
                        _icReference = dr.GetString("IC_REFERENCE").TrimEnd()
                        _applyDAG = dr.GetString("APPLY_DAG").TrimEnd()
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
                cm.CommandText = "velvatix_DMD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@STORAGE_LOC", _storageLoc.Trim())
                cm.Parameters.AddWithValue("@MONITORING_LOC", _monitoringLoc.Trim())
                cm.Parameters.AddWithValue("@CLEAR_SOURCE", _clearSource)
                cm.Parameters.AddWithValue("@OVERWRITE", _overwrite)
                cm.Parameters.AddWithValue("@LA_REFERENCE", _laReference.Trim())
                cm.Parameters.AddWithValue("@IC_REFERENCE", _icReference.Trim())
                cm.Parameters.AddWithValue("@APPLY_DAG", _applyDAG)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

#End Region

End Class
End Namespace
