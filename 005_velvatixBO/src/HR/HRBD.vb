Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Xml.Linq
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' The HR business definition of the current business entity: one set of settings (timesheet group
''' levels and start day, who administers HR, how names are combined, duplicate checks, payroll
''' parameters). It is kept as one velvatix_RFMSC row (table code HBD), its values as XML in PSM_DATA.
''' </summary>
<Serializable()> _
Public Class HRBD
    Inherits BusinessBase(Of HRBD)
    Implements IGenPartObject

    Friend Const VELVATIX_TB As String = "HBD"
    Friend Const KEY_FIELDS As String = "HRBD"

#Region " Business Properties "

    Private _DTB As String
    Private _abbrOnly As String = String.Empty
    Private _allowDuplicationOfEPR As String = String.Empty
    Private _allowDuplicationOfTimeSheetNo As String = String.Empty
    Private _eventTypesRequiredRefChecking As String = String.Empty
    Private _fromDate As SmartDate
    Private _toDate As SmartDate
    Private _fromPeriod As Integer
    Private _toPeriod As Integer
    Private _hRAdmin As String = String.Empty
    Private _ignorePayrollCondition As String = String.Empty
    Private _nameCombination As String = String.Empty
    Private _parameter1 As String = String.Empty
    Private _parameter2 As String = String.Empty
    Private _parameter3 As String = String.Empty
    Private _parameter4 As String = String.Empty
    Private _parameter5 As String = String.Empty
    Private _parameter6 As String = String.Empty
    Private _parameter7 As String = String.Empty
    Private _parameter8 As String = String.Empty
    Private _parameter9 As String = String.Empty
    Private _parameter10 As String = String.Empty
    Private _parameter11 As String = String.Empty
    Private _parameter12 As String = String.Empty
    Private _parameter13 As String = String.Empty
    Private _parameter14 As String = String.Empty
    Private _parameter15 As String = String.Empty
    Private _parameter16 As String = String.Empty
    Private _parameter17 As String = String.Empty
    Private _parameter18 As String = String.Empty
    Private _parameter19 As String = String.Empty
    Private _parameter20 As String = String.Empty
    Private _tsLevel1 As String = String.Empty
    Private _tsLevel2 As String = String.Empty
    Private _tsLevel3 As String = String.Empty
    Private _tsStartDate As String = String.Empty

    Public Property AbbrOnly() As Boolean
        Get
            Return _abbrOnly = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_abbrOnly = "Y") <> value Then
                _abbrOnly = If(value, "Y", String.Empty)
                PropertyHasChanged("AbbrOnly")
            End If
        End Set
    End Property

    Public Property AllowDuplicationOfEPR() As Boolean
        Get
            Return _allowDuplicationOfEPR = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_allowDuplicationOfEPR = "Y") <> value Then
                _allowDuplicationOfEPR = If(value, "Y", String.Empty)
                PropertyHasChanged("AllowDuplicationOfEPR")
            End If
        End Set
    End Property

    Public Property AllowDuplicationOfTimeSheetNo() As Boolean
        Get
            Return _allowDuplicationOfTimeSheetNo = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_allowDuplicationOfTimeSheetNo = "Y") <> value Then
                _allowDuplicationOfTimeSheetNo = If(value, "Y", String.Empty)
                PropertyHasChanged("AllowDuplicationOfTimeSheetNo")
            End If
        End Set
    End Property

    Public Property EventTypesRequiredRefChecking() As String
        Get
            Return _eventTypesRequiredRefChecking
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eventTypesRequiredRefChecking.Equals(value) Then
                _eventTypesRequiredRefChecking = value
                PropertyHasChanged("EventTypesRequiredRefChecking")
            End If
        End Set
    End Property

    Public Property FromDate() As String
        Get
            Return _fromDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _fromDate.Text.Equals(value) Then
                _fromDate.Text = value
                PropertyHasChanged("FromDate")
            End If
        End Set
    End Property

    Public Property ToDate() As String
        Get
            Return _toDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _toDate.Text.Equals(value) Then
                _toDate.Text = value
                PropertyHasChanged("ToDate")
            End If
        End Set
    End Property

    Public Property FromPeriod() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_fromPeriod).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _fromPeriod <> period Then
                _fromPeriod = period
                PropertyHasChanged("FromPeriod")
            End If
        End Set
    End Property

    Public Property ToPeriod() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_toPeriod).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _toPeriod <> period Then
                _toPeriod = period
                PropertyHasChanged("ToPeriod")
            End If
        End Set
    End Property

    Public Property HRAdmin() As String
        Get
            Return _hRAdmin
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _hRAdmin.Equals(value) Then
                _hRAdmin = value
                PropertyHasChanged("HRAdmin")
            End If
        End Set
    End Property

    Public Property IgnorePayrollCondition() As String
        Get
            Return _ignorePayrollCondition
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ignorePayrollCondition.Equals(value) Then
                _ignorePayrollCondition = value
                PropertyHasChanged("IgnorePayrollCondition")
            End If
        End Set
    End Property

    Public Property NameCombination() As String
        Get
            Return _nameCombination
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _nameCombination.Equals(value) Then
                _nameCombination = value
                PropertyHasChanged("NameCombination")
            End If
        End Set
    End Property

    Public Property Parameter1() As String
        Get
            Return _parameter1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter1.Equals(value) Then
                _parameter1 = value
                PropertyHasChanged("Parameter1")
            End If
        End Set
    End Property

    Public Property Parameter2() As String
        Get
            Return _parameter2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter2.Equals(value) Then
                _parameter2 = value
                PropertyHasChanged("Parameter2")
            End If
        End Set
    End Property

    Public Property Parameter3() As String
        Get
            Return _parameter3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter3.Equals(value) Then
                _parameter3 = value
                PropertyHasChanged("Parameter3")
            End If
        End Set
    End Property

    Public Property Parameter4() As String
        Get
            Return _parameter4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter4.Equals(value) Then
                _parameter4 = value
                PropertyHasChanged("Parameter4")
            End If
        End Set
    End Property

    Public Property Parameter5() As String
        Get
            Return _parameter5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter5.Equals(value) Then
                _parameter5 = value
                PropertyHasChanged("Parameter5")
            End If
        End Set
    End Property

    Public Property Parameter6() As String
        Get
            Return _parameter6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter6.Equals(value) Then
                _parameter6 = value
                PropertyHasChanged("Parameter6")
            End If
        End Set
    End Property

    Public Property Parameter7() As String
        Get
            Return _parameter7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter7.Equals(value) Then
                _parameter7 = value
                PropertyHasChanged("Parameter7")
            End If
        End Set
    End Property

    Public Property Parameter8() As String
        Get
            Return _parameter8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter8.Equals(value) Then
                _parameter8 = value
                PropertyHasChanged("Parameter8")
            End If
        End Set
    End Property

    Public Property Parameter9() As String
        Get
            Return _parameter9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter9.Equals(value) Then
                _parameter9 = value
                PropertyHasChanged("Parameter9")
            End If
        End Set
    End Property

    Public Property Parameter10() As String
        Get
            Return _parameter10
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter10.Equals(value) Then
                _parameter10 = value
                PropertyHasChanged("Parameter10")
            End If
        End Set
    End Property

    Public Property Parameter11() As String
        Get
            Return _parameter11
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter11.Equals(value) Then
                _parameter11 = value
                PropertyHasChanged("Parameter11")
            End If
        End Set
    End Property

    Public Property Parameter12() As String
        Get
            Return _parameter12
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter12.Equals(value) Then
                _parameter12 = value
                PropertyHasChanged("Parameter12")
            End If
        End Set
    End Property

    Public Property Parameter13() As String
        Get
            Return _parameter13
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter13.Equals(value) Then
                _parameter13 = value
                PropertyHasChanged("Parameter13")
            End If
        End Set
    End Property

    Public Property Parameter14() As String
        Get
            Return _parameter14
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter14.Equals(value) Then
                _parameter14 = value
                PropertyHasChanged("Parameter14")
            End If
        End Set
    End Property

    Public Property Parameter15() As String
        Get
            Return _parameter15
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter15.Equals(value) Then
                _parameter15 = value
                PropertyHasChanged("Parameter15")
            End If
        End Set
    End Property

    Public Property Parameter16() As String
        Get
            Return _parameter16
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter16.Equals(value) Then
                _parameter16 = value
                PropertyHasChanged("Parameter16")
            End If
        End Set
    End Property

    Public Property Parameter17() As String
        Get
            Return _parameter17
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter17.Equals(value) Then
                _parameter17 = value
                PropertyHasChanged("Parameter17")
            End If
        End Set
    End Property

    Public Property Parameter18() As String
        Get
            Return _parameter18
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter18.Equals(value) Then
                _parameter18 = value
                PropertyHasChanged("Parameter18")
            End If
        End Set
    End Property

    Public Property Parameter19() As String
        Get
            Return _parameter19
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter19.Equals(value) Then
                _parameter19 = value
                PropertyHasChanged("Parameter19")
            End If
        End Set
    End Property

    Public Property Parameter20() As String
        Get
            Return _parameter20
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _parameter20.Equals(value) Then
                _parameter20 = value
                PropertyHasChanged("Parameter20")
            End If
        End Set
    End Property

    Public Property TsLevel1() As String
        Get
            Return _tsLevel1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tsLevel1.Equals(value) Then
                _tsLevel1 = value
                PropertyHasChanged("TsLevel1")
            End If
        End Set
    End Property

    Public Property TsLevel2() As String
        Get
            Return _tsLevel2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tsLevel2.Equals(value) Then
                _tsLevel2 = value
                PropertyHasChanged("TsLevel2")
            End If
        End Set
    End Property

    Public Property TsLevel3() As String
        Get
            Return _tsLevel3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tsLevel3.Equals(value) Then
                _tsLevel3 = value
                PropertyHasChanged("TsLevel3")
            End If
        End Set
    End Property

    Public Property TsStartDate() As String
        Get
            Return _tsStartDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _tsStartDate.Equals(value) Then
                _tsStartDate = value
                PropertyHasChanged("TsStartDate")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return KEY_FIELDS
    End Function

    ''' <summary>Every setting property; each is kept as one element of PSM_DATA.</summary>
    Private Shared Function Settings() As IEnumerable(Of PropertyInfo)
        Return From p In GetType(HRBD).GetProperties(BindingFlags.Public Or BindingFlags.Instance) Where p.CanWrite
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>Whether the current business entity has saved its HR business definition.</summary>
    Public Shared Function Exists() As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", KEY_FIELDS)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Shared Function NewHRBD() As HRBD
        Return DataPortal.Create(Of HRBD)(New Criteria())
    End Function

    ''' <summary>A business entity that has none yet gets a new, empty definition.</summary>
    Public Shared Function GetHRBD() As HRBD
        Return DataPortal.Fetch(Of HRBD)(New Criteria())
    End Function

    Public Overrides Function Save() As HRBD
        ApplyEdit()
        Save = MyBase.Save()
        HRBDInfo.InvalidateCache()
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Dim data As String = Nothing
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT PSM_DATA FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", KEY_FIELDS)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then data = dr.GetString("PSM_DATA")
                End Using
            End Using
        End Using
        If data Is Nothing Then
            MarkNew()
            Return
        End If
        If data.Length > 0 Then
            Dim values As XElement = XElement.Parse(data)
            For Each setting As PropertyInfo In Settings()
                Dim element As XElement = values.Element(setting.Name)
                If element IsNot Nothing Then setting.SetValue(Me, Convert.ChangeType(element.Value, setting.PropertyType), Nothing)
            Next
        End If
        MarkOld()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Dim data As New XElement("HRBD", From setting In Settings() Select New XElement(setting.Name, setting.GetValue(Me, Nothing)))
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_RFMSC_InsertUpdate"
                cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                cm.Parameters.AddWithValue("@VELVATIX_TB", VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", KEY_FIELDS)
                cm.Parameters.AddWithValue("@LOOKUP", String.Empty)
                cm.Parameters.AddWithValue("@UPDATED", Today.ToSunDate)
                cm.Parameters.AddWithValue("@PSM_DATA", data.ToString(SaveOptions.DisableFormatting))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return Clone()
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetHRBD()
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Amend}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "HRBD"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return Nothing
    End Function

#End Region

End Class
End Namespace
