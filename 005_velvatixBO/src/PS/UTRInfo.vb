Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports DForm
Imports DForm.DataManager
Imports velvatix.Helper.Action
Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports Csla.Serialization
Imports velvatix.FMS
Imports velvatix.UsrMan

Namespace PS
<Serializable()> _
Public Class UTRInfo
    Inherits ReadOnlyBase(Of UTRInfo)
    Implements IComparable
    Implements IInfo

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

#Region " Business Methods "

    Private _odCode As String = String.Empty
    ''' <summary>
    ''' Nothing here means DateTime.MinValue, which is the login time an empty info reports.
    ''' </summary>
    Private _loginTime As System.DateTime = Nothing
    Private _loginAttempt As String = String.Empty

    Private _workStation As String = String.Empty
    Private _currentActivity As String = String.Empty
    Private _currentModule As String = String.Empty
    Private _currentApps As String = String.Empty

    Public ReadOnly Property OdCode() As String
        Get
            Return _odCode
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return ODInfoList.GetName(_odCode)
        End Get
    End Property

    Public ReadOnly Property LoginTime() As String
        Get
            Return _loginTime.ToString("yyyy-MM-dd HH:mm:ss")
        End Get
    End Property

    Public ReadOnly Property LoginAttempt() As String
        Get
            Return _loginAttempt
        End Get
    End Property


    Public ReadOnly Property WorkStation() As String
        Get
            Return _workStation
        End Get
    End Property

    Public ReadOnly Property CurrentActivity() As String
        Get
            Return _currentActivity
        End Get
    End Property

    Public ReadOnly Property CurrentModule() As String
        Get
            Return _currentModule
        End Get
    End Property

    Public ReadOnly Property CurrentApps() As String
        Get
            Return _currentApps
        End Get
    End Property


#End Region

#Region " Base Overrides "

    ''' <summary>
    ''' Returns the code of this Od.
    ''' </summary>
    ''' <returns>The code of the Od.</returns>
    Protected Overrides Function GetIdValue() As Object
        Return _odCode
    End Function

#End Region

#Region " IComparable "
    ''' <summary>
    ''' Takes any object and compares the trimmed text of its ToString with the trimmed code, so
    ''' callers pass a code string rather than another UTRInfo. A Nothing argument throws.
    ''' </summary>
    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements IComparable.CompareTo
        Dim Info As String = IDObject.ToString()
        Dim key As String = Info.ToString().Trim

        If _odCode.Trim < key Then Return -1
        If _odCode.Trim > key Then Return 1
        Return 0
    End Function

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _odCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            ' Uses the default culture-dependent format, unlike LoginTime.
            Return _loginTime.ToString
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _currentActivity
        End Get
    End Property

    Public Shadows Sub InvalidateCache() Implements IInfo.InvalidateCache
        UTRInfoList.InvalidateCache()
    End Sub

#End Region


#Region " Data Access "

    ''' <summary>
    ''' The reader must already be positioned on a row, and only that row is copied.
    ''' </summary>
    Friend Shared Function GetUTRInfo(ByVal dr As SafeDataReader) As UTRInfo
        Return New UTRInfo(dr)
    End Function
    ''' <summary>
    ''' Stands for an unknown user: every string is empty and the login time is DateTime.MinValue.
    ''' </summary>
    Friend Shared Function EmptyUTRInfo() As UTRInfo
        Dim retInfo As UTRInfo
        retInfo = New UTRInfo
        Return retInfo
    End Function
    ''' <summary>
    ''' Loads a UTRInfo object from the database row.
    ''' </summary>
    ''' <param name="dr">The SafeDataReader to use.</param>
    Private Sub New(ByVal dr As SafeDataReader)
        ' Trailing spaces are dropped so codes match values given without padding. SafeDataReader
        ' turns null strings into empty ones.
        _odCode = dr.GetString("OD_CODE").TrimEnd
        ' SafeDataReader returns DateTime.MinValue for a null login time.
        _loginTime = dr.GetDateTime("LOGIN_TIME")
        _workStation = dr.GetString("WORK_STATION").TrimEnd
        _currentActivity = dr.GetString("CURRENT_ACTIVITY").TrimEnd
        _currentModule = dr.GetString("CURRENT_MODULE").TrimEnd
        _currentApps = dr.GetString("CURRENT_APPS").TrimEnd
    End Sub

#End Region
    Private Sub New()
        ' require use of factory method
    End Sub

End Class

<Serializable()> _
Public Class UTRInfoList
    Inherits ReadOnlyListBase(Of UTRInfoList, UTRInfo)
    Implements IQueryWorkSheet

#Region " Factory Methods "
    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>
    ''' Never returns Nothing. An unknown code gives the empty info.
    ''' </summary>
    Public Shared Function GetUTRInfo(ByVal pOdCode As String) As UTRInfo
        Dim Ret As UTRInfo = UTRInfo.EmptyUTRInfo
        ContainsCode(pOdCode, Ret)
        Return Ret

    End Function

    Public Shared Function GetDescription(ByVal pOdCode As String) As String
        Return GetUTRInfo(pOdCode).Description

    End Function

    Public Shared Function EmptyUTRInfoList() As UTRInfoList
        Return New UTRInfoList()
    End Function

    Public Shared Function GetUTRInfoList() As UTRInfoList
            Return DataPortal.Fetch(Of UTRInfoList)(New FilterCriteria)
    End Function

    ''' <summary>
    ''' The list is fetched fresh on every request, so nothing is held here to clear.
    ''' </summary>
    Public Shared Sub InvalidateCache()

    End Sub

    ''' <summary>
    ''' Each call fetches the whole table again through the data portal. When nothing matches,
    ''' RetInfo gets an empty info, never Nothing.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pOdCode As String, Optional ByRef RetInfo As UTRInfo = Nothing) As Boolean

        Dim emptyInfo As UTRInfo = UTRInfo.EmptyUTRInfo
        ' Matching goes through CompareTo on trimmed text. The first matching row wins and later
        ' duplicates are ignored.
        For Each found As UTRInfo In UTRInfoList.GetUTRInfoList.Where(Function(info) info.CompareTo(pOdCode) = 0)
            RetInfo = found
            Return True
        Next
        RetInfo = emptyInfo
        Return False

    End Function

#End Region

#Region " Criteria & Data Access "

    <Serializable()> _
    Private Class FilterCriteria
        Public Sub New()

        End Sub

    End Class

    Private Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        ' The list is read-only once built. It is opened for Add, and list-change events are held
        ' back until all rows are loaded.
        Me.RaiseListChangedEvents = False
        Me.IsReadOnly = False
        Using cn As New SqlConnection(Database.LanletecConnection)
            cn.Open()
            Using cm As SqlCommand = cn.CreateCommand
                cm.CommandType = CommandType.Text
                ' Columns are read by name in the UTRInfo constructor, so their order in the
                ' result does not matter.
                cm.CommandText = <SqlText>
                                     SELECT * FROM velvatix_UTR
                                 </SqlText>.Value.Trim

                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Dim Info As UTRInfo = UTRInfo.GetUTRInfo(dr)
                        Me.Add(Info)

                    End While

                End Using

            End Using

        End Using
        Me.IsReadOnly = True
        Me.RaiseListChangedEvents = True

    End Sub

#End Region

    Public Function CommandOf(shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Helper.Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function


    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "ODUI"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "UTR"
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Clear"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(OD).ToString
    End Function

    Public Function PostRevision(Optional zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub
End Class
End Namespace
