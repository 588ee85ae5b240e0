' UTR is a CSLA business object for one velvatix_UTR row, keyed by OD_CODE, holding a user's
' workstation, login time and current activity, module and apps. Shared methods drive it.
' WriteLoginEvent and WriteActivityEvent create or update the row for the local machine,
' WriteLogOutEvent and ClearUsers delete rows, and IsOverUserLimit counts rows against the
' serial's user limit. All of these tracking methods do nothing to velvatix_UTR when an
' HttpContext exists. Existence is checked through UTRInfoList, while fetch, save and delete go
' through the CSLA data portal to the DataPortal_ methods below. Inserts and updates both go
' through one stored procedure.
Imports Csla
Imports System.Data.SqlClient
Imports System.Web
Imports System.ComponentModel
Imports velvatix.BO.PS

Namespace PS

    ''' <summary>
    ''' UTR Object.
    ''' </summary>
    <Serializable()> _
     Public Class UTR
        Inherits BusinessBase(Of UTR)
        Implements IComparable

        Private Const _SUNTB As String = "UTR"

#Region " Business Methods "
        ''' <summary>
        ''' Checks whether more users are logged in than the serial allows
        ''' </summary>
        Public Shared Function IsOverUserLimit() As Boolean
            ' Under a web request the limit is never reported as exceeded.
            Dim webContext As System.Web.HttpContext = System.Web.HttpContext.Current
            If webContext IsNot Nothing Then
                Return False
            End If
            ' The VELVATIX user is left out of the count, so it never takes up a licensed seat.
            Dim bsiList = From Info In UTRInfoList.GetUTRInfoList
                          Where Not Info.OdCode = "VELVATIX"
            ' Example: three rows, one of them VELVATIX, count as 2. With Users = 2 that is not
            ' over the limit; with Users = 1 it is. Without serial info, more than one counted
            ' user is over.
            Dim BSI = CType(velvatix.Helper.Context.velvatixContext.MySerialInfo, velvatix.Helper.LanletecSerialInfo)
            If BSI IsNot Nothing Then
                Return bsiList.Count > BSI.Users
            Else
                Return bsiList.Count > 1
            End If
        End Function
        Public Shared Sub WriteLoginEvent(ByVal user As String)
            Dim webContext As System.Web.HttpContext = System.Web.HttpContext.Current
            If webContext IsNot Nothing Then
                Return
            End If

            ' VELVATIX, or a user with no row yet, always takes the create branch, so the workstation
            ' check never applies to them.
            If Not (user = "VELVATIX" OrElse Not Exists(user)) Then
                ' A row held by another workstation stops the login. A row on this machine, or one
                ' with a blank workstation, passes unchanged and keeps its old login time.
                Dim existing As UTR = GetUTR(user)
                If Not String.IsNullOrEmpty(existing.WorkStation) AndAlso
                    existing.WorkStation <> My.Computer.Name Then
                    velvatix.Helper.ExceptionThower.BusinessRuleStop(velvatix.Helper.SatResourceProxy.ResStr("User {0} already login to Lanletec from work station {1} since {2}."), New Object() {user, existing.WorkStation, existing._loginTime})
                End If
            Else
                ' Setting _loginTime here does not reach the database, because AddInsertParameters
                ' always sends Now for LOGIN_TIME.
                Dim created As UTR = UTR.NewUTR(user)
                created._loginTime = Now.ToString("yyyy-MM-dd hh:mm:ss")
                created._workStation = My.Computer.Name
                created.Save()
            End If
        End Sub

        Public Shared Sub WriteLogOutEvent()
            Dim webContext As System.Web.HttpContext = System.Web.HttpContext.Current
            If webContext IsNot Nothing Then
                Return
            End If
            ' Deletes the current user's row whatever workstation it records.
            DeleteUTR(velvatix.Helper.Context.velvatixContext.CurrentUserCode())
        End Sub
        Public Shared Sub WriteActivityEvent(ByVal User As String, ByVal ActivityCode As String, Optional ByVal ModuleCode As String = "", Optional ByVal Apps As String = "")
            Dim webContext As System.Web.HttpContext = System.Web.HttpContext.Current
            If webContext IsNot Nothing Then
                ' Web clients are only logged through ALOG and never get a UTR row.
                ALOG.Log("WebClient", webContext.Request.UserHostAddress, ActivityCode, ActivityCode)
                Return
            End If

            Dim hostedInExcel = Csla.ApplicationContext.ClientContext("_HostedInExcel_")
            If hostedInExcel IsNot Nothing AndAlso hostedInExcel = True Then
                ' The Excel host only adds an ALOG entry and then carries on to the row update
                ' below.
                ALOG.Log("ExcelAddin", "", ActivityCode, ActivityCode)
            End If


            ' Existence is decided by UTRInfoList, not by a direct query on velvatix_UTR.
            If Exists(User) Then
                Dim existing As UTR = GetUTR(User)

                ' Only the owning workstation may update the row. Unlike login, a blank
                ' WORK_STATION also falls to the stop below. Example: WORK_STATION "" makes
                ' IsNullOrEmpty true, so the Else branch stops the call.
                If Not String.IsNullOrEmpty(existing.WorkStation) AndAlso
                    existing.WorkStation.Equals(My.Computer.Name) Then
                    existing.CurrentActivity = ActivityCode
                    existing.CurrentApps = Apps
                    existing.CurrentModule = ModuleCode
                    existing.WorkStation = My.Computer.Name
                    ' This save goes through DataPortal_Update and so rewrites LOGIN_TIME to the
                    ' current time.
                    existing.Save()
                Else
                    velvatix.Helper.ExceptionThower.BusinessRuleStop(velvatix.Helper.SatResourceProxy.ResStr("User {0} currently working at workstation {1}. Please logout from {1} first"), New Object() {User, existing.WorkStation})
                End If

            Else
                ' No row yet: one is created and claimed by this machine.
                Dim created As UTR = UTR.NewUTR(User)
                created.CurrentActivity = ActivityCode
                created.CurrentApps = Apps
                created.CurrentModule = ModuleCode
                created.WorkStation = My.Computer.Name
                created.Save()
            End If
        End Sub
        ''' <param name="user">empty, clears all users</param>
        ''' <history>
        ''' 20130329, change to share sub
        ''' </history>
        Public Shared Sub ClearUsers(Optional ByVal user As String = "")
            ' In VB, Nothing compares equal to "", so passing Nothing also clears every user, VELVATIX
            ' included.
            Dim webContext As System.Web.HttpContext = System.Web.HttpContext.Current
            If webContext IsNot Nothing Then
                Return
            End If

            ' An empty user deletes every row listed by UTRInfoList, one data-portal delete at a
            ' time.
            If user = "" Then
                For Each info As UTRInfo In UTRInfoList.GetUTRInfoList
                    DeleteUTR(info.OdCode)
                Next
            Else
                DeleteUTR(user)
            End If
        End Sub
        Public Shared Function GetPasswordAge() As Integer
            ' Reads the UPDATED value of the PAH entry in velvatix_RFMSC keyed by the current
            ' user's code.
            Dim sqlText = New XElement("script",
                    "SELECT UPDATED FROM velvatix_RFMSC WHERE VELVATIX_DB='' AND VELVATIX_TB='PAH' AND KEY_FIELDS='", If(velvatix.Helper.Context.velvatixContext.CurrentUserCode(), String.Empty).Replace("'", "''"), "'")
            Dim upd = SQLCommander.GetScalarString(sqlText.Value, "")
            If Not String.IsNullOrEmpty(upd) Then
                Dim sdt = (New velvatix.Helper.SmartDate(upd))
                ' Whole days from that date to today. Example: updated ten days ago gives 10. A
                ' missing entry gives -1.
                Return Today.Subtract(sdt.Date).Days
            Else
                Return -1
            End If
        End Function

#End Region

#Region " Constructors "

        ''' <summary>
        ''' Shared by all UTR instances, so inserts and updates are serialized within this process
        ''' only.
        ''' </summary>
        Private Shared _lockObj As New Object()

#End Region

#Region " Properties and Methods "


        Private _odCode As String = String.Empty
        ''' <summary>
        ''' Filled only by FetchObject or the login path, and never sent on save.
        ''' </summary>
        Private _loginTime As DateTime = DateTime.MinValue
        Private _workStation As String = String.Empty
        Private _currentActivity As String = String.Empty
        Private _currentModule As String = String.Empty
        Private _currentApps As String = String.Empty

        ''' <summary>
        ''' Gets the Od Code.
        ''' </summary>
        ''' <value>The Od Code.</value>
        <System.ComponentModel.DataObjectField(True, False)> _
        Public ReadOnly Property OdCode() As String
            Get
                Return _odCode
            End Get
        End Property
        Public Property WorkStation() As String

            Get
                Return _workStation
            End Get
            Set(ByVal value As String)
                ' Nothing is stored as empty so that Equals never runs on a null value.
                If value Is Nothing Then
                    value = String.Empty
                End If
                ' PropertyHasChanged fires only on a real change, so assigning the same value
                ' leaves the object clean.
                If Not _workStation.Equals(value) Then
                    _workStation = value
                    PropertyHasChanged("WorkStation")
                End If
            End Set

        End Property
        Public Property CurrentActivity() As String
            Get
                Return _currentActivity
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                If Not _currentActivity.Equals(value) Then
                    _currentActivity = value
                    PropertyHasChanged("CurrentActivity")
                End If
            End Set
        End Property
        Public Property CurrentModule() As String

            Get
                Return _currentModule
            End Get
            Set(ByVal value As String)
                ' Passing True makes CanWriteProperty throw when the user lacks write permission.
                ' WorkStation and CurrentActivity make no such check.
                CanWriteProperty("CurrentModule", True)
                If value Is Nothing Then
                    value = String.Empty
                End If
                If Not _currentModule.Equals(value) Then
                    _currentModule = value
                    PropertyHasChanged("CurrentModule")
                End If
            End Set

        End Property
        Public Property CurrentApps() As String
            Get
                Return _currentApps
            End Get
            Set(ByVal value As String)
                CanWriteProperty("CurrentApps", True)
                If value Is Nothing Then
                    value = String.Empty
                End If
                If Not _currentApps.Equals(value) Then
                    _currentApps = value
                    PropertyHasChanged("CurrentApps")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns the primary identity value for this object.
        ''' </summary>
        Protected Overrides Function GetIdValue() As Object
            Return _odCode
        End Function
        Public Function CompareTo(ByVal IDObject As Object) As Integer Implements IComparable.CompareTo
            ' Compares trimmed codes with VB's string operators, so the argument must be non-null
            ' and its ToString must yield an OD code.
            Dim MyOdCode As String = IDObject.ToString
            Dim MyNewOdcode As String = MyOdCode.ToString.Trim
            If _odCode.Trim < MyNewOdcode Then
                Return -1
            ElseIf _odCode.Trim > MyNewOdcode Then
                Return 1
            Else
                Return 0
            End If
        End Function


#End Region


#Region " Factory function "

        ''' <summary>
        ''' A private constructor forces callers to use the factory methods.
        ''' </summary>
        Private Sub New()
            ' force use of factory methods
        End Sub
        ''' <summary>
        ''' Create a new UTR from odcode
        ''' </summary>
        Public Shared Function NewUTR(ByVal pOdCode As String) As UTR

            ' Built directly, not through the data portal, so DataPortal_Create does not run. The
            ' object stays new and its first Save inserts.
            Dim child As New UTR()
            child._odCode = pOdCode
            Return child

        End Function
        Public Shared Function NewBO(ByVal ID As String) As UTR
            ' Trims the id, which NewUTR does not do; a Nothing id throws here.
            Dim MyOdCode As String = ID.ToString.Trim
            Return UTR.NewUTR(MyOdCode)
        End Function


        Public Shared Function GetUTR(ByVal pOdCode As String) As UTR
            ' When no row matches, the fetched object keeps default fields and is never marked
            ' old. Callers therefore check Exists first.
            Return Csla.DataPortal.Fetch(Of UTR)(New Criteria(pOdCode))
        End Function
        Public Shared Sub DeleteUTR(ByVal pOdCode As String)
            ' Deletes by code without fetching the row first.
            Csla.DataPortal.Delete(New Criteria(pOdCode))
        End Sub

#End Region

#Region "Insert, Delete, ..."

        Public Overrides Function Save() As UTR
            ' Commits any pending edit level so the CSLA save is not refused.
            Me.ApplyEdit()
            Return MyBase.Save()
        End Function

        <Serializable()> _
        Private Class Criteria
            Public _odCode As String = String.Empty
            Public Sub New(ByVal pOdCode As String)
                _odCode = pOdCode
            End Sub
        End Class

        <RunLocal()> _
        Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
            _odCode = criteria._odCode
        End Sub

        Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
            Using ptManager As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = ptManager.Connection.CreateCommand
                    cm.CommandType = CommandType.Text
                    cm.CommandText = "SELECT * FROM velvatix_UTR WHERE OD_CODE= @OD_CODE"
                    cm.Parameters.AddWithValue("@OD_CODE", If(criteria._odCode, String.Empty))
                    Using dr As New Csla.Data.SafeDataReader(cm.ExecuteReader)
                        ' Zero rows leave every field at its default.
                        If dr.Read Then
                            Me.FetchObject(dr)
                            MarkOld()
                        End If
                    End Using
                End Using
            End Using
        End Sub
        Private Sub FetchObject(ByVal dr As Csla.Data.SafeDataReader)

            ' Trailing spaces are removed so comparisons such as WorkStation against
            ' My.Computer.Name can match.
            _odCode = dr.GetString("OD_CODE").TrimEnd
            _loginTime = dr.GetDateTime("LOGIN_TIME")
            _workStation = dr.GetString("WORK_STATION").TrimEnd
            _currentActivity = dr.GetString("CURRENT_ACTIVITY").TrimEnd
            _currentModule = dr.GetString("CURRENT_MODULE").TrimEnd
            _currentApps = dr.GetString("CURRENT_APPS").TrimEnd

        End Sub
        Protected Overrides Sub DataPortal_Insert()
            SyncLock _lockObj
                Using ptManager As ConnectionManager = ConnectionManager.GetManager
                    Using cm As SqlCommand = ptManager.Connection.CreateCommand
                        cm.CommandType = CommandType.StoredProcedure
                        cm.CommandText = "velvatix_UTR_InsertUpdate"
                        AddInsertParameters(cm)
                        cm.ExecuteNonQuery()
                    End Using
                End Using
            End SyncLock
        End Sub
        Private Sub AddInsertParameters(ByVal cm As SqlCommand)

            ' Values are trimmed before the stored procedure receives them.
            cm.Parameters.AddWithValue("@OD_CODE", _odCode.Trim)
            ' initial login time = now is important to avoid login with null login time
            cm.Parameters.AddWithValue("@LOGIN_TIME", Now)
            cm.Parameters.AddWithValue("@WORK_STATION", _workStation.Trim)
            cm.Parameters.AddWithValue("@CURRENT_ACTIVITY", _currentActivity.Trim)
            cm.Parameters.AddWithValue("@CURRENT_MODULE", _currentModule.Trim)
            cm.Parameters.AddWithValue("@CURRENT_APPS", _currentApps.Trim)

        End Sub

        Protected Overrides Sub DataPortal_Update()
            ' The stored procedure handles both insert and update, so every save stamps a fresh
            ' LOGIN_TIME.
            DataPortal_Insert()
        End Sub
        Protected Overrides Sub DataPortal_DeleteSelf()
            ' Delegates to the criteria delete using this object's code.
            DataPortal_Delete(New Criteria(_odCode))
        End Sub
        Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)

            Using ptManager As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = ptManager.Connection.CreateCommand
                    cm.CommandType = CommandType.Text
                    cm.CommandText = "DELETE velvatix_UTR WHERE OD_CODE=@OD_CODE"
                    cm.Parameters.AddWithValue("@OD_CODE", If(criteria._odCode, String.Empty))
                    cm.ExecuteNonQuery()
                End Using
            End Using
        End Sub
        ''' <summary>
        ''' This consults UTRInfoList. KeyDuplicated queries velvatix_UTR directly.
        ''' </summary>
        Public Shared Function Exists(ByVal pOdCode As String) As Boolean
            Dim credoCode As String = pOdCode
            Dim key As UTRInfo = Nothing
            ' The UTRInfo found by the lookup is discarded; only the Boolean result is used.
            Return UTRInfoList.ContainsCode(credoCode, key)
        End Function
        Public Shared Function KeyDuplicated(ByVal pOdCode As String) As Boolean
            ' Queries velvatix_UTR directly, with quotes in the code doubled inside the literal.
            ' Any count above zero means the code is taken.
            Dim sqlText = New XElement("SqlText", "SELECT COUNT(*) FROM velvatix_UTR WHERE OD_CODE= '", If(pOdCode, String.Empty).Replace("'", "''"), "'").Value.Trim
            Dim cnt = SQLCommander.GetScalarInteger(sqlText, "")
            Return cnt > 0

        End Function
#End Region

    End Class

End Namespace
