Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' A ratio table: the share of the depreciable amount each period of an asset's life carries (Ratio1 the first).
''' </summary>
<Serializable()> _
Public Class SR
    Inherits BusinessBase(Of SR)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _ratioCode As String = String.Empty
    Private _ratioName As String = String.Empty
    Private _ratio1 As Decimal
    Private _ratio2 As Decimal
    Private _ratio3 As Decimal
    Private _ratio4 As Decimal
    Private _ratio5 As Decimal
    Private _ratio6 As Decimal
    Private _ratio7 As Decimal
    Private _ratio8 As Decimal
    Private _ratio9 As Decimal
    Private _ratio10 As Decimal
    Private _ratio11 As Decimal
    Private _ratio12 As Decimal
    Private _ratio13 As Decimal
    Private _ratio14 As Decimal
    Private _ratio15 As Decimal
    Private _ratio16 As Decimal
    Private _ratio17 As Decimal
    Private _ratio18 As Decimal
    Private _ratio19 As Decimal
    Private _ratio20 As Decimal
    Private _ratio21 As Decimal
    Private _ratio22 As Decimal
    Private _ratio23 As Decimal
    Private _ratio24 As Decimal
    Private _ratio25 As Decimal
    Private _ratio26 As Decimal
    Private _ratio27 As Decimal
    Private _ratio28 As Decimal
    Private _ratio29 As Decimal
    Private _ratio30 As Decimal
    Private _ratio31 As Decimal
    Private _ratio32 As Decimal
    Private _ratio33 As Decimal
    Private _ratio34 As Decimal
    Private _ratio35 As Decimal
    Private _ratio36 As Decimal
    Private _ratio37 As Decimal
    Private _ratio38 As Decimal
    Private _ratio39 As Decimal
    Private _ratio40 As Decimal
    Private _ratio41 As Decimal
    Private _ratio42 As Decimal
    Private _ratio43 As Decimal
    Private _ratio44 As Decimal
    Private _ratio45 As Decimal
    Private _ratio46 As Decimal
    Private _ratio47 As Decimal
    Private _ratio48 As Decimal
    Private _ratio49 As Decimal
    Private _ratio50 As Decimal
    Private _ratio51 As Decimal
    Private _ratio52 As Decimal
    Private _ratio53 As Decimal
    Private _ratio54 As Decimal
    Private _ratio55 As Decimal
    Private _ratio56 As Decimal
    Private _ratio57 As Decimal
    Private _ratio58 As Decimal
    Private _ratio59 As Decimal
    Private _ratio60 As Decimal

    <DataObjectField(True, False)> _
    Public ReadOnly Property RatioCode() As String
        Get
            Return _ratioCode
        End Get
    End Property

    Public Property RatioName() As String
        Get
            Return _ratioName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ratioName.Equals(value) Then
                _ratioName = value
                PropertyHasChanged("RatioName")
            End If
        End Set
    End Property

    Public Property Ratio1() As Decimal
        Get
            Return _ratio1
        End Get
        Set(ByVal value As Decimal)
            If _ratio1 <> value Then
                _ratio1 = value
                PropertyHasChanged("Ratio1")
            End If
        End Set
    End Property

    Public Property Ratio2() As Decimal
        Get
            Return _ratio2
        End Get
        Set(ByVal value As Decimal)
            If _ratio2 <> value Then
                _ratio2 = value
                PropertyHasChanged("Ratio2")
            End If
        End Set
    End Property

    Public Property Ratio3() As Decimal
        Get
            Return _ratio3
        End Get
        Set(ByVal value As Decimal)
            If _ratio3 <> value Then
                _ratio3 = value
                PropertyHasChanged("Ratio3")
            End If
        End Set
    End Property

    Public Property Ratio4() As Decimal
        Get
            Return _ratio4
        End Get
        Set(ByVal value As Decimal)
            If _ratio4 <> value Then
                _ratio4 = value
                PropertyHasChanged("Ratio4")
            End If
        End Set
    End Property

    Public Property Ratio5() As Decimal
        Get
            Return _ratio5
        End Get
        Set(ByVal value As Decimal)
            If _ratio5 <> value Then
                _ratio5 = value
                PropertyHasChanged("Ratio5")
            End If
        End Set
    End Property

    Public Property Ratio6() As Decimal
        Get
            Return _ratio6
        End Get
        Set(ByVal value As Decimal)
            If _ratio6 <> value Then
                _ratio6 = value
                PropertyHasChanged("Ratio6")
            End If
        End Set
    End Property

    Public Property Ratio7() As Decimal
        Get
            Return _ratio7
        End Get
        Set(ByVal value As Decimal)
            If _ratio7 <> value Then
                _ratio7 = value
                PropertyHasChanged("Ratio7")
            End If
        End Set
    End Property

    Public Property Ratio8() As Decimal
        Get
            Return _ratio8
        End Get
        Set(ByVal value As Decimal)
            If _ratio8 <> value Then
                _ratio8 = value
                PropertyHasChanged("Ratio8")
            End If
        End Set
    End Property

    Public Property Ratio9() As Decimal
        Get
            Return _ratio9
        End Get
        Set(ByVal value As Decimal)
            If _ratio9 <> value Then
                _ratio9 = value
                PropertyHasChanged("Ratio9")
            End If
        End Set
    End Property

    Public Property Ratio10() As Decimal
        Get
            Return _ratio10
        End Get
        Set(ByVal value As Decimal)
            If _ratio10 <> value Then
                _ratio10 = value
                PropertyHasChanged("Ratio10")
            End If
        End Set
    End Property

    Public Property Ratio11() As Decimal
        Get
            Return _ratio11
        End Get
        Set(ByVal value As Decimal)
            If _ratio11 <> value Then
                _ratio11 = value
                PropertyHasChanged("Ratio11")
            End If
        End Set
    End Property

    Public Property Ratio12() As Decimal
        Get
            Return _ratio12
        End Get
        Set(ByVal value As Decimal)
            If _ratio12 <> value Then
                _ratio12 = value
                PropertyHasChanged("Ratio12")
            End If
        End Set
    End Property

    Public Property Ratio13() As Decimal
        Get
            Return _ratio13
        End Get
        Set(ByVal value As Decimal)
            If _ratio13 <> value Then
                _ratio13 = value
                PropertyHasChanged("Ratio13")
            End If
        End Set
    End Property

    Public Property Ratio14() As Decimal
        Get
            Return _ratio14
        End Get
        Set(ByVal value As Decimal)
            If _ratio14 <> value Then
                _ratio14 = value
                PropertyHasChanged("Ratio14")
            End If
        End Set
    End Property

    Public Property Ratio15() As Decimal
        Get
            Return _ratio15
        End Get
        Set(ByVal value As Decimal)
            If _ratio15 <> value Then
                _ratio15 = value
                PropertyHasChanged("Ratio15")
            End If
        End Set
    End Property

    Public Property Ratio16() As Decimal
        Get
            Return _ratio16
        End Get
        Set(ByVal value As Decimal)
            If _ratio16 <> value Then
                _ratio16 = value
                PropertyHasChanged("Ratio16")
            End If
        End Set
    End Property

    Public Property Ratio17() As Decimal
        Get
            Return _ratio17
        End Get
        Set(ByVal value As Decimal)
            If _ratio17 <> value Then
                _ratio17 = value
                PropertyHasChanged("Ratio17")
            End If
        End Set
    End Property

    Public Property Ratio18() As Decimal
        Get
            Return _ratio18
        End Get
        Set(ByVal value As Decimal)
            If _ratio18 <> value Then
                _ratio18 = value
                PropertyHasChanged("Ratio18")
            End If
        End Set
    End Property

    Public Property Ratio19() As Decimal
        Get
            Return _ratio19
        End Get
        Set(ByVal value As Decimal)
            If _ratio19 <> value Then
                _ratio19 = value
                PropertyHasChanged("Ratio19")
            End If
        End Set
    End Property

    Public Property Ratio20() As Decimal
        Get
            Return _ratio20
        End Get
        Set(ByVal value As Decimal)
            If _ratio20 <> value Then
                _ratio20 = value
                PropertyHasChanged("Ratio20")
            End If
        End Set
    End Property

    Public Property Ratio21() As Decimal
        Get
            Return _ratio21
        End Get
        Set(ByVal value As Decimal)
            If _ratio21 <> value Then
                _ratio21 = value
                PropertyHasChanged("Ratio21")
            End If
        End Set
    End Property

    Public Property Ratio22() As Decimal
        Get
            Return _ratio22
        End Get
        Set(ByVal value As Decimal)
            If _ratio22 <> value Then
                _ratio22 = value
                PropertyHasChanged("Ratio22")
            End If
        End Set
    End Property

    Public Property Ratio23() As Decimal
        Get
            Return _ratio23
        End Get
        Set(ByVal value As Decimal)
            If _ratio23 <> value Then
                _ratio23 = value
                PropertyHasChanged("Ratio23")
            End If
        End Set
    End Property

    Public Property Ratio24() As Decimal
        Get
            Return _ratio24
        End Get
        Set(ByVal value As Decimal)
            If _ratio24 <> value Then
                _ratio24 = value
                PropertyHasChanged("Ratio24")
            End If
        End Set
    End Property

    Public Property Ratio25() As Decimal
        Get
            Return _ratio25
        End Get
        Set(ByVal value As Decimal)
            If _ratio25 <> value Then
                _ratio25 = value
                PropertyHasChanged("Ratio25")
            End If
        End Set
    End Property

    Public Property Ratio26() As Decimal
        Get
            Return _ratio26
        End Get
        Set(ByVal value As Decimal)
            If _ratio26 <> value Then
                _ratio26 = value
                PropertyHasChanged("Ratio26")
            End If
        End Set
    End Property

    Public Property Ratio27() As Decimal
        Get
            Return _ratio27
        End Get
        Set(ByVal value As Decimal)
            If _ratio27 <> value Then
                _ratio27 = value
                PropertyHasChanged("Ratio27")
            End If
        End Set
    End Property

    Public Property Ratio28() As Decimal
        Get
            Return _ratio28
        End Get
        Set(ByVal value As Decimal)
            If _ratio28 <> value Then
                _ratio28 = value
                PropertyHasChanged("Ratio28")
            End If
        End Set
    End Property

    Public Property Ratio29() As Decimal
        Get
            Return _ratio29
        End Get
        Set(ByVal value As Decimal)
            If _ratio29 <> value Then
                _ratio29 = value
                PropertyHasChanged("Ratio29")
            End If
        End Set
    End Property

    Public Property Ratio30() As Decimal
        Get
            Return _ratio30
        End Get
        Set(ByVal value As Decimal)
            If _ratio30 <> value Then
                _ratio30 = value
                PropertyHasChanged("Ratio30")
            End If
        End Set
    End Property

    Public Property Ratio31() As Decimal
        Get
            Return _ratio31
        End Get
        Set(ByVal value As Decimal)
            If _ratio31 <> value Then
                _ratio31 = value
                PropertyHasChanged("Ratio31")
            End If
        End Set
    End Property

    Public Property Ratio32() As Decimal
        Get
            Return _ratio32
        End Get
        Set(ByVal value As Decimal)
            If _ratio32 <> value Then
                _ratio32 = value
                PropertyHasChanged("Ratio32")
            End If
        End Set
    End Property

    Public Property Ratio33() As Decimal
        Get
            Return _ratio33
        End Get
        Set(ByVal value As Decimal)
            If _ratio33 <> value Then
                _ratio33 = value
                PropertyHasChanged("Ratio33")
            End If
        End Set
    End Property

    Public Property Ratio34() As Decimal
        Get
            Return _ratio34
        End Get
        Set(ByVal value As Decimal)
            If _ratio34 <> value Then
                _ratio34 = value
                PropertyHasChanged("Ratio34")
            End If
        End Set
    End Property

    Public Property Ratio35() As Decimal
        Get
            Return _ratio35
        End Get
        Set(ByVal value As Decimal)
            If _ratio35 <> value Then
                _ratio35 = value
                PropertyHasChanged("Ratio35")
            End If
        End Set
    End Property

    Public Property Ratio36() As Decimal
        Get
            Return _ratio36
        End Get
        Set(ByVal value As Decimal)
            If _ratio36 <> value Then
                _ratio36 = value
                PropertyHasChanged("Ratio36")
            End If
        End Set
    End Property

    Public Property Ratio37() As Decimal
        Get
            Return _ratio37
        End Get
        Set(ByVal value As Decimal)
            If _ratio37 <> value Then
                _ratio37 = value
                PropertyHasChanged("Ratio37")
            End If
        End Set
    End Property

    Public Property Ratio38() As Decimal
        Get
            Return _ratio38
        End Get
        Set(ByVal value As Decimal)
            If _ratio38 <> value Then
                _ratio38 = value
                PropertyHasChanged("Ratio38")
            End If
        End Set
    End Property

    Public Property Ratio39() As Decimal
        Get
            Return _ratio39
        End Get
        Set(ByVal value As Decimal)
            If _ratio39 <> value Then
                _ratio39 = value
                PropertyHasChanged("Ratio39")
            End If
        End Set
    End Property

    Public Property Ratio40() As Decimal
        Get
            Return _ratio40
        End Get
        Set(ByVal value As Decimal)
            If _ratio40 <> value Then
                _ratio40 = value
                PropertyHasChanged("Ratio40")
            End If
        End Set
    End Property

    Public Property Ratio41() As Decimal
        Get
            Return _ratio41
        End Get
        Set(ByVal value As Decimal)
            If _ratio41 <> value Then
                _ratio41 = value
                PropertyHasChanged("Ratio41")
            End If
        End Set
    End Property

    Public Property Ratio42() As Decimal
        Get
            Return _ratio42
        End Get
        Set(ByVal value As Decimal)
            If _ratio42 <> value Then
                _ratio42 = value
                PropertyHasChanged("Ratio42")
            End If
        End Set
    End Property

    Public Property Ratio43() As Decimal
        Get
            Return _ratio43
        End Get
        Set(ByVal value As Decimal)
            If _ratio43 <> value Then
                _ratio43 = value
                PropertyHasChanged("Ratio43")
            End If
        End Set
    End Property

    Public Property Ratio44() As Decimal
        Get
            Return _ratio44
        End Get
        Set(ByVal value As Decimal)
            If _ratio44 <> value Then
                _ratio44 = value
                PropertyHasChanged("Ratio44")
            End If
        End Set
    End Property

    Public Property Ratio45() As Decimal
        Get
            Return _ratio45
        End Get
        Set(ByVal value As Decimal)
            If _ratio45 <> value Then
                _ratio45 = value
                PropertyHasChanged("Ratio45")
            End If
        End Set
    End Property

    Public Property Ratio46() As Decimal
        Get
            Return _ratio46
        End Get
        Set(ByVal value As Decimal)
            If _ratio46 <> value Then
                _ratio46 = value
                PropertyHasChanged("Ratio46")
            End If
        End Set
    End Property

    Public Property Ratio47() As Decimal
        Get
            Return _ratio47
        End Get
        Set(ByVal value As Decimal)
            If _ratio47 <> value Then
                _ratio47 = value
                PropertyHasChanged("Ratio47")
            End If
        End Set
    End Property

    Public Property Ratio48() As Decimal
        Get
            Return _ratio48
        End Get
        Set(ByVal value As Decimal)
            If _ratio48 <> value Then
                _ratio48 = value
                PropertyHasChanged("Ratio48")
            End If
        End Set
    End Property

    Public Property Ratio49() As Decimal
        Get
            Return _ratio49
        End Get
        Set(ByVal value As Decimal)
            If _ratio49 <> value Then
                _ratio49 = value
                PropertyHasChanged("Ratio49")
            End If
        End Set
    End Property

    Public Property Ratio50() As Decimal
        Get
            Return _ratio50
        End Get
        Set(ByVal value As Decimal)
            If _ratio50 <> value Then
                _ratio50 = value
                PropertyHasChanged("Ratio50")
            End If
        End Set
    End Property

    Public Property Ratio51() As Decimal
        Get
            Return _ratio51
        End Get
        Set(ByVal value As Decimal)
            If _ratio51 <> value Then
                _ratio51 = value
                PropertyHasChanged("Ratio51")
            End If
        End Set
    End Property

    Public Property Ratio52() As Decimal
        Get
            Return _ratio52
        End Get
        Set(ByVal value As Decimal)
            If _ratio52 <> value Then
                _ratio52 = value
                PropertyHasChanged("Ratio52")
            End If
        End Set
    End Property

    Public Property Ratio53() As Decimal
        Get
            Return _ratio53
        End Get
        Set(ByVal value As Decimal)
            If _ratio53 <> value Then
                _ratio53 = value
                PropertyHasChanged("Ratio53")
            End If
        End Set
    End Property

    Public Property Ratio54() As Decimal
        Get
            Return _ratio54
        End Get
        Set(ByVal value As Decimal)
            If _ratio54 <> value Then
                _ratio54 = value
                PropertyHasChanged("Ratio54")
            End If
        End Set
    End Property

    Public Property Ratio55() As Decimal
        Get
            Return _ratio55
        End Get
        Set(ByVal value As Decimal)
            If _ratio55 <> value Then
                _ratio55 = value
                PropertyHasChanged("Ratio55")
            End If
        End Set
    End Property

    Public Property Ratio56() As Decimal
        Get
            Return _ratio56
        End Get
        Set(ByVal value As Decimal)
            If _ratio56 <> value Then
                _ratio56 = value
                PropertyHasChanged("Ratio56")
            End If
        End Set
    End Property

    Public Property Ratio57() As Decimal
        Get
            Return _ratio57
        End Get
        Set(ByVal value As Decimal)
            If _ratio57 <> value Then
                _ratio57 = value
                PropertyHasChanged("Ratio57")
            End If
        End Set
    End Property

    Public Property Ratio58() As Decimal
        Get
            Return _ratio58
        End Get
        Set(ByVal value As Decimal)
            If _ratio58 <> value Then
                _ratio58 = value
                PropertyHasChanged("Ratio58")
            End If
        End Set
    End Property

    Public Property Ratio59() As Decimal
        Get
            Return _ratio59
        End Get
        Set(ByVal value As Decimal)
            If _ratio59 <> value Then
                _ratio59 = value
                PropertyHasChanged("Ratio59")
            End If
        End Set
    End Property

    Public Property Ratio60() As Decimal
        Get
            Return _ratio60
        End Get
        Set(ByVal value As Decimal)
            If _ratio60 <> value Then
                _ratio60 = value
                PropertyHasChanged("Ratio60")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _ratioCode
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "RatioCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("RatioCode", 10))
    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty SR, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankSR() As SR
        Dim item As New SR
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewSR(ByVal ratioCode As String) As SR
        If KeyDuplicated(ratioCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("SR"), String.Format("{0}", ratioCode))
        End If
        Return DataPortal.Create(Of SR)(New Criteria(ratioCode))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetSR(ByVal ratioCode As String) As SR
        Return DataPortal.Fetch(Of SR)(New Criteria(ratioCode))
    End Function

    Public Shared Sub DeleteSR(ByVal ratioCode As String)
        DataPortal.Delete(New Criteria(ratioCode))
        SRInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As SR
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("SR")))
        ApplyEdit()
        Save = MyBase.Save()
        SRInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneSR(ByVal ratioCode As String) As SR
        If KeyDuplicated(ratioCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("SR"), String.Format("{0}", ratioCode))
        End If
        Dim copy As SR = Clone()
        copy._ratioCode = If(ratioCode, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached SRInfoList.</summary>
    Public Shared Function Exists(ByVal ratioCode As String) As Boolean
        Return SRInfoList.ContainsCode(ratioCode)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal ratioCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_FA_SR WHERE DTB=@DTB AND RATIO_CODE=@RATIO_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@RATIO_CODE", If(ratioCode, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "SR"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return SRInfoList.GetSRInfoList
    End Function

    ''' <summary>
    ''' The id is the ratio code.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetSR(If(id, String.Empty).Trim)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneSR(If(newId, String.Empty).Trim)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public RatioCode As String
        Public Sub New(ByVal ratioCode As String)
            Me.RatioCode = ratioCode
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _ratioCode = If(criteria.RatioCode, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_FA_SR WHERE DTB=@DTB AND RATIO_CODE=@RATIO_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@RATIO_CODE", If(criteria.RatioCode, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _ratioCode = dr.GetString("RATIO_CODE").Trim
                        _ratioName = dr.GetString("RATIO_NAME").Trim
                        _ratio1 = dr.GetDecimal("RATIO1")
                        _ratio2 = dr.GetDecimal("RATIO2")
                        _ratio3 = dr.GetDecimal("RATIO3")
                        _ratio4 = dr.GetDecimal("RATIO4")
                        _ratio5 = dr.GetDecimal("RATIO5")
                        _ratio6 = dr.GetDecimal("RATIO6")
                        _ratio7 = dr.GetDecimal("RATIO7")
                        _ratio8 = dr.GetDecimal("RATIO8")
                        _ratio9 = dr.GetDecimal("RATIO9")
                        _ratio10 = dr.GetDecimal("RATIO10")
                        _ratio11 = dr.GetDecimal("RATIO11")
                        _ratio12 = dr.GetDecimal("RATIO12")
                        _ratio13 = dr.GetDecimal("RATIO13")
                        _ratio14 = dr.GetDecimal("RATIO14")
                        _ratio15 = dr.GetDecimal("RATIO15")
                        _ratio16 = dr.GetDecimal("RATIO16")
                        _ratio17 = dr.GetDecimal("RATIO17")
                        _ratio18 = dr.GetDecimal("RATIO18")
                        _ratio19 = dr.GetDecimal("RATIO19")
                        _ratio20 = dr.GetDecimal("RATIO20")
                        _ratio21 = dr.GetDecimal("RATIO21")
                        _ratio22 = dr.GetDecimal("RATIO22")
                        _ratio23 = dr.GetDecimal("RATIO23")
                        _ratio24 = dr.GetDecimal("RATIO24")
                        _ratio25 = dr.GetDecimal("RATIO25")
                        _ratio26 = dr.GetDecimal("RATIO26")
                        _ratio27 = dr.GetDecimal("RATIO27")
                        _ratio28 = dr.GetDecimal("RATIO28")
                        _ratio29 = dr.GetDecimal("RATIO29")
                        _ratio30 = dr.GetDecimal("RATIO30")
                        _ratio31 = dr.GetDecimal("RATIO31")
                        _ratio32 = dr.GetDecimal("RATIO32")
                        _ratio33 = dr.GetDecimal("RATIO33")
                        _ratio34 = dr.GetDecimal("RATIO34")
                        _ratio35 = dr.GetDecimal("RATIO35")
                        _ratio36 = dr.GetDecimal("RATIO36")
                        _ratio37 = dr.GetDecimal("RATIO37")
                        _ratio38 = dr.GetDecimal("RATIO38")
                        _ratio39 = dr.GetDecimal("RATIO39")
                        _ratio40 = dr.GetDecimal("RATIO40")
                        _ratio41 = dr.GetDecimal("RATIO41")
                        _ratio42 = dr.GetDecimal("RATIO42")
                        _ratio43 = dr.GetDecimal("RATIO43")
                        _ratio44 = dr.GetDecimal("RATIO44")
                        _ratio45 = dr.GetDecimal("RATIO45")
                        _ratio46 = dr.GetDecimal("RATIO46")
                        _ratio47 = dr.GetDecimal("RATIO47")
                        _ratio48 = dr.GetDecimal("RATIO48")
                        _ratio49 = dr.GetDecimal("RATIO49")
                        _ratio50 = dr.GetDecimal("RATIO50")
                        _ratio51 = dr.GetDecimal("RATIO51")
                        _ratio52 = dr.GetDecimal("RATIO52")
                        _ratio53 = dr.GetDecimal("RATIO53")
                        _ratio54 = dr.GetDecimal("RATIO54")
                        _ratio55 = dr.GetDecimal("RATIO55")
                        _ratio56 = dr.GetDecimal("RATIO56")
                        _ratio57 = dr.GetDecimal("RATIO57")
                        _ratio58 = dr.GetDecimal("RATIO58")
                        _ratio59 = dr.GetDecimal("RATIO59")
                        _ratio60 = dr.GetDecimal("RATIO60")
                        MarkOld()
                    Else
                        _ratioCode = If(criteria.RatioCode, String.Empty).Trim
                    End If
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_FA_SR_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@RATIO_CODE", _ratioCode.Trim)
                cm.Parameters.AddWithValue("@RATIO_NAME", _ratioName.Trim)
                cm.Parameters.AddWithValue("@RATIO1", _ratio1)
                cm.Parameters.AddWithValue("@RATIO2", _ratio2)
                cm.Parameters.AddWithValue("@RATIO3", _ratio3)
                cm.Parameters.AddWithValue("@RATIO4", _ratio4)
                cm.Parameters.AddWithValue("@RATIO5", _ratio5)
                cm.Parameters.AddWithValue("@RATIO6", _ratio6)
                cm.Parameters.AddWithValue("@RATIO7", _ratio7)
                cm.Parameters.AddWithValue("@RATIO8", _ratio8)
                cm.Parameters.AddWithValue("@RATIO9", _ratio9)
                cm.Parameters.AddWithValue("@RATIO10", _ratio10)
                cm.Parameters.AddWithValue("@RATIO11", _ratio11)
                cm.Parameters.AddWithValue("@RATIO12", _ratio12)
                cm.Parameters.AddWithValue("@RATIO13", _ratio13)
                cm.Parameters.AddWithValue("@RATIO14", _ratio14)
                cm.Parameters.AddWithValue("@RATIO15", _ratio15)
                cm.Parameters.AddWithValue("@RATIO16", _ratio16)
                cm.Parameters.AddWithValue("@RATIO17", _ratio17)
                cm.Parameters.AddWithValue("@RATIO18", _ratio18)
                cm.Parameters.AddWithValue("@RATIO19", _ratio19)
                cm.Parameters.AddWithValue("@RATIO20", _ratio20)
                cm.Parameters.AddWithValue("@RATIO21", _ratio21)
                cm.Parameters.AddWithValue("@RATIO22", _ratio22)
                cm.Parameters.AddWithValue("@RATIO23", _ratio23)
                cm.Parameters.AddWithValue("@RATIO24", _ratio24)
                cm.Parameters.AddWithValue("@RATIO25", _ratio25)
                cm.Parameters.AddWithValue("@RATIO26", _ratio26)
                cm.Parameters.AddWithValue("@RATIO27", _ratio27)
                cm.Parameters.AddWithValue("@RATIO28", _ratio28)
                cm.Parameters.AddWithValue("@RATIO29", _ratio29)
                cm.Parameters.AddWithValue("@RATIO30", _ratio30)
                cm.Parameters.AddWithValue("@RATIO31", _ratio31)
                cm.Parameters.AddWithValue("@RATIO32", _ratio32)
                cm.Parameters.AddWithValue("@RATIO33", _ratio33)
                cm.Parameters.AddWithValue("@RATIO34", _ratio34)
                cm.Parameters.AddWithValue("@RATIO35", _ratio35)
                cm.Parameters.AddWithValue("@RATIO36", _ratio36)
                cm.Parameters.AddWithValue("@RATIO37", _ratio37)
                cm.Parameters.AddWithValue("@RATIO38", _ratio38)
                cm.Parameters.AddWithValue("@RATIO39", _ratio39)
                cm.Parameters.AddWithValue("@RATIO40", _ratio40)
                cm.Parameters.AddWithValue("@RATIO41", _ratio41)
                cm.Parameters.AddWithValue("@RATIO42", _ratio42)
                cm.Parameters.AddWithValue("@RATIO43", _ratio43)
                cm.Parameters.AddWithValue("@RATIO44", _ratio44)
                cm.Parameters.AddWithValue("@RATIO45", _ratio45)
                cm.Parameters.AddWithValue("@RATIO46", _ratio46)
                cm.Parameters.AddWithValue("@RATIO47", _ratio47)
                cm.Parameters.AddWithValue("@RATIO48", _ratio48)
                cm.Parameters.AddWithValue("@RATIO49", _ratio49)
                cm.Parameters.AddWithValue("@RATIO50", _ratio50)
                cm.Parameters.AddWithValue("@RATIO51", _ratio51)
                cm.Parameters.AddWithValue("@RATIO52", _ratio52)
                cm.Parameters.AddWithValue("@RATIO53", _ratio53)
                cm.Parameters.AddWithValue("@RATIO54", _ratio54)
                cm.Parameters.AddWithValue("@RATIO55", _ratio55)
                cm.Parameters.AddWithValue("@RATIO56", _ratio56)
                cm.Parameters.AddWithValue("@RATIO57", _ratio57)
                cm.Parameters.AddWithValue("@RATIO58", _ratio58)
                cm.Parameters.AddWithValue("@RATIO59", _ratio59)
                cm.Parameters.AddWithValue("@RATIO60", _ratio60)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_ratioCode))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_FA_SR WHERE DTB=@DTB AND RATIO_CODE=@RATIO_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@RATIO_CODE", If(criteria.RatioCode, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
