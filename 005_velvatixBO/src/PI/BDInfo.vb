Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' Read-only copy of the inventory settings (BD) of the current business entity, as the
''' movement rules read them. One copy is cached for the process and read again when the entity
''' changes or InvalidateCache is called; an entity without settings gets empty ones, which
''' restrict nothing.
''' </summary>
<Serializable()> _
Public Class BDInfo
    Inherits ReadOnlyBase(Of BDInfo)

    Private Shared _info As BDInfo
    Private Shared ReadOnly _lockObj As New Object()

    Private _DTB As String = String.Empty
    Private _dTBName As String = String.Empty
    Private _currentPeriod As Integer
    Private _fromPeriod As Integer
    Private _toPeriod As Integer
    Private _fromDate As SmartDate
    Private _toDate As SmartDate
    Private _convCode As String = String.Empty
    Private _integerQty As String = String.Empty
    Private _lockBalance As String = String.Empty

    Public ReadOnly Property DTBName() As String
        Get
            Return _dTBName
        End Get
    End Property

    Public ReadOnly Property CurrentPeriod() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_currentPeriod).Text
        End Get
    End Property

    Public ReadOnly Property FromPeriod() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_fromPeriod).Text
        End Get
    End Property

    Public ReadOnly Property ToPeriod() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_toPeriod).Text
        End Get
    End Property

    Public ReadOnly Property FromDate() As String
        Get
            Return _fromDate.Text
        End Get
    End Property

    Public ReadOnly Property ToDate() As String
        Get
            Return _toDate.Text
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property IntegerQty() As Boolean
        Get
            Return _integerQty = "Y"
        End Get
    End Property

    Public ReadOnly Property LockBalance() As Boolean
        Get
            Return _lockBalance = "Y"
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _DTB
    End Function

    Public Shared Function GetBDInfo() As BDInfo
        SyncLock _lockObj
            If _info Is Nothing OrElse _info._DTB <> Context.velvatixContext.CurrentBECode Then
                _info = DataPortal.Fetch(Of BDInfo)(New Criteria(Context.velvatixContext.CurrentBECode))
            End If
            Return _info
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        SyncLock _lockObj
            _info = Nothing
        End SyncLock
    End Sub

    ''' <summary>The period is inside the open periods (either bound may be left empty).</summary>
    Friend Function IsOpenPeriod(ByVal period As Integer) As Boolean
        Return (_fromPeriod = 0 OrElse period >= _fromPeriod) AndAlso (_toPeriod = 0 OrElse period <= _toPeriod)
    End Function

    ''' <summary>The date is inside the open dates (either bound may be left empty).</summary>
    Friend Function IsOpenDate(ByVal day As Date) As Boolean
        Return (_fromDate.IsEmpty OrElse day >= _fromDate.Date) AndAlso (_toDate.IsEmpty OrElse day <= _toDate.Date)
    End Function

    ''' <summary>The current period as stored (yyyyppp), 0 when none is set.</summary>
    Friend ReadOnly Property CurrentPeriodValue() As Integer
        Get
            Return _currentPeriod
        End Get
    End Property

    Private Sub New()
        ' require use of factory methods
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public DTB As String
        Public Sub New(ByVal pDTB As String)
            DTB = pDTB
        End Sub
    End Class

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _DTB = criteria.DTB
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PI_BD WHERE DTB=@DTB"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _dTBName = dr.GetString("DTB_NAME").Trim
                        _currentPeriod = dr.GetInt32("CURRENT_PERIOD")
                        _fromPeriod = dr.GetInt32("FROM_PERIOD")
                        _toPeriod = dr.GetInt32("TO_PERIOD")
                        _fromDate.Text = dr.GetString("FROM_DATE")
                        _toDate.Text = dr.GetString("TO_DATE")
                        _convCode = dr.GetString("CONV_CODE").Trim
                        _integerQty = dr.GetString("INTEGER_QTY").Trim
                        _lockBalance = dr.GetString("LOCK_BALANCE").Trim
                    End If
                End Using
            End Using
        End Using
    End Sub
End Class
End Namespace
