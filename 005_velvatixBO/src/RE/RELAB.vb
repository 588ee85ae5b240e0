Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace RE
''' <summary>
''' The captions the current business entity gives the ten extra descriptions of its contracts
''' (CtrExtDesc0..9 for ExtDesc01..10), kept as field captions in velvatix_LBL; an empty caption
''' leaves the screens' own.
''' </summary>
<Serializable()> _
Public Class RELAB
    Inherits Csla.BusinessBase(Of RELAB)

    Private _DTB As String
    Private ReadOnly _ctrExtDesc() As String = Enumerable.Repeat(String.Empty, 10).ToArray

    Public Property CtrExtDesc0() As String
        Get
            Return _ctrExtDesc(0)
        End Get
        Set(ByVal value As String)
            SetLabel(0, value)
        End Set
    End Property

    Public Property CtrExtDesc1() As String
        Get
            Return _ctrExtDesc(1)
        End Get
        Set(ByVal value As String)
            SetLabel(1, value)
        End Set
    End Property

    Public Property CtrExtDesc2() As String
        Get
            Return _ctrExtDesc(2)
        End Get
        Set(ByVal value As String)
            SetLabel(2, value)
        End Set
    End Property

    Public Property CtrExtDesc3() As String
        Get
            Return _ctrExtDesc(3)
        End Get
        Set(ByVal value As String)
            SetLabel(3, value)
        End Set
    End Property

    Public Property CtrExtDesc4() As String
        Get
            Return _ctrExtDesc(4)
        End Get
        Set(ByVal value As String)
            SetLabel(4, value)
        End Set
    End Property

    Public Property CtrExtDesc5() As String
        Get
            Return _ctrExtDesc(5)
        End Get
        Set(ByVal value As String)
            SetLabel(5, value)
        End Set
    End Property

    Public Property CtrExtDesc6() As String
        Get
            Return _ctrExtDesc(6)
        End Get
        Set(ByVal value As String)
            SetLabel(6, value)
        End Set
    End Property

    Public Property CtrExtDesc7() As String
        Get
            Return _ctrExtDesc(7)
        End Get
        Set(ByVal value As String)
            SetLabel(7, value)
        End Set
    End Property

    Public Property CtrExtDesc8() As String
        Get
            Return _ctrExtDesc(8)
        End Get
        Set(ByVal value As String)
            SetLabel(8, value)
        End Set
    End Property

    Public Property CtrExtDesc9() As String
        Get
            Return _ctrExtDesc(9)
        End Get
        Set(ByVal value As String)
            SetLabel(9, value)
        End Set
    End Property

    Private Sub SetLabel(ByVal index As Integer, ByVal value As String)
        If value Is Nothing Then value = String.Empty
        If Not _ctrExtDesc(index).Equals(value) Then
            _ctrExtDesc(index) = value
            PropertyHasChanged("CtrExtDesc" & index)
        End If
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _DTB
    End Function

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function GetLBL() As RELAB
        Return DataPortal.Fetch(Of RELAB)(New Criteria())
    End Function

    Public Overloads Overrides Function Save() As RELAB
        Save = MyBase.Save()
        PO.LBLInfo.InvalidateCache()
    End Function

    <Serializable()> _
    Private Class Criteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT LBL_CODE, LBL_TEXT FROM velvatix_LBL WHERE DTB=@DTB AND LBL_CODE LIKE 'CtrExtDesc%'"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    While dr.Read
                        Dim index As Integer
                        If Integer.TryParse(dr.GetString("LBL_CODE").Trim.Substring("CtrExtDesc".Length), index) AndAlso index >= 0 AndAlso index < 10 Then
                            _ctrExtDesc(index) = dr.GetString("LBL_TEXT").Trim
                        End If
                    End While
                End Using
            End Using
        End Using
        MarkOld()
    End Sub

    Protected Overrides Sub DataPortal_Update()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            For index As Integer = 0 To 9
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandType = CommandType.StoredProcedure
                    cm.CommandText = "velvatix_LBL_InsertUpdate"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    cm.Parameters.AddWithValue("@LBL_CODE", "CtrExtDesc" & index)
                    cm.Parameters.AddWithValue("@LBL_TEXT", _ctrExtDesc(index).Trim)
                    cm.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub
End Class
End Namespace
