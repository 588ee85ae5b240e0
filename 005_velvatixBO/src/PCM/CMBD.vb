Imports Csla
Imports velvatix.Helper

Namespace PCM

''' <summary>
''' The project-cost business definition: for each figure of a WBS item (budget, commitment, EFC,
''' forecast, paid, payment, VOWD) the query that gives it and the column it is summed by; the query
''' parameter that takes the item's code (Parameter); the level of budget items and the order reference.
''' </summary>
<Serializable()> _
Public Class CMBD
    Inherits BusinessBase(Of CMBD)
    Implements IGenPartObject

#Region " Business Properties "

    Private _budgetQD As String = String.Empty
    Private _budgetSum As String = String.Empty
    Private _commitmentQD As String = String.Empty
    Private _commitmentSum As String = String.Empty
    Private _efcQD As String = String.Empty
    Private _efcSum As String = String.Empty
    Private _forecastQD As String = String.Empty
    Private _forecastSum As String = String.Empty
    Private _paidQD As String = String.Empty
    Private _paidSum As String = String.Empty
    Private _paymentQD As String = String.Empty
    Private _paymentSum As String = String.Empty
    Private _vowdQD As String = String.Empty
    Private _vowdSum As String = String.Empty
    Private _parameter As String = String.Empty
    Private _bILevel As String = String.Empty
    Private _orderRef As String = String.Empty

    Public Property BudgetQD() As String
        Get
            Return _budgetQD
        End Get
        Set(ByVal value As String)
            CanWriteProperty("BudgetQD", True)
            If value Is Nothing Then value = String.Empty
            If Not _budgetQD.Equals(value) Then
                _budgetQD = value
                PropertyHasChanged("BudgetQD")
            End If
        End Set
    End Property

    Public Property BudgetSum() As String
        Get
            Return _budgetSum
        End Get
        Set(ByVal value As String)
            CanWriteProperty("BudgetSum", True)
            If value Is Nothing Then value = String.Empty
            If Not _budgetSum.Equals(value) Then
                _budgetSum = value
                PropertyHasChanged("BudgetSum")
            End If
        End Set
    End Property

    Public Property CommitmentQD() As String
        Get
            Return _commitmentQD
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CommitmentQD", True)
            If value Is Nothing Then value = String.Empty
            If Not _commitmentQD.Equals(value) Then
                _commitmentQD = value
                PropertyHasChanged("CommitmentQD")
            End If
        End Set
    End Property

    Public Property CommitmentSum() As String
        Get
            Return _commitmentSum
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CommitmentSum", True)
            If value Is Nothing Then value = String.Empty
            If Not _commitmentSum.Equals(value) Then
                _commitmentSum = value
                PropertyHasChanged("CommitmentSum")
            End If
        End Set
    End Property

    Public Property EfcQD() As String
        Get
            Return _efcQD
        End Get
        Set(ByVal value As String)
            CanWriteProperty("EfcQD", True)
            If value Is Nothing Then value = String.Empty
            If Not _efcQD.Equals(value) Then
                _efcQD = value
                PropertyHasChanged("EfcQD")
            End If
        End Set
    End Property

    Public Property EfcSum() As String
        Get
            Return _efcSum
        End Get
        Set(ByVal value As String)
            CanWriteProperty("EfcSum", True)
            If value Is Nothing Then value = String.Empty
            If Not _efcSum.Equals(value) Then
                _efcSum = value
                PropertyHasChanged("EfcSum")
            End If
        End Set
    End Property

    Public Property ForecastQD() As String
        Get
            Return _forecastQD
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ForecastQD", True)
            If value Is Nothing Then value = String.Empty
            If Not _forecastQD.Equals(value) Then
                _forecastQD = value
                PropertyHasChanged("ForecastQD")
            End If
        End Set
    End Property

    Public Property ForecastSum() As String
        Get
            Return _forecastSum
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ForecastSum", True)
            If value Is Nothing Then value = String.Empty
            If Not _forecastSum.Equals(value) Then
                _forecastSum = value
                PropertyHasChanged("ForecastSum")
            End If
        End Set
    End Property

    Public Property PaidQD() As String
        Get
            Return _paidQD
        End Get
        Set(ByVal value As String)
            CanWriteProperty("PaidQD", True)
            If value Is Nothing Then value = String.Empty
            If Not _paidQD.Equals(value) Then
                _paidQD = value
                PropertyHasChanged("PaidQD")
            End If
        End Set
    End Property

    Public Property PaidSum() As String
        Get
            Return _paidSum
        End Get
        Set(ByVal value As String)
            CanWriteProperty("PaidSum", True)
            If value Is Nothing Then value = String.Empty
            If Not _paidSum.Equals(value) Then
                _paidSum = value
                PropertyHasChanged("PaidSum")
            End If
        End Set
    End Property

    Public Property PaymentQD() As String
        Get
            Return _paymentQD
        End Get
        Set(ByVal value As String)
            CanWriteProperty("PaymentQD", True)
            If value Is Nothing Then value = String.Empty
            If Not _paymentQD.Equals(value) Then
                _paymentQD = value
                PropertyHasChanged("PaymentQD")
            End If
        End Set
    End Property

    Public Property PaymentSum() As String
        Get
            Return _paymentSum
        End Get
        Set(ByVal value As String)
            CanWriteProperty("PaymentSum", True)
            If value Is Nothing Then value = String.Empty
            If Not _paymentSum.Equals(value) Then
                _paymentSum = value
                PropertyHasChanged("PaymentSum")
            End If
        End Set
    End Property

    Public Property VowdQD() As String
        Get
            Return _vowdQD
        End Get
        Set(ByVal value As String)
            CanWriteProperty("VowdQD", True)
            If value Is Nothing Then value = String.Empty
            If Not _vowdQD.Equals(value) Then
                _vowdQD = value
                PropertyHasChanged("VowdQD")
            End If
        End Set
    End Property

    Public Property VowdSum() As String
        Get
            Return _vowdSum
        End Get
        Set(ByVal value As String)
            CanWriteProperty("VowdSum", True)
            If value Is Nothing Then value = String.Empty
            If Not _vowdSum.Equals(value) Then
                _vowdSum = value
                PropertyHasChanged("VowdSum")
            End If
        End Set
    End Property

    Public Property Parameter() As String
        Get
            Return _parameter
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Parameter", True)
            If value Is Nothing Then value = String.Empty
            If Not _parameter.Equals(value) Then
                _parameter = value
                PropertyHasChanged("Parameter")
            End If
        End Set
    End Property

    Public Property BILevel() As String
        Get
            Return _bILevel
        End Get
        Set(ByVal value As String)
            CanWriteProperty("BILevel", True)
            If value Is Nothing Then value = String.Empty
            If Not _bILevel.Equals(value) Then
                _bILevel = value
                PropertyHasChanged("BILevel")
            End If
        End Set
    End Property

    Public Property OrderRef() As String
        Get
            Return _orderRef
        End Get
        Set(ByVal value As String)
            CanWriteProperty("OrderRef", True)
            If value Is Nothing Then value = String.Empty
            If Not _orderRef.Equals(value) Then
                _orderRef = value
                PropertyHasChanged("OrderRef")
            End If
        End Set
    End Property

#End Region

#Region " IGenPartObject "
    ''' <summary>One record of the entity: it is amended, not created, copied or deleted.</summary>
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return New String() {"Amend"}
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "CMBD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return Nothing
    End Function

    ''' <summary>The entity has one business definition: any id gives it.</summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetCMBD()
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return GetCMBD()
    End Function
#End Region

    Protected Overrides Function GetIdValue() As Object
        Return "CMBD"
    End Function

    Private Sub New()
    End Sub

    ''' <summary>Whether the entity has stored its CMBD.</summary>
    Public Shared Function Exists() As Boolean
        Return PCMSettings.Exists("CMBD")
    End Function

    ''' <summary>New, empty CMBD of the entity (they replace any stored ones when saved).</summary>
    Public Shared Function NewCMBD() As CMBD
        Return DataPortal.Create(Of CMBD)(New Criteria)
    End Function

    ''' <summary>The stored CMBD of the entity, or new empty ones.</summary>
    Public Shared Function GetCMBD() As CMBD
        Return DataPortal.Fetch(Of CMBD)(New Criteria)
    End Function

    <Serializable()> _
    Private Class Criteria
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        If PCMSettings.Load(Me, "CMBD") Then MarkOld()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        PCMSettings.Store(Me, "CMBD")
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

End Class

End Namespace
