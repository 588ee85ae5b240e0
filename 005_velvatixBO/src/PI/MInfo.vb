Imports Csla
Imports velvatix.Helper

Namespace PI
''' <summary>A held movement as the list of held movements shows it (MInfoList).</summary>
<Serializable()> _
Public Class MInfo
    Inherits ReadOnlyBase(Of MInfo)

    Private _batchNo As Integer
    Private _mvmntType As String = String.Empty
    Private _mvmntRef As String = String.Empty
    Private _mvmntDate As SmartDate
    Private _period As Integer
    Private _heldBy As String = String.Empty
    Private _lines As Integer

    Public ReadOnly Property BatchNo() As String
        Get
            Return _batchNo.ToString
        End Get
    End Property

    Public ReadOnly Property MvmntType() As String
        Get
            Return _mvmntType
        End Get
    End Property

    Public ReadOnly Property MvmntRef() As String
        Get
            Return _mvmntRef
        End Get
    End Property

    Public ReadOnly Property MvmntDate() As String
        Get
            Return _mvmntDate.Text
        End Get
    End Property

    Public ReadOnly Property Period() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_period).Text
        End Get
    End Property

    Public ReadOnly Property HeldBy() As String
        Get
            Return _heldBy
        End Get
    End Property

    Public ReadOnly Property Lines() As Integer
        Get
            Return _lines
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _batchNo
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Friend Shared Function GetMInfo(ByVal dr As SafeDataReader) As MInfo
        Dim info As New MInfo
        info._batchNo = dr.GetInt32("BATCH_NO")
        info._mvmntType = dr.GetString("MVMNT_TYPE").Trim
        info._mvmntRef = dr.GetString("MVMNT_REF").Trim
        info._mvmntDate.Text = dr.GetString("MVMNT_DATE")
        info._period = dr.GetInt32("PERIOD")
        info._heldBy = dr.GetString("HELD_BY").Trim
        info._lines = dr.GetInt32("LINE_COUNT")
        Return info
    End Function
End Class
End Namespace
