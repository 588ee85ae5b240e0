Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' The profile of a depreciation run, as the Calculate Depreciation dialog fills it: the date and
''' period of the journal, its description, the run's option, and the balance-sheet and P&L
''' depreciation accounts (BSAC, PLAC) for an asset that names none of its own. The dialog keeps
''' DepnOption, BSAC and PLAC in the entity's repository as "CDTemplate", where GetCDTemplate
''' reads them back; the date, period and description are entered again each run.
''' </summary>
<Serializable()> _
Public Class CD
    Inherits BusinessBase(Of CD)

    Friend Const TemplateKey As String = "CDTemplate"

    Private _transDate As String = String.Empty
    Private _depnPeriod As String = String.Empty
    Private _depnOption As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _bsac As String = String.Empty
    Private _plac As String = String.Empty

    Public Property TransDate() As String
        Get
            Return _transDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transDate.Equals(value) Then
                _transDate = value
                PropertyHasChanged("TransDate")
            End If
        End Set
    End Property

    Public Property DepnPeriod() As String
        Get
            Return _depnPeriod
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _depnPeriod.Equals(value) Then
                _depnPeriod = value
                PropertyHasChanged("DepnPeriod")
            End If
        End Set
    End Property

    Public Property DepnOption() As String
        Get
            Return _depnOption
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _depnOption.Equals(value) Then
                _depnOption = value
                PropertyHasChanged("DepnOption")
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

    Public Property BSAC() As String
        Get
            Return _bsac
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bsac.Equals(value) Then
                _bsac = value
                PropertyHasChanged("BSAC")
            End If
        End Set
    End Property

    Public Property PLAC() As String
        Get
            Return _plac
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _plac.Equals(value) Then
                _plac = value
                PropertyHasChanged("PLAC")
            End If
        End Set
    End Property


    Protected Overrides Function GetIdValue() As Object
        Return TemplateKey
    End Function

    ''' <summary>A run needs the journal's date and the period it depreciates.</summary>
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TransDate")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("TransDate", velvatixRegex.EntryDate))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "DepnPeriod")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("DepnPeriod", velvatixRegex.Period))
    End Sub

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>A new profile with the option and accounts of the last run kept as "CDTemplate"; rules checked.</summary>
    Public Shared Function GetCDTemplate() As CD
        Dim item As New CD
        Dim template As XElement = ReadTemplate(TemplateKey)
        If template IsNot Nothing Then
            item._depnOption = TemplateValue(template, "DepnOption")
            item._bsac = TemplateValue(template, "BSAC")
            item._plac = TemplateValue(template, "PLAC")
        End If
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>The template kept under key in the entity's repository (as the dialogs save it); Nothing when none is.</summary>
    Friend Shared Function ReadTemplate(ByVal key As String) As XElement
        Dim xml As String = New RFMSCRepository().LoadFromRepository(key)
        If String.IsNullOrEmpty(xml) Then Return Nothing
        Return XElement.Parse(xml)
    End Function

    Friend Shared Function TemplateValue(ByVal template As XElement, ByVal name As String) As String
        Dim element As XElement = template.Element(name)
        Return If(element Is Nothing, String.Empty, element.Value.Trim)
    End Function
End Class
End Namespace
