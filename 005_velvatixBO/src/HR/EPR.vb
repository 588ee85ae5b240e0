Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A payroll entry: an employee's salary for a period, line JrnalLine of payroll journal JrnalNo,
''' with up to thirty payroll values (their captions are HRLAB's EprValue01 to EprValue30).
''' </summary>
<Serializable()> _
Public Class EPR
    Inherits BusinessBase(Of EPR)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _jrnalNo As Integer
    Private _jrnalLine As Integer
    Private _emplCode As String = String.Empty
    Private _treference As String = String.Empty
    Private _period As Integer
    Private _transDate As SmartDate
    Private _descriptn As String = String.Empty
    Private _baseSalary As Decimal
    Private _value01 As Decimal
    Private _value02 As Decimal
    Private _value03 As Decimal
    Private _value04 As Decimal
    Private _value05 As Decimal
    Private _value06 As Decimal
    Private _value07 As Decimal
    Private _value08 As Decimal
    Private _value09 As Decimal
    Private _value10 As Decimal
    Private _value11 As Decimal
    Private _value12 As Decimal
    Private _value13 As Decimal
    Private _value14 As Decimal
    Private _value15 As Decimal
    Private _value16 As Decimal
    Private _value17 As Decimal
    Private _value18 As Decimal
    Private _value19 As Decimal
    Private _value20 As Decimal
    Private _value21 As Decimal
    Private _value22 As Decimal
    Private _value23 As Decimal
    Private _value24 As Decimal
    Private _value25 As Decimal
    Private _value26 As Decimal
    Private _value27 As Decimal
    Private _value28 As Decimal
    Private _value29 As Decimal
    Private _value30 As Decimal
    Private _convCode As String = String.Empty
    Private _analY0 As String = String.Empty
    Private _analY1 As String = String.Empty
    Private _analY2 As String = String.Empty
    Private _analY3 As String = String.Empty
    Private _analY4 As String = String.Empty
    Private _analY5 As String = String.Empty
    Private _analY6 As String = String.Empty
    Private _analY7 As String = String.Empty
    Private _analY8 As String = String.Empty
    Private _analY9 As String = String.Empty
    Private _extDate1 As SmartDate
    Private _extDate2 As SmartDate
    Private _extDate3 As SmartDate
    Private _extDate4 As SmartDate
    Private _extDate5 As SmartDate
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _extDesc5 As String = String.Empty
    Private _approvedBy As String = String.Empty
    Private _approvedDate As SmartDate
    Private _approvalNotes As String = String.Empty
    Private _postedBy As String = String.Empty
    Private _postedDate As SmartDate
    Private _postingNotes As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property JrnalNo() As Integer
        Get
            Return _jrnalNo
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property JrnalLine() As Integer
        Get
            Return _jrnalLine
        End Get
    End Property

    Public Property EmplCode() As String
        Get
            Return _emplCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _emplCode.Equals(value) Then
                _emplCode = value
                PropertyHasChanged("EmplCode")
            End If
        End Set
    End Property

    Public Property Treference() As String
        Get
            Return _treference
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _treference.Equals(value) Then
                _treference = value
                PropertyHasChanged("Treference")
            End If
        End Set
    End Property

    Public Property Period() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_period).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _period <> period Then
                _period = period
                PropertyHasChanged("Period")
            End If
        End Set
    End Property

    Public Property TransDate() As String
        Get
            Return _transDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transDate.Text.Equals(value) Then
                _transDate.Text = value
                PropertyHasChanged("TransDate")
            End If
        End Set
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property BaseSalary() As Decimal
        Get
            Return _baseSalary
        End Get
        Set(ByVal value As Decimal)
            If _baseSalary <> value Then
                _baseSalary = value
                PropertyHasChanged("BaseSalary")
            End If
        End Set
    End Property

    Public Property Value01() As Decimal
        Get
            Return _value01
        End Get
        Set(ByVal value As Decimal)
            If _value01 <> value Then
                _value01 = value
                PropertyHasChanged("Value01")
            End If
        End Set
    End Property

    Public Property Value02() As Decimal
        Get
            Return _value02
        End Get
        Set(ByVal value As Decimal)
            If _value02 <> value Then
                _value02 = value
                PropertyHasChanged("Value02")
            End If
        End Set
    End Property

    Public Property Value03() As Decimal
        Get
            Return _value03
        End Get
        Set(ByVal value As Decimal)
            If _value03 <> value Then
                _value03 = value
                PropertyHasChanged("Value03")
            End If
        End Set
    End Property

    Public Property Value04() As Decimal
        Get
            Return _value04
        End Get
        Set(ByVal value As Decimal)
            If _value04 <> value Then
                _value04 = value
                PropertyHasChanged("Value04")
            End If
        End Set
    End Property

    Public Property Value05() As Decimal
        Get
            Return _value05
        End Get
        Set(ByVal value As Decimal)
            If _value05 <> value Then
                _value05 = value
                PropertyHasChanged("Value05")
            End If
        End Set
    End Property

    Public Property Value06() As Decimal
        Get
            Return _value06
        End Get
        Set(ByVal value As Decimal)
            If _value06 <> value Then
                _value06 = value
                PropertyHasChanged("Value06")
            End If
        End Set
    End Property

    Public Property Value07() As Decimal
        Get
            Return _value07
        End Get
        Set(ByVal value As Decimal)
            If _value07 <> value Then
                _value07 = value
                PropertyHasChanged("Value07")
            End If
        End Set
    End Property

    Public Property Value08() As Decimal
        Get
            Return _value08
        End Get
        Set(ByVal value As Decimal)
            If _value08 <> value Then
                _value08 = value
                PropertyHasChanged("Value08")
            End If
        End Set
    End Property

    Public Property Value09() As Decimal
        Get
            Return _value09
        End Get
        Set(ByVal value As Decimal)
            If _value09 <> value Then
                _value09 = value
                PropertyHasChanged("Value09")
            End If
        End Set
    End Property

    Public Property Value10() As Decimal
        Get
            Return _value10
        End Get
        Set(ByVal value As Decimal)
            If _value10 <> value Then
                _value10 = value
                PropertyHasChanged("Value10")
            End If
        End Set
    End Property

    Public Property Value11() As Decimal
        Get
            Return _value11
        End Get
        Set(ByVal value As Decimal)
            If _value11 <> value Then
                _value11 = value
                PropertyHasChanged("Value11")
            End If
        End Set
    End Property

    Public Property Value12() As Decimal
        Get
            Return _value12
        End Get
        Set(ByVal value As Decimal)
            If _value12 <> value Then
                _value12 = value
                PropertyHasChanged("Value12")
            End If
        End Set
    End Property

    Public Property Value13() As Decimal
        Get
            Return _value13
        End Get
        Set(ByVal value As Decimal)
            If _value13 <> value Then
                _value13 = value
                PropertyHasChanged("Value13")
            End If
        End Set
    End Property

    Public Property Value14() As Decimal
        Get
            Return _value14
        End Get
        Set(ByVal value As Decimal)
            If _value14 <> value Then
                _value14 = value
                PropertyHasChanged("Value14")
            End If
        End Set
    End Property

    Public Property Value15() As Decimal
        Get
            Return _value15
        End Get
        Set(ByVal value As Decimal)
            If _value15 <> value Then
                _value15 = value
                PropertyHasChanged("Value15")
            End If
        End Set
    End Property

    Public Property Value16() As Decimal
        Get
            Return _value16
        End Get
        Set(ByVal value As Decimal)
            If _value16 <> value Then
                _value16 = value
                PropertyHasChanged("Value16")
            End If
        End Set
    End Property

    Public Property Value17() As Decimal
        Get
            Return _value17
        End Get
        Set(ByVal value As Decimal)
            If _value17 <> value Then
                _value17 = value
                PropertyHasChanged("Value17")
            End If
        End Set
    End Property

    Public Property Value18() As Decimal
        Get
            Return _value18
        End Get
        Set(ByVal value As Decimal)
            If _value18 <> value Then
                _value18 = value
                PropertyHasChanged("Value18")
            End If
        End Set
    End Property

    Public Property Value19() As Decimal
        Get
            Return _value19
        End Get
        Set(ByVal value As Decimal)
            If _value19 <> value Then
                _value19 = value
                PropertyHasChanged("Value19")
            End If
        End Set
    End Property

    Public Property Value20() As Decimal
        Get
            Return _value20
        End Get
        Set(ByVal value As Decimal)
            If _value20 <> value Then
                _value20 = value
                PropertyHasChanged("Value20")
            End If
        End Set
    End Property

    Public Property Value21() As Decimal
        Get
            Return _value21
        End Get
        Set(ByVal value As Decimal)
            If _value21 <> value Then
                _value21 = value
                PropertyHasChanged("Value21")
            End If
        End Set
    End Property

    Public Property Value22() As Decimal
        Get
            Return _value22
        End Get
        Set(ByVal value As Decimal)
            If _value22 <> value Then
                _value22 = value
                PropertyHasChanged("Value22")
            End If
        End Set
    End Property

    Public Property Value23() As Decimal
        Get
            Return _value23
        End Get
        Set(ByVal value As Decimal)
            If _value23 <> value Then
                _value23 = value
                PropertyHasChanged("Value23")
            End If
        End Set
    End Property

    Public Property Value24() As Decimal
        Get
            Return _value24
        End Get
        Set(ByVal value As Decimal)
            If _value24 <> value Then
                _value24 = value
                PropertyHasChanged("Value24")
            End If
        End Set
    End Property

    Public Property Value25() As Decimal
        Get
            Return _value25
        End Get
        Set(ByVal value As Decimal)
            If _value25 <> value Then
                _value25 = value
                PropertyHasChanged("Value25")
            End If
        End Set
    End Property

    Public Property Value26() As Decimal
        Get
            Return _value26
        End Get
        Set(ByVal value As Decimal)
            If _value26 <> value Then
                _value26 = value
                PropertyHasChanged("Value26")
            End If
        End Set
    End Property

    Public Property Value27() As Decimal
        Get
            Return _value27
        End Get
        Set(ByVal value As Decimal)
            If _value27 <> value Then
                _value27 = value
                PropertyHasChanged("Value27")
            End If
        End Set
    End Property

    Public Property Value28() As Decimal
        Get
            Return _value28
        End Get
        Set(ByVal value As Decimal)
            If _value28 <> value Then
                _value28 = value
                PropertyHasChanged("Value28")
            End If
        End Set
    End Property

    Public Property Value29() As Decimal
        Get
            Return _value29
        End Get
        Set(ByVal value As Decimal)
            If _value29 <> value Then
                _value29 = value
                PropertyHasChanged("Value29")
            End If
        End Set
    End Property

    Public Property Value30() As Decimal
        Get
            Return _value30
        End Get
        Set(ByVal value As Decimal)
            If _value30 <> value Then
                _value30 = value
                PropertyHasChanged("Value30")
            End If
        End Set
    End Property

    Public Property ConvCode() As String
        Get
            Return _convCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convCode.Equals(value) Then
                _convCode = value
                PropertyHasChanged("ConvCode")
            End If
        End Set
    End Property

    Public Property AnalY0() As String
        Get
            Return _analY0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analY0.Equals(value) Then
                _analY0 = value
                PropertyHasChanged("AnalY0")
            End If
        End Set
    End Property

    Public Property AnalY1() As String
        Get
            Return _analY1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analY1.Equals(value) Then
                _analY1 = value
                PropertyHasChanged("AnalY1")
            End If
        End Set
    End Property

    Public Property AnalY2() As String
        Get
            Return _analY2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analY2.Equals(value) Then
                _analY2 = value
                PropertyHasChanged("AnalY2")
            End If
        End Set
    End Property

    Public Property AnalY3() As String
        Get
            Return _analY3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analY3.Equals(value) Then
                _analY3 = value
                PropertyHasChanged("AnalY3")
            End If
        End Set
    End Property

    Public Property AnalY4() As String
        Get
            Return _analY4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analY4.Equals(value) Then
                _analY4 = value
                PropertyHasChanged("AnalY4")
            End If
        End Set
    End Property

    Public Property AnalY5() As String
        Get
            Return _analY5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analY5.Equals(value) Then
                _analY5 = value
                PropertyHasChanged("AnalY5")
            End If
        End Set
    End Property

    Public Property AnalY6() As String
        Get
            Return _analY6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analY6.Equals(value) Then
                _analY6 = value
                PropertyHasChanged("AnalY6")
            End If
        End Set
    End Property

    Public Property AnalY7() As String
        Get
            Return _analY7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analY7.Equals(value) Then
                _analY7 = value
                PropertyHasChanged("AnalY7")
            End If
        End Set
    End Property

    Public Property AnalY8() As String
        Get
            Return _analY8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analY8.Equals(value) Then
                _analY8 = value
                PropertyHasChanged("AnalY8")
            End If
        End Set
    End Property

    Public Property AnalY9() As String
        Get
            Return _analY9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analY9.Equals(value) Then
                _analY9 = value
                PropertyHasChanged("AnalY9")
            End If
        End Set
    End Property

    Public Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate1.Text.Equals(value) Then
                _extDate1.Text = value
                PropertyHasChanged("ExtDate1")
            End If
        End Set
    End Property

    Public Property ExtDate2() As String
        Get
            Return _extDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate2.Text.Equals(value) Then
                _extDate2.Text = value
                PropertyHasChanged("ExtDate2")
            End If
        End Set
    End Property

    Public Property ExtDate3() As String
        Get
            Return _extDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate3.Text.Equals(value) Then
                _extDate3.Text = value
                PropertyHasChanged("ExtDate3")
            End If
        End Set
    End Property

    Public Property ExtDate4() As String
        Get
            Return _extDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate4.Text.Equals(value) Then
                _extDate4.Text = value
                PropertyHasChanged("ExtDate4")
            End If
        End Set
    End Property

    Public Property ExtDate5() As String
        Get
            Return _extDate5.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate5.Text.Equals(value) Then
                _extDate5.Text = value
                PropertyHasChanged("ExtDate5")
            End If
        End Set
    End Property

    Public Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc1.Equals(value) Then
                _extDesc1 = value
                PropertyHasChanged("ExtDesc1")
            End If
        End Set
    End Property

    Public Property ExtDesc2() As String
        Get
            Return _extDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc2.Equals(value) Then
                _extDesc2 = value
                PropertyHasChanged("ExtDesc2")
            End If
        End Set
    End Property

    Public Property ExtDesc3() As String
        Get
            Return _extDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc3.Equals(value) Then
                _extDesc3 = value
                PropertyHasChanged("ExtDesc3")
            End If
        End Set
    End Property

    Public Property ExtDesc4() As String
        Get
            Return _extDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc4.Equals(value) Then
                _extDesc4 = value
                PropertyHasChanged("ExtDesc4")
            End If
        End Set
    End Property

    Public Property ExtDesc5() As String
        Get
            Return _extDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc5.Equals(value) Then
                _extDesc5 = value
                PropertyHasChanged("ExtDesc5")
            End If
        End Set
    End Property

    Public ReadOnly Property ApprovedBy() As String
        Get
            Return _approvedBy
        End Get
    End Property

    Public ReadOnly Property ApprovedDate() As String
        Get
            Return _approvedDate.Text
        End Get
    End Property

    Public ReadOnly Property ApprovalNotes() As String
        Get
            Return _approvalNotes
        End Get
    End Property

    Public ReadOnly Property PostedBy() As String
        Get
            Return _postedBy
        End Get
    End Property

    Public ReadOnly Property PostedDate() As String
        Get
            Return _postedDate.Text
        End Get
    End Property

    Public ReadOnly Property PostingNotes() As String
        Get
            Return _postingNotes
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _jrnalNo, _jrnalLine)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Treference", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ConvCode", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalY0", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalY1", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalY2", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalY3", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalY4", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalY5", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalY6", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalY7", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalY8", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AnalY9", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc1", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc2", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc3", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc4", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc5", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ApprovedBy", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PostedBy", 50))
    End Sub

#End Region

#Region " Business Methods "

    ''' <summary>
    ''' The amounts as the payroll sheet sums them (SBaseSalary, SValue01 to SValue20); the ValueNN
    ''' columns beside them are the entered values.
    ''' </summary>
    Public ReadOnly Property SBaseSalary() As Decimal
        Get
            Return _baseSalary
        End Get
    End Property

    Public ReadOnly Property SValue01() As Decimal
        Get
            Return _value01
        End Get
    End Property

    Public ReadOnly Property SValue02() As Decimal
        Get
            Return _value02
        End Get
    End Property

    Public ReadOnly Property SValue03() As Decimal
        Get
            Return _value03
        End Get
    End Property

    Public ReadOnly Property SValue04() As Decimal
        Get
            Return _value04
        End Get
    End Property

    Public ReadOnly Property SValue05() As Decimal
        Get
            Return _value05
        End Get
    End Property

    Public ReadOnly Property SValue06() As Decimal
        Get
            Return _value06
        End Get
    End Property

    Public ReadOnly Property SValue07() As Decimal
        Get
            Return _value07
        End Get
    End Property

    Public ReadOnly Property SValue08() As Decimal
        Get
            Return _value08
        End Get
    End Property

    Public ReadOnly Property SValue09() As Decimal
        Get
            Return _value09
        End Get
    End Property

    Public ReadOnly Property SValue10() As Decimal
        Get
            Return _value10
        End Get
    End Property

    Public ReadOnly Property SValue11() As Decimal
        Get
            Return _value11
        End Get
    End Property

    Public ReadOnly Property SValue12() As Decimal
        Get
            Return _value12
        End Get
    End Property

    Public ReadOnly Property SValue13() As Decimal
        Get
            Return _value13
        End Get
    End Property

    Public ReadOnly Property SValue14() As Decimal
        Get
            Return _value14
        End Get
    End Property

    Public ReadOnly Property SValue15() As Decimal
        Get
            Return _value15
        End Get
    End Property

    Public ReadOnly Property SValue16() As Decimal
        Get
            Return _value16
        End Get
    End Property

    Public ReadOnly Property SValue17() As Decimal
        Get
            Return _value17
        End Get
    End Property

    Public ReadOnly Property SValue18() As Decimal
        Get
            Return _value18
        End Get
    End Property

    Public ReadOnly Property SValue19() As Decimal
        Get
            Return _value19
        End Get
    End Property

    Public ReadOnly Property SValue20() As Decimal
        Get
            Return _value20
        End Get
    End Property

    Public ReadOnly Property FirstName() As String
        Get
            Return EMPInfoList.GetEMPInfo(_emplCode).FirstName
        End Get
    End Property

    Public ReadOnly Property MidName() As String
        Get
            Return EMPInfoList.GetEMPInfo(_emplCode).MidName
        End Get
    End Property

    Public ReadOnly Property LastName() As String
        Get
            Return EMPInfoList.GetEMPInfo(_emplCode).LastName
        End Get
    End Property

    ''' <summary>An approved entry is locked: it is not edited or deleted until the approval is taken back.</summary>
    Public Function isLocked() As Boolean
        Return _approvedBy.Length > 0
    End Function

    ''' <summary>The user who approved (locked) the entry.</summary>
    Public Function isLockedBy() As String
        Return _approvedBy
    End Function

    ''' <summary>Approves the entry in the name of the signed-in user; it is saved by the caller.</summary>
    Public Sub Approve(ByVal notes As String)
        If isLocked() Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Record has been approved before by {0}"), _approvedBy)
        End If
        _approvedBy = Context.velvatixContext.CurrentUserCode
        _approvedDate = New SmartDate(Today)
        _approvalNotes = If(notes, String.Empty)
        MarkDirty()
    End Sub

    ''' <summary>Takes the approval back; a posted entry keeps it. The caller saves the entry.</summary>
    Public Sub UnApprove()
        If _postedBy.Length > 0 Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Payroll entry {0}-{1} has been posted by {2}"), _jrnalNo, _jrnalLine, _postedBy)
        End If
        _approvedBy = String.Empty
        _approvedDate = New SmartDate
        _approvalNotes = String.Empty
        MarkDirty()
    End Sub

    ''' <summary>Marks the entry as posted in the name of the signed-in user; it is saved by the caller.</summary>
    Public Sub Post(ByVal notes As String)
        If _postedBy.Length > 0 Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Payroll entry {0}-{1} has been posted by {2}"), _jrnalNo, _jrnalLine, _postedBy)
        End If
        _postedBy = Context.velvatixContext.CurrentUserCode
        _postedDate = New SmartDate(Today)
        _postingNotes = If(notes, String.Empty)
        MarkDirty()
    End Sub

    ''' <summary>
    ''' Unless the HR business definition allows it, an employee has one payroll entry a period: another
    ''' entry of the employee in the same period is refused.
    ''' </summary>
    Private Sub CheckDuplication()
        If HRBDInfo.GetHRBDInfo.AllowDuplicationOfEPR OrElse _period = 0 Then Return
        Dim other = EPRInfoList.GetEPRInfoList.FirstOrDefault(Function(info) info.EmplCode.Equals(_emplCode, StringComparison.OrdinalIgnoreCase) _
                        AndAlso info.Period = Period AndAlso Not (info.JrnalNo = _jrnalNo AndAlso info.JrnalLine = _jrnalLine))
        If other IsNot Nothing Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Employee {0} has payroll entry {1}-{2} in period {3} already"), _emplCode, other.JrnalNo, other.JrnalLine, Period)
        End If
    End Sub

    ''' <summary>Gives a new entry the journal number of another one of the same posting.</summary>
    Friend Sub JoinJournal(ByVal jrnalNo As Integer)
        If IsNew AndAlso _jrnalNo = 0 Then _jrnalNo = jrnalNo
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEPR() As EPR
        Dim item As New EPR
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewEPR(ByVal jrnalNo As Integer, ByVal jrnalLine As Integer) As EPR
        If KeyDuplicated(jrnalNo, jrnalLine) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("EPR"), jrnalNo & ":" & jrnalLine)
        End If
        Return DataPortal.Create(Of EPR)(New Criteria(jrnalNo, jrnalLine))
    End Function

    Public Shared Function GetEPR(ByVal jrnalNo As Integer, ByVal jrnalLine As Integer) As EPR
        Return DataPortal.Fetch(Of EPR)(New Criteria(jrnalNo, jrnalLine))
    End Function

    Public Shared Sub DeleteEPR(ByVal jrnalNo As Integer, ByVal jrnalLine As Integer)
        DataPortal.Delete(New Criteria(jrnalNo, jrnalLine))
    End Sub

    Private Shared Function SplitId(ByVal id As String) As String()
        Dim parts As String() = If(id, String.Empty).Split(":"c)
        Return {parts(0).Trim, If(parts.Length > 1, parts(1).Trim, String.Empty)}
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal jrnalNo As String, ByVal jrnalLine As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_EPR WHERE DTB=@DTB AND JRNAL_NO=@JRNAL_NO AND JRNAL_LINE=@JRNAL_LINE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@JRNAL_NO", If(jrnalNo, String.Empty).Trim.ToInteger)
                cm.Parameters.AddWithValue("@JRNAL_LINE", If(jrnalLine, String.Empty).Trim.ToInteger)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As EPR
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EPR")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        CheckDuplication()
        Save = MyBase.Save()
        EPRInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The new id is the copy's key as "JrnalNo:JrnalLine".
    ''' </summary>
    Public Function CloneEPR(ByVal newId As String) As EPR
        Dim parts As String() = SplitId(newId)
        If KeyDuplicated(parts(0), parts(1)) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("EPR"), newId)
        End If
        Dim copy As EPR = MyBase.Clone
        copy._approvedBy = String.Empty
        copy._approvedDate = New SmartDate
        copy._approvalNotes = String.Empty
        copy._postedBy = String.Empty
        copy._postedDate = New SmartDate
        copy._postingNotes = String.Empty
        copy._jrnalNo = parts(0).ToInteger
        copy._jrnalLine = parts(1).ToInteger
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _jrnalNo As Integer
        Public _jrnalLine As Integer
        Public Sub New(ByVal jrnalNo As Integer, ByVal jrnalLine As Integer)
            _jrnalNo = jrnalNo
            _jrnalLine = jrnalLine
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _jrnalNo = criteria._jrnalNo
        _jrnalLine = criteria._jrnalLine
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_EPR WHERE DTB=@DTB AND JRNAL_NO=@JRNAL_NO AND JRNAL_LINE=@JRNAL_LINE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@JRNAL_NO", criteria._jrnalNo)
                cm.Parameters.AddWithValue("@JRNAL_LINE", criteria._jrnalLine)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EPR"), criteria._jrnalNo & ":" & criteria._jrnalLine)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _jrnalNo = dr.GetInt32("JRNAL_NO")
        _jrnalLine = dr.GetInt32("JRNAL_LINE")
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _treference = dr.GetString("TREFERENCE").Trim
        _period = dr.GetInt32("PERIOD")
        _transDate = New SmartDate(dr.GetSmartDate("TRANS_DATE"))
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _baseSalary = CDec(If(IsDBNull(dr("BASE_SALARY")), 0D, dr("BASE_SALARY")))
        _value01 = CDec(If(IsDBNull(dr("VALUE01")), 0D, dr("VALUE01")))
        _value02 = CDec(If(IsDBNull(dr("VALUE02")), 0D, dr("VALUE02")))
        _value03 = CDec(If(IsDBNull(dr("VALUE03")), 0D, dr("VALUE03")))
        _value04 = CDec(If(IsDBNull(dr("VALUE04")), 0D, dr("VALUE04")))
        _value05 = CDec(If(IsDBNull(dr("VALUE05")), 0D, dr("VALUE05")))
        _value06 = CDec(If(IsDBNull(dr("VALUE06")), 0D, dr("VALUE06")))
        _value07 = CDec(If(IsDBNull(dr("VALUE07")), 0D, dr("VALUE07")))
        _value08 = CDec(If(IsDBNull(dr("VALUE08")), 0D, dr("VALUE08")))
        _value09 = CDec(If(IsDBNull(dr("VALUE09")), 0D, dr("VALUE09")))
        _value10 = CDec(If(IsDBNull(dr("VALUE10")), 0D, dr("VALUE10")))
        _value11 = CDec(If(IsDBNull(dr("VALUE11")), 0D, dr("VALUE11")))
        _value12 = CDec(If(IsDBNull(dr("VALUE12")), 0D, dr("VALUE12")))
        _value13 = CDec(If(IsDBNull(dr("VALUE13")), 0D, dr("VALUE13")))
        _value14 = CDec(If(IsDBNull(dr("VALUE14")), 0D, dr("VALUE14")))
        _value15 = CDec(If(IsDBNull(dr("VALUE15")), 0D, dr("VALUE15")))
        _value16 = CDec(If(IsDBNull(dr("VALUE16")), 0D, dr("VALUE16")))
        _value17 = CDec(If(IsDBNull(dr("VALUE17")), 0D, dr("VALUE17")))
        _value18 = CDec(If(IsDBNull(dr("VALUE18")), 0D, dr("VALUE18")))
        _value19 = CDec(If(IsDBNull(dr("VALUE19")), 0D, dr("VALUE19")))
        _value20 = CDec(If(IsDBNull(dr("VALUE20")), 0D, dr("VALUE20")))
        _value21 = CDec(If(IsDBNull(dr("VALUE21")), 0D, dr("VALUE21")))
        _value22 = CDec(If(IsDBNull(dr("VALUE22")), 0D, dr("VALUE22")))
        _value23 = CDec(If(IsDBNull(dr("VALUE23")), 0D, dr("VALUE23")))
        _value24 = CDec(If(IsDBNull(dr("VALUE24")), 0D, dr("VALUE24")))
        _value25 = CDec(If(IsDBNull(dr("VALUE25")), 0D, dr("VALUE25")))
        _value26 = CDec(If(IsDBNull(dr("VALUE26")), 0D, dr("VALUE26")))
        _value27 = CDec(If(IsDBNull(dr("VALUE27")), 0D, dr("VALUE27")))
        _value28 = CDec(If(IsDBNull(dr("VALUE28")), 0D, dr("VALUE28")))
        _value29 = CDec(If(IsDBNull(dr("VALUE29")), 0D, dr("VALUE29")))
        _value30 = CDec(If(IsDBNull(dr("VALUE30")), 0D, dr("VALUE30")))
        _convCode = dr.GetString("CONV_CODE").Trim
        _analY0 = dr.GetString("ANAL_Y0").Trim
        _analY1 = dr.GetString("ANAL_Y1").Trim
        _analY2 = dr.GetString("ANAL_Y2").Trim
        _analY3 = dr.GetString("ANAL_Y3").Trim
        _analY4 = dr.GetString("ANAL_Y4").Trim
        _analY5 = dr.GetString("ANAL_Y5").Trim
        _analY6 = dr.GetString("ANAL_Y6").Trim
        _analY7 = dr.GetString("ANAL_Y7").Trim
        _analY8 = dr.GetString("ANAL_Y8").Trim
        _analY9 = dr.GetString("ANAL_Y9").Trim
        _extDate1 = New SmartDate(dr.GetSmartDate("EXT_DATE1"))
        _extDate2 = New SmartDate(dr.GetSmartDate("EXT_DATE2"))
        _extDate3 = New SmartDate(dr.GetSmartDate("EXT_DATE3"))
        _extDate4 = New SmartDate(dr.GetSmartDate("EXT_DATE4"))
        _extDate5 = New SmartDate(dr.GetSmartDate("EXT_DATE5"))
        _extDesc1 = dr.GetString("EXT_DESC1").Trim
        _extDesc2 = dr.GetString("EXT_DESC2").Trim
        _extDesc3 = dr.GetString("EXT_DESC3").Trim
        _extDesc4 = dr.GetString("EXT_DESC4").Trim
        _extDesc5 = dr.GetString("EXT_DESC5").Trim
        _approvedBy = dr.GetString("APPROVED_BY").Trim
        _approvedDate = New SmartDate(dr.GetSmartDate("APPROVED_DATE"))
        _approvalNotes = dr.GetString("APPROVAL_NOTES").Trim
        _postedBy = dr.GetString("POSTED_BY").Trim
        _postedDate = New SmartDate(dr.GetSmartDate("POSTED_DATE"))
        _postingNotes = dr.GetString("POSTING_NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EPR_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@JRNAL_NO", _jrnalNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@JRNAL_LINE", _jrnalLine).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@TREFERENCE", _treference.Trim)
                cm.Parameters.AddWithValue("@PERIOD", _period)
                cm.Parameters.AddWithValue("@TRANS_DATE", _transDate.DBValueTime)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@BASE_SALARY", _baseSalary)
                cm.Parameters.AddWithValue("@VALUE01", _value01)
                cm.Parameters.AddWithValue("@VALUE02", _value02)
                cm.Parameters.AddWithValue("@VALUE03", _value03)
                cm.Parameters.AddWithValue("@VALUE04", _value04)
                cm.Parameters.AddWithValue("@VALUE05", _value05)
                cm.Parameters.AddWithValue("@VALUE06", _value06)
                cm.Parameters.AddWithValue("@VALUE07", _value07)
                cm.Parameters.AddWithValue("@VALUE08", _value08)
                cm.Parameters.AddWithValue("@VALUE09", _value09)
                cm.Parameters.AddWithValue("@VALUE10", _value10)
                cm.Parameters.AddWithValue("@VALUE11", _value11)
                cm.Parameters.AddWithValue("@VALUE12", _value12)
                cm.Parameters.AddWithValue("@VALUE13", _value13)
                cm.Parameters.AddWithValue("@VALUE14", _value14)
                cm.Parameters.AddWithValue("@VALUE15", _value15)
                cm.Parameters.AddWithValue("@VALUE16", _value16)
                cm.Parameters.AddWithValue("@VALUE17", _value17)
                cm.Parameters.AddWithValue("@VALUE18", _value18)
                cm.Parameters.AddWithValue("@VALUE19", _value19)
                cm.Parameters.AddWithValue("@VALUE20", _value20)
                cm.Parameters.AddWithValue("@VALUE21", _value21)
                cm.Parameters.AddWithValue("@VALUE22", _value22)
                cm.Parameters.AddWithValue("@VALUE23", _value23)
                cm.Parameters.AddWithValue("@VALUE24", _value24)
                cm.Parameters.AddWithValue("@VALUE25", _value25)
                cm.Parameters.AddWithValue("@VALUE26", _value26)
                cm.Parameters.AddWithValue("@VALUE27", _value27)
                cm.Parameters.AddWithValue("@VALUE28", _value28)
                cm.Parameters.AddWithValue("@VALUE29", _value29)
                cm.Parameters.AddWithValue("@VALUE30", _value30)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@ANAL_Y0", _analY0.Trim)
                cm.Parameters.AddWithValue("@ANAL_Y1", _analY1.Trim)
                cm.Parameters.AddWithValue("@ANAL_Y2", _analY2.Trim)
                cm.Parameters.AddWithValue("@ANAL_Y3", _analY3.Trim)
                cm.Parameters.AddWithValue("@ANAL_Y4", _analY4.Trim)
                cm.Parameters.AddWithValue("@ANAL_Y5", _analY5.Trim)
                cm.Parameters.AddWithValue("@ANAL_Y6", _analY6.Trim)
                cm.Parameters.AddWithValue("@ANAL_Y7", _analY7.Trim)
                cm.Parameters.AddWithValue("@ANAL_Y8", _analY8.Trim)
                cm.Parameters.AddWithValue("@ANAL_Y9", _analY9.Trim)
                cm.Parameters.AddWithValue("@EXT_DATE1", _extDate1.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE2", _extDate2.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE3", _extDate3.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE4", _extDate4.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE5", _extDate5.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DESC1", _extDesc1.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC2", _extDesc2.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC3", _extDesc3.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC4", _extDesc4.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC5", _extDesc5.Trim)
                cm.Parameters.AddWithValue("@APPROVED_BY", _approvedBy.Trim)
                cm.Parameters.AddWithValue("@APPROVED_DATE", _approvedDate.DBValueTime)
                cm.Parameters.AddWithValue("@APPROVAL_NOTES", _approvalNotes.Trim)
                cm.Parameters.AddWithValue("@POSTED_BY", _postedBy.Trim)
                cm.Parameters.AddWithValue("@POSTED_DATE", _postedDate.DBValueTime)
                cm.Parameters.AddWithValue("@POSTING_NOTES", _postingNotes.Trim)
                cm.ExecuteNonQuery()
                ' A new entry without numbers gets the next journal, or the next line of its journal.
                _jrnalNo = CInt(cm.Parameters("@JRNAL_NO").Value)
                _jrnalLine = CInt(cm.Parameters("@JRNAL_LINE").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_jrnalNo, _jrnalLine))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_EPR WHERE DTB=@DTB AND JRNAL_NO=@JRNAL_NO AND JRNAL_LINE=@JRNAL_LINE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@JRNAL_NO", criteria._jrnalNo)
                cm.Parameters.AddWithValue("@JRNAL_LINE", criteria._jrnalLine)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EPRInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEPR(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Dim parts As String() = SplitId(id)
        Return GetEPR(parts(0).ToInteger, parts(1).ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Create, Action._Amend, Action._Examine, Action._Delete, Action._Copy, "|", "Approve", "Reset", "|", Action._TransferIn, "|", Action._Document}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EPR"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EPRInfoList.GetEPRInfoList
    End Function

#End Region

End Class
End Namespace
