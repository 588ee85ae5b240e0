Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace SO

''' <summary>
''' A sales definition: what the orders of one transaction type take (analysis of headers (H)
''' and lines (D), extra fields' captions), how their values are calculated and where they go.
''' </summary>
<Serializable()> _
Public Class SD
    Inherits Csla.BusinessBase(Of SD)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String
    Private _transType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _accntPerLine As String = String.Empty
    Private _credDeb As String = String.Empty
    Private _dag As String = String.Empty
    Private _priceBaseDate As String = String.Empty
    Private _rejectMail As String = String.Empty
    Private _releaseMail As String = String.Empty
    Private _verifyMail As String = String.Empty
    Private _reportTemplate As String = String.Empty
    Private _cal01 As String = String.Empty
    Private _cal02 As String = String.Empty
    Private _cal03 As String = String.Empty
    Private _cal04 As String = String.Empty
    Private _cal05 As String = String.Empty
    Private _cal06 As String = String.Empty
    Private _cal07 As String = String.Empty
    Private _cal08 As String = String.Empty
    Private _cal09 As String = String.Empty
    Private _cal10 As String = String.Empty
    Private _cal11 As String = String.Empty
    Private _cal12 As String = String.Empty
    Private _cal13 As String = String.Empty
    Private _cal14 As String = String.Empty
    Private _cal15 As String = String.Empty
    Private _cal16 As String = String.Empty
    Private _cal17 As String = String.Empty
    Private _cal18 As String = String.Empty
    Private _cal19 As String = String.Empty
    Private _cal20 As String = String.Empty
    Private _cal01Override As String = String.Empty
    Private _cal02Override As String = String.Empty
    Private _cal03Override As String = String.Empty
    Private _cal04Override As String = String.Empty
    Private _cal05Override As String = String.Empty
    Private _cal06Override As String = String.Empty
    Private _cal07Override As String = String.Empty
    Private _cal08Override As String = String.Empty
    Private _cal09Override As String = String.Empty
    Private _cal10Override As String = String.Empty
    Private _cal11Override As String = String.Empty
    Private _cal12Override As String = String.Empty
    Private _cal13Override As String = String.Empty
    Private _cal14Override As String = String.Empty
    Private _cal15Override As String = String.Empty
    Private _cal16Override As String = String.Empty
    Private _cal17Override As String = String.Empty
    Private _cal18Override As String = String.Empty
    Private _cal19Override As String = String.Empty
    Private _cal20Override As String = String.Empty
    Private _exDate1Desc As String = String.Empty
    Private _exDate2Desc As String = String.Empty
    Private _exDate3Desc As String = String.Empty
    Private _exDate4Desc As String = String.Empty
    Private _exDate5Desc As String = String.Empty
    Private _exVal1Desc As String = String.Empty
    Private _exVal2Desc As String = String.Empty
    Private _exVal3Desc As String = String.Empty
    Private _exVal4Desc As String = String.Empty
    Private _exVal5Desc As String = String.Empty
    Private _exText1Desc As String = String.Empty
    Private _exText2Desc As String = String.Empty
    Private _exCustCode1Desc As String = String.Empty
    Private _exCustCode2Desc As String = String.Empty
    Private _cogsCode As String = String.Empty
    Private _enterDelDueDate As String = String.Empty
    Private _enterPmtDate As String = String.Empty
    Private _invInterface As String = String.Empty
    Private _manualNos As String = String.Empty
    Private _quotationExpiryDays As Integer
    Private _salesVolumeCode As Integer
    Private _seqCode As String = String.Empty
    Private _stkInterface As String = String.Empty
    Private _updateStock As String = String.Empty
    Private _dAnalM0 As String = String.Empty
    Private _dAnalM1 As String = String.Empty
    Private _dAnalM2 As String = String.Empty
    Private _dAnalM3 As String = String.Empty
    Private _dAnalM4 As String = String.Empty
    Private _dAnalM5 As String = String.Empty
    Private _dAnalM6 As String = String.Empty
    Private _dAnalM7 As String = String.Empty
    Private _dAnalM8 As String = String.Empty
    Private _dAnalM9 As String = String.Empty
    Private _hAnalM0 As String = String.Empty
    Private _hAnalM1 As String = String.Empty
    Private _hAnalM2 As String = String.Empty
    Private _hAnalM3 As String = String.Empty
    Private _hAnalM4 As String = String.Empty
    Private _hAnalM5 As String = String.Empty
    Private _hAnalM6 As String = String.Empty
    Private _hAnalM7 As String = String.Empty
    Private _hAnalM8 As String = String.Empty
    Private _hAnalM9 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property TransType() As String
        Get
            Return _transType
        End Get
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

    Public Property AccntPerLine() As String
        Get
            Return _accntPerLine
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntPerLine.Equals(value) Then
                _accntPerLine = value
                PropertyHasChanged("AccntPerLine")
            End If
        End Set
    End Property

    Public Property CredDeb() As String
        Get
            Return _credDeb
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _credDeb.Equals(value) Then
                _credDeb = value
                PropertyHasChanged("CredDeb")
            End If
        End Set
    End Property

    Public Property Dag() As String
        Get
            Return _dag
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dag.Equals(value) Then
                _dag = value
                PropertyHasChanged("Dag")
            End If
        End Set
    End Property

    Public Property PriceBaseDate() As String
        Get
            Return _priceBaseDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _priceBaseDate.Equals(value) Then
                _priceBaseDate = value
                PropertyHasChanged("PriceBaseDate")
            End If
        End Set
    End Property

    Public Property RejectMail() As String
        Get
            Return _rejectMail
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rejectMail.Equals(value) Then
                _rejectMail = value
                PropertyHasChanged("RejectMail")
            End If
        End Set
    End Property

    Public Property ReleaseMail() As String
        Get
            Return _releaseMail
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _releaseMail.Equals(value) Then
                _releaseMail = value
                PropertyHasChanged("ReleaseMail")
            End If
        End Set
    End Property

    Public Property VerifyMail() As String
        Get
            Return _verifyMail
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _verifyMail.Equals(value) Then
                _verifyMail = value
                PropertyHasChanged("VerifyMail")
            End If
        End Set
    End Property

    Public Property ReportTemplate() As String
        Get
            Return _reportTemplate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reportTemplate.Equals(value) Then
                _reportTemplate = value
                PropertyHasChanged("ReportTemplate")
            End If
        End Set
    End Property

    Public Property Cal01() As String
        Get
            Return _cal01
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal01.Equals(value) Then
                _cal01 = value
                PropertyHasChanged("Cal01")
            End If
        End Set
    End Property

    Public Property Cal02() As String
        Get
            Return _cal02
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal02.Equals(value) Then
                _cal02 = value
                PropertyHasChanged("Cal02")
            End If
        End Set
    End Property

    Public Property Cal03() As String
        Get
            Return _cal03
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal03.Equals(value) Then
                _cal03 = value
                PropertyHasChanged("Cal03")
            End If
        End Set
    End Property

    Public Property Cal04() As String
        Get
            Return _cal04
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal04.Equals(value) Then
                _cal04 = value
                PropertyHasChanged("Cal04")
            End If
        End Set
    End Property

    Public Property Cal05() As String
        Get
            Return _cal05
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal05.Equals(value) Then
                _cal05 = value
                PropertyHasChanged("Cal05")
            End If
        End Set
    End Property

    Public Property Cal06() As String
        Get
            Return _cal06
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal06.Equals(value) Then
                _cal06 = value
                PropertyHasChanged("Cal06")
            End If
        End Set
    End Property

    Public Property Cal07() As String
        Get
            Return _cal07
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal07.Equals(value) Then
                _cal07 = value
                PropertyHasChanged("Cal07")
            End If
        End Set
    End Property

    Public Property Cal08() As String
        Get
            Return _cal08
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal08.Equals(value) Then
                _cal08 = value
                PropertyHasChanged("Cal08")
            End If
        End Set
    End Property

    Public Property Cal09() As String
        Get
            Return _cal09
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal09.Equals(value) Then
                _cal09 = value
                PropertyHasChanged("Cal09")
            End If
        End Set
    End Property

    Public Property Cal10() As String
        Get
            Return _cal10
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal10.Equals(value) Then
                _cal10 = value
                PropertyHasChanged("Cal10")
            End If
        End Set
    End Property

    Public Property Cal11() As String
        Get
            Return _cal11
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal11.Equals(value) Then
                _cal11 = value
                PropertyHasChanged("Cal11")
            End If
        End Set
    End Property

    Public Property Cal12() As String
        Get
            Return _cal12
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal12.Equals(value) Then
                _cal12 = value
                PropertyHasChanged("Cal12")
            End If
        End Set
    End Property

    Public Property Cal13() As String
        Get
            Return _cal13
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal13.Equals(value) Then
                _cal13 = value
                PropertyHasChanged("Cal13")
            End If
        End Set
    End Property

    Public Property Cal14() As String
        Get
            Return _cal14
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal14.Equals(value) Then
                _cal14 = value
                PropertyHasChanged("Cal14")
            End If
        End Set
    End Property

    Public Property Cal15() As String
        Get
            Return _cal15
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal15.Equals(value) Then
                _cal15 = value
                PropertyHasChanged("Cal15")
            End If
        End Set
    End Property

    Public Property Cal16() As String
        Get
            Return _cal16
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal16.Equals(value) Then
                _cal16 = value
                PropertyHasChanged("Cal16")
            End If
        End Set
    End Property

    Public Property Cal17() As String
        Get
            Return _cal17
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal17.Equals(value) Then
                _cal17 = value
                PropertyHasChanged("Cal17")
            End If
        End Set
    End Property

    Public Property Cal18() As String
        Get
            Return _cal18
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal18.Equals(value) Then
                _cal18 = value
                PropertyHasChanged("Cal18")
            End If
        End Set
    End Property

    Public Property Cal19() As String
        Get
            Return _cal19
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal19.Equals(value) Then
                _cal19 = value
                PropertyHasChanged("Cal19")
            End If
        End Set
    End Property

    Public Property Cal20() As String
        Get
            Return _cal20
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal20.Equals(value) Then
                _cal20 = value
                PropertyHasChanged("Cal20")
            End If
        End Set
    End Property

    Public Property Cal01Override() As String
        Get
            Return _cal01Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal01Override.Equals(value) Then
                _cal01Override = value
                PropertyHasChanged("Cal01Override")
            End If
        End Set
    End Property

    Public Property Cal02Override() As String
        Get
            Return _cal02Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal02Override.Equals(value) Then
                _cal02Override = value
                PropertyHasChanged("Cal02Override")
            End If
        End Set
    End Property

    Public Property Cal03Override() As String
        Get
            Return _cal03Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal03Override.Equals(value) Then
                _cal03Override = value
                PropertyHasChanged("Cal03Override")
            End If
        End Set
    End Property

    Public Property Cal04Override() As String
        Get
            Return _cal04Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal04Override.Equals(value) Then
                _cal04Override = value
                PropertyHasChanged("Cal04Override")
            End If
        End Set
    End Property

    Public Property Cal05Override() As String
        Get
            Return _cal05Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal05Override.Equals(value) Then
                _cal05Override = value
                PropertyHasChanged("Cal05Override")
            End If
        End Set
    End Property

    Public Property Cal06Override() As String
        Get
            Return _cal06Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal06Override.Equals(value) Then
                _cal06Override = value
                PropertyHasChanged("Cal06Override")
            End If
        End Set
    End Property

    Public Property Cal07Override() As String
        Get
            Return _cal07Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal07Override.Equals(value) Then
                _cal07Override = value
                PropertyHasChanged("Cal07Override")
            End If
        End Set
    End Property

    Public Property Cal08Override() As String
        Get
            Return _cal08Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal08Override.Equals(value) Then
                _cal08Override = value
                PropertyHasChanged("Cal08Override")
            End If
        End Set
    End Property

    Public Property Cal09Override() As String
        Get
            Return _cal09Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal09Override.Equals(value) Then
                _cal09Override = value
                PropertyHasChanged("Cal09Override")
            End If
        End Set
    End Property

    Public Property Cal10Override() As String
        Get
            Return _cal10Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal10Override.Equals(value) Then
                _cal10Override = value
                PropertyHasChanged("Cal10Override")
            End If
        End Set
    End Property

    Public Property Cal11Override() As String
        Get
            Return _cal11Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal11Override.Equals(value) Then
                _cal11Override = value
                PropertyHasChanged("Cal11Override")
            End If
        End Set
    End Property

    Public Property Cal12Override() As String
        Get
            Return _cal12Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal12Override.Equals(value) Then
                _cal12Override = value
                PropertyHasChanged("Cal12Override")
            End If
        End Set
    End Property

    Public Property Cal13Override() As String
        Get
            Return _cal13Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal13Override.Equals(value) Then
                _cal13Override = value
                PropertyHasChanged("Cal13Override")
            End If
        End Set
    End Property

    Public Property Cal14Override() As String
        Get
            Return _cal14Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal14Override.Equals(value) Then
                _cal14Override = value
                PropertyHasChanged("Cal14Override")
            End If
        End Set
    End Property

    Public Property Cal15Override() As String
        Get
            Return _cal15Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal15Override.Equals(value) Then
                _cal15Override = value
                PropertyHasChanged("Cal15Override")
            End If
        End Set
    End Property

    Public Property Cal16Override() As String
        Get
            Return _cal16Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal16Override.Equals(value) Then
                _cal16Override = value
                PropertyHasChanged("Cal16Override")
            End If
        End Set
    End Property

    Public Property Cal17Override() As String
        Get
            Return _cal17Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal17Override.Equals(value) Then
                _cal17Override = value
                PropertyHasChanged("Cal17Override")
            End If
        End Set
    End Property

    Public Property Cal18Override() As String
        Get
            Return _cal18Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal18Override.Equals(value) Then
                _cal18Override = value
                PropertyHasChanged("Cal18Override")
            End If
        End Set
    End Property

    Public Property Cal19Override() As String
        Get
            Return _cal19Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal19Override.Equals(value) Then
                _cal19Override = value
                PropertyHasChanged("Cal19Override")
            End If
        End Set
    End Property

    Public Property Cal20Override() As String
        Get
            Return _cal20Override
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cal20Override.Equals(value) Then
                _cal20Override = value
                PropertyHasChanged("Cal20Override")
            End If
        End Set
    End Property

    Public Property ExDate1Desc() As String
        Get
            Return _exDate1Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exDate1Desc.Equals(value) Then
                _exDate1Desc = value
                PropertyHasChanged("ExDate1Desc")
            End If
        End Set
    End Property

    Public Property ExDate2Desc() As String
        Get
            Return _exDate2Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exDate2Desc.Equals(value) Then
                _exDate2Desc = value
                PropertyHasChanged("ExDate2Desc")
            End If
        End Set
    End Property

    Public Property ExDate3Desc() As String
        Get
            Return _exDate3Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exDate3Desc.Equals(value) Then
                _exDate3Desc = value
                PropertyHasChanged("ExDate3Desc")
            End If
        End Set
    End Property

    Public Property ExDate4Desc() As String
        Get
            Return _exDate4Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exDate4Desc.Equals(value) Then
                _exDate4Desc = value
                PropertyHasChanged("ExDate4Desc")
            End If
        End Set
    End Property

    Public Property ExDate5Desc() As String
        Get
            Return _exDate5Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exDate5Desc.Equals(value) Then
                _exDate5Desc = value
                PropertyHasChanged("ExDate5Desc")
            End If
        End Set
    End Property

    Public Property ExVal1Desc() As String
        Get
            Return _exVal1Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exVal1Desc.Equals(value) Then
                _exVal1Desc = value
                PropertyHasChanged("ExVal1Desc")
            End If
        End Set
    End Property

    Public Property ExVal2Desc() As String
        Get
            Return _exVal2Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exVal2Desc.Equals(value) Then
                _exVal2Desc = value
                PropertyHasChanged("ExVal2Desc")
            End If
        End Set
    End Property

    Public Property ExVal3Desc() As String
        Get
            Return _exVal3Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exVal3Desc.Equals(value) Then
                _exVal3Desc = value
                PropertyHasChanged("ExVal3Desc")
            End If
        End Set
    End Property

    Public Property ExVal4Desc() As String
        Get
            Return _exVal4Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exVal4Desc.Equals(value) Then
                _exVal4Desc = value
                PropertyHasChanged("ExVal4Desc")
            End If
        End Set
    End Property

    Public Property ExVal5Desc() As String
        Get
            Return _exVal5Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exVal5Desc.Equals(value) Then
                _exVal5Desc = value
                PropertyHasChanged("ExVal5Desc")
            End If
        End Set
    End Property

    Public Property ExText1Desc() As String
        Get
            Return _exText1Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exText1Desc.Equals(value) Then
                _exText1Desc = value
                PropertyHasChanged("ExText1Desc")
            End If
        End Set
    End Property

    Public Property ExText2Desc() As String
        Get
            Return _exText2Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exText2Desc.Equals(value) Then
                _exText2Desc = value
                PropertyHasChanged("ExText2Desc")
            End If
        End Set
    End Property

    Public Property ExCustCode1Desc() As String
        Get
            Return _exCustCode1Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exCustCode1Desc.Equals(value) Then
                _exCustCode1Desc = value
                PropertyHasChanged("ExCustCode1Desc")
            End If
        End Set
    End Property

    Public Property ExCustCode2Desc() As String
        Get
            Return _exCustCode2Desc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _exCustCode2Desc.Equals(value) Then
                _exCustCode2Desc = value
                PropertyHasChanged("ExCustCode2Desc")
            End If
        End Set
    End Property

    Public Property CogsCode() As String
        Get
            Return _cogsCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cogsCode.Equals(value) Then
                _cogsCode = value
                PropertyHasChanged("CogsCode")
            End If
        End Set
    End Property

    Public Property EnterDelDueDate() As String
        Get
            Return _enterDelDueDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _enterDelDueDate.Equals(value) Then
                _enterDelDueDate = value
                PropertyHasChanged("EnterDelDueDate")
            End If
        End Set
    End Property

    Public Property EnterPmtDate() As String
        Get
            Return _enterPmtDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _enterPmtDate.Equals(value) Then
                _enterPmtDate = value
                PropertyHasChanged("EnterPmtDate")
            End If
        End Set
    End Property

    Public Property InvInterface() As String
        Get
            Return _invInterface
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _invInterface.Equals(value) Then
                _invInterface = value
                PropertyHasChanged("InvInterface")
            End If
        End Set
    End Property

    Public Property ManualNos() As String
        Get
            Return _manualNos
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _manualNos.Equals(value) Then
                _manualNos = value
                PropertyHasChanged("ManualNos")
            End If
        End Set
    End Property

    Public Property QuotationExpiryDays() As Integer
        Get
            Return _quotationExpiryDays
        End Get
        Set(ByVal value As Integer)
            If _quotationExpiryDays <> value Then
                _quotationExpiryDays = value
                PropertyHasChanged("QuotationExpiryDays")
            End If
        End Set
    End Property

    Public Property SalesVolumeCode() As Integer
        Get
            Return _salesVolumeCode
        End Get
        Set(ByVal value As Integer)
            If _salesVolumeCode <> value Then
                _salesVolumeCode = value
                PropertyHasChanged("SalesVolumeCode")
            End If
        End Set
    End Property

    Public Property SeqCode() As String
        Get
            Return _seqCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _seqCode.Equals(value) Then
                _seqCode = value
                PropertyHasChanged("SeqCode")
            End If
        End Set
    End Property

    Public Property StkInterface() As String
        Get
            Return _stkInterface
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _stkInterface.Equals(value) Then
                _stkInterface = value
                PropertyHasChanged("StkInterface")
            End If
        End Set
    End Property

    Public Property UpdateStock() As String
        Get
            Return _updateStock
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _updateStock.Equals(value) Then
                _updateStock = value
                PropertyHasChanged("UpdateStock")
            End If
        End Set
    End Property

    Public Property DAnalM0() As Boolean
        Get
            Return _dAnalM0 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM0 = "Y") <> value Then
                _dAnalM0 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM0")
            End If
        End Set
    End Property

    Public Property DAnalM1() As Boolean
        Get
            Return _dAnalM1 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM1 = "Y") <> value Then
                _dAnalM1 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM1")
            End If
        End Set
    End Property

    Public Property DAnalM2() As Boolean
        Get
            Return _dAnalM2 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM2 = "Y") <> value Then
                _dAnalM2 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM2")
            End If
        End Set
    End Property

    Public Property DAnalM3() As Boolean
        Get
            Return _dAnalM3 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM3 = "Y") <> value Then
                _dAnalM3 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM3")
            End If
        End Set
    End Property

    Public Property DAnalM4() As Boolean
        Get
            Return _dAnalM4 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM4 = "Y") <> value Then
                _dAnalM4 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM4")
            End If
        End Set
    End Property

    Public Property DAnalM5() As Boolean
        Get
            Return _dAnalM5 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM5 = "Y") <> value Then
                _dAnalM5 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM5")
            End If
        End Set
    End Property

    Public Property DAnalM6() As Boolean
        Get
            Return _dAnalM6 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM6 = "Y") <> value Then
                _dAnalM6 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM6")
            End If
        End Set
    End Property

    Public Property DAnalM7() As Boolean
        Get
            Return _dAnalM7 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM7 = "Y") <> value Then
                _dAnalM7 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM7")
            End If
        End Set
    End Property

    Public Property DAnalM8() As Boolean
        Get
            Return _dAnalM8 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM8 = "Y") <> value Then
                _dAnalM8 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM8")
            End If
        End Set
    End Property

    Public Property DAnalM9() As Boolean
        Get
            Return _dAnalM9 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dAnalM9 = "Y") <> value Then
                _dAnalM9 = If(value, "Y", String.Empty)
                PropertyHasChanged("DAnalM9")
            End If
        End Set
    End Property

    Public Property HAnalM0() As Boolean
        Get
            Return _hAnalM0 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM0 = "Y") <> value Then
                _hAnalM0 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM0")
            End If
        End Set
    End Property

    Public Property HAnalM1() As Boolean
        Get
            Return _hAnalM1 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM1 = "Y") <> value Then
                _hAnalM1 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM1")
            End If
        End Set
    End Property

    Public Property HAnalM2() As Boolean
        Get
            Return _hAnalM2 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM2 = "Y") <> value Then
                _hAnalM2 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM2")
            End If
        End Set
    End Property

    Public Property HAnalM3() As Boolean
        Get
            Return _hAnalM3 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM3 = "Y") <> value Then
                _hAnalM3 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM3")
            End If
        End Set
    End Property

    Public Property HAnalM4() As Boolean
        Get
            Return _hAnalM4 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM4 = "Y") <> value Then
                _hAnalM4 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM4")
            End If
        End Set
    End Property

    Public Property HAnalM5() As Boolean
        Get
            Return _hAnalM5 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM5 = "Y") <> value Then
                _hAnalM5 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM5")
            End If
        End Set
    End Property

    Public Property HAnalM6() As Boolean
        Get
            Return _hAnalM6 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM6 = "Y") <> value Then
                _hAnalM6 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM6")
            End If
        End Set
    End Property

    Public Property HAnalM7() As Boolean
        Get
            Return _hAnalM7 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM7 = "Y") <> value Then
                _hAnalM7 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM7")
            End If
        End Set
    End Property

    Public Property HAnalM8() As Boolean
        Get
            Return _hAnalM8 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM8 = "Y") <> value Then
                _hAnalM8 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM8")
            End If
        End Set
    End Property

    Public Property HAnalM9() As Boolean
        Get
            Return _hAnalM9 = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_hAnalM9 = "Y") <> value Then
                _hAnalM9 = If(value, "Y", String.Empty)
                PropertyHasChanged("HAnalM9")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _transType
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TransType")
    End Sub
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankSD() As SD
        Dim item As New SD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewSD(ByVal transType As String) As SD
        If Exists(transType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), transType)
        End If
        Return DataPortal.Create(Of SD)(New Criteria(transType))
    End Function

    Public Shared Function GetSD(ByVal transType As String) As SD
        Return DataPortal.Fetch(Of SD)(New Criteria(transType))
    End Function

    Public Shared Sub DeleteSD(ByVal transType As String)
        DataPortal.Delete(New Criteria(transType))
        SDInfoList.InvalidateCache()
    End Sub

    Public Overloads Overrides Function Save() As SD
        Save = MyBase.Save()
        SDInfoList.InvalidateCache()
    End Function

    Public Function CloneSD(ByVal transType As String) As SD
        If Exists(transType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), transType)
        End If
        CloneSD = MyBase.Clone
        CloneSD._transType = transType
        CloneSD.MarkNew()
        CloneSD.ValidationRules.CheckRules()
    End Function

    ''' <summary>The transfer-in dialog's calls, which name a record by its key.</summary>
    Public Shared Function NewBO(ByVal ID As String) As SD
        Return NewSD(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As SD
        Return GetSD(ID)
    End Function

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "SD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return SDInfoList.GetSDInfoList()
    End Function

    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetSD(id)
    End Function

    Private Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneSD(newId)
    End Function
#End Region

    Public Shared Function Exists(ByVal transType As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_SD WHERE DTB=@DTB AND TRANS_TYPE=@TRANS_TYPE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, transType)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public TransType As String
        Public Sub New(ByVal transType As String)
            Me.TransType = If(transType, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal transType As String)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@TRANS_TYPE", transType)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _transType = criteria.TransType
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_SD WHERE DTB=@DTB AND TRANS_TYPE=@TRANS_TYPE"
                AddKeyParameters(cm, _DTB, criteria.TransType)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not found"), criteria.TransType)
                    End If
                    _transType = dr.GetString("TRANS_TYPE").Trim
                    _descriptn = dr.GetString("DESCRIPTN").Trim
                    _accntPerLine = dr.GetString("ACCNT_PER_LINE").Trim
                    _credDeb = dr.GetString("CRED_DEB").Trim
                    _dag = dr.GetString("DAG").Trim
                    _priceBaseDate = dr.GetString("PRICE_BASE_DATE").Trim
                    _rejectMail = dr.GetString("REJECT_MAIL").Trim
                    _releaseMail = dr.GetString("RELEASE_MAIL").Trim
                    _verifyMail = dr.GetString("VERIFY_MAIL").Trim
                    _reportTemplate = dr.GetString("REPORT_TEMPLATE").Trim
                    _cal01 = dr.GetString("CAL01").Trim
                    _cal02 = dr.GetString("CAL02").Trim
                    _cal03 = dr.GetString("CAL03").Trim
                    _cal04 = dr.GetString("CAL04").Trim
                    _cal05 = dr.GetString("CAL05").Trim
                    _cal06 = dr.GetString("CAL06").Trim
                    _cal07 = dr.GetString("CAL07").Trim
                    _cal08 = dr.GetString("CAL08").Trim
                    _cal09 = dr.GetString("CAL09").Trim
                    _cal10 = dr.GetString("CAL10").Trim
                    _cal11 = dr.GetString("CAL11").Trim
                    _cal12 = dr.GetString("CAL12").Trim
                    _cal13 = dr.GetString("CAL13").Trim
                    _cal14 = dr.GetString("CAL14").Trim
                    _cal15 = dr.GetString("CAL15").Trim
                    _cal16 = dr.GetString("CAL16").Trim
                    _cal17 = dr.GetString("CAL17").Trim
                    _cal18 = dr.GetString("CAL18").Trim
                    _cal19 = dr.GetString("CAL19").Trim
                    _cal20 = dr.GetString("CAL20").Trim
                    _cal01Override = dr.GetString("CAL01_OVERRIDE").Trim
                    _cal02Override = dr.GetString("CAL02_OVERRIDE").Trim
                    _cal03Override = dr.GetString("CAL03_OVERRIDE").Trim
                    _cal04Override = dr.GetString("CAL04_OVERRIDE").Trim
                    _cal05Override = dr.GetString("CAL05_OVERRIDE").Trim
                    _cal06Override = dr.GetString("CAL06_OVERRIDE").Trim
                    _cal07Override = dr.GetString("CAL07_OVERRIDE").Trim
                    _cal08Override = dr.GetString("CAL08_OVERRIDE").Trim
                    _cal09Override = dr.GetString("CAL09_OVERRIDE").Trim
                    _cal10Override = dr.GetString("CAL10_OVERRIDE").Trim
                    _cal11Override = dr.GetString("CAL11_OVERRIDE").Trim
                    _cal12Override = dr.GetString("CAL12_OVERRIDE").Trim
                    _cal13Override = dr.GetString("CAL13_OVERRIDE").Trim
                    _cal14Override = dr.GetString("CAL14_OVERRIDE").Trim
                    _cal15Override = dr.GetString("CAL15_OVERRIDE").Trim
                    _cal16Override = dr.GetString("CAL16_OVERRIDE").Trim
                    _cal17Override = dr.GetString("CAL17_OVERRIDE").Trim
                    _cal18Override = dr.GetString("CAL18_OVERRIDE").Trim
                    _cal19Override = dr.GetString("CAL19_OVERRIDE").Trim
                    _cal20Override = dr.GetString("CAL20_OVERRIDE").Trim
                    _exDate1Desc = dr.GetString("EX_DATE1_DESC").Trim
                    _exDate2Desc = dr.GetString("EX_DATE2_DESC").Trim
                    _exDate3Desc = dr.GetString("EX_DATE3_DESC").Trim
                    _exDate4Desc = dr.GetString("EX_DATE4_DESC").Trim
                    _exDate5Desc = dr.GetString("EX_DATE5_DESC").Trim
                    _exVal1Desc = dr.GetString("EX_VAL1_DESC").Trim
                    _exVal2Desc = dr.GetString("EX_VAL2_DESC").Trim
                    _exVal3Desc = dr.GetString("EX_VAL3_DESC").Trim
                    _exVal4Desc = dr.GetString("EX_VAL4_DESC").Trim
                    _exVal5Desc = dr.GetString("EX_VAL5_DESC").Trim
                    _exText1Desc = dr.GetString("EX_TEXT1_DESC").Trim
                    _exText2Desc = dr.GetString("EX_TEXT2_DESC").Trim
                    _exCustCode1Desc = dr.GetString("EX_CUST_CODE1_DESC").Trim
                    _exCustCode2Desc = dr.GetString("EX_CUST_CODE2_DESC").Trim
                    _cogsCode = dr.GetString("COGS_CODE").Trim
                    _enterDelDueDate = dr.GetString("ENTER_DEL_DUE_DATE").Trim
                    _enterPmtDate = dr.GetString("ENTER_PMT_DATE").Trim
                    _invInterface = dr.GetString("INV_INTERFACE").Trim
                    _manualNos = dr.GetString("MANUAL_NOS").Trim
                    _quotationExpiryDays = dr.GetInt32("QUOTATION_EXPIRY_DAYS")
                    _salesVolumeCode = dr.GetInt32("SALES_VOLUME_CODE")
                    _seqCode = dr.GetString("SEQ_CODE").Trim
                    _stkInterface = dr.GetString("STK_INTERFACE").Trim
                    _updateStock = dr.GetString("UPDATE_STOCK").Trim
                    _dAnalM0 = dr.GetString("DANAL_M0").Trim
                    _dAnalM1 = dr.GetString("DANAL_M1").Trim
                    _dAnalM2 = dr.GetString("DANAL_M2").Trim
                    _dAnalM3 = dr.GetString("DANAL_M3").Trim
                    _dAnalM4 = dr.GetString("DANAL_M4").Trim
                    _dAnalM5 = dr.GetString("DANAL_M5").Trim
                    _dAnalM6 = dr.GetString("DANAL_M6").Trim
                    _dAnalM7 = dr.GetString("DANAL_M7").Trim
                    _dAnalM8 = dr.GetString("DANAL_M8").Trim
                    _dAnalM9 = dr.GetString("DANAL_M9").Trim
                    _hAnalM0 = dr.GetString("HANAL_M0").Trim
                    _hAnalM1 = dr.GetString("HANAL_M1").Trim
                    _hAnalM2 = dr.GetString("HANAL_M2").Trim
                    _hAnalM3 = dr.GetString("HANAL_M3").Trim
                    _hAnalM4 = dr.GetString("HANAL_M4").Trim
                    _hAnalM5 = dr.GetString("HANAL_M5").Trim
                    _hAnalM6 = dr.GetString("HANAL_M6").Trim
                    _hAnalM7 = dr.GetString("HANAL_M7").Trim
                    _hAnalM8 = dr.GetString("HANAL_M8").Trim
                    _hAnalM9 = dr.GetString("HANAL_M9").Trim
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_SD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@TRANS_TYPE", _transType.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@ACCNT_PER_LINE", _accntPerLine.Trim)
                cm.Parameters.AddWithValue("@CRED_DEB", _credDeb.Trim)
                cm.Parameters.AddWithValue("@DAG", _dag.Trim)
                cm.Parameters.AddWithValue("@PRICE_BASE_DATE", _priceBaseDate.Trim)
                cm.Parameters.AddWithValue("@REJECT_MAIL", _rejectMail.Trim)
                cm.Parameters.AddWithValue("@RELEASE_MAIL", _releaseMail.Trim)
                cm.Parameters.AddWithValue("@VERIFY_MAIL", _verifyMail.Trim)
                cm.Parameters.AddWithValue("@REPORT_TEMPLATE", _reportTemplate.Trim)
                cm.Parameters.AddWithValue("@CAL01", _cal01.Trim)
                cm.Parameters.AddWithValue("@CAL02", _cal02.Trim)
                cm.Parameters.AddWithValue("@CAL03", _cal03.Trim)
                cm.Parameters.AddWithValue("@CAL04", _cal04.Trim)
                cm.Parameters.AddWithValue("@CAL05", _cal05.Trim)
                cm.Parameters.AddWithValue("@CAL06", _cal06.Trim)
                cm.Parameters.AddWithValue("@CAL07", _cal07.Trim)
                cm.Parameters.AddWithValue("@CAL08", _cal08.Trim)
                cm.Parameters.AddWithValue("@CAL09", _cal09.Trim)
                cm.Parameters.AddWithValue("@CAL10", _cal10.Trim)
                cm.Parameters.AddWithValue("@CAL11", _cal11.Trim)
                cm.Parameters.AddWithValue("@CAL12", _cal12.Trim)
                cm.Parameters.AddWithValue("@CAL13", _cal13.Trim)
                cm.Parameters.AddWithValue("@CAL14", _cal14.Trim)
                cm.Parameters.AddWithValue("@CAL15", _cal15.Trim)
                cm.Parameters.AddWithValue("@CAL16", _cal16.Trim)
                cm.Parameters.AddWithValue("@CAL17", _cal17.Trim)
                cm.Parameters.AddWithValue("@CAL18", _cal18.Trim)
                cm.Parameters.AddWithValue("@CAL19", _cal19.Trim)
                cm.Parameters.AddWithValue("@CAL20", _cal20.Trim)
                cm.Parameters.AddWithValue("@CAL01_OVERRIDE", _cal01Override.Trim)
                cm.Parameters.AddWithValue("@CAL02_OVERRIDE", _cal02Override.Trim)
                cm.Parameters.AddWithValue("@CAL03_OVERRIDE", _cal03Override.Trim)
                cm.Parameters.AddWithValue("@CAL04_OVERRIDE", _cal04Override.Trim)
                cm.Parameters.AddWithValue("@CAL05_OVERRIDE", _cal05Override.Trim)
                cm.Parameters.AddWithValue("@CAL06_OVERRIDE", _cal06Override.Trim)
                cm.Parameters.AddWithValue("@CAL07_OVERRIDE", _cal07Override.Trim)
                cm.Parameters.AddWithValue("@CAL08_OVERRIDE", _cal08Override.Trim)
                cm.Parameters.AddWithValue("@CAL09_OVERRIDE", _cal09Override.Trim)
                cm.Parameters.AddWithValue("@CAL10_OVERRIDE", _cal10Override.Trim)
                cm.Parameters.AddWithValue("@CAL11_OVERRIDE", _cal11Override.Trim)
                cm.Parameters.AddWithValue("@CAL12_OVERRIDE", _cal12Override.Trim)
                cm.Parameters.AddWithValue("@CAL13_OVERRIDE", _cal13Override.Trim)
                cm.Parameters.AddWithValue("@CAL14_OVERRIDE", _cal14Override.Trim)
                cm.Parameters.AddWithValue("@CAL15_OVERRIDE", _cal15Override.Trim)
                cm.Parameters.AddWithValue("@CAL16_OVERRIDE", _cal16Override.Trim)
                cm.Parameters.AddWithValue("@CAL17_OVERRIDE", _cal17Override.Trim)
                cm.Parameters.AddWithValue("@CAL18_OVERRIDE", _cal18Override.Trim)
                cm.Parameters.AddWithValue("@CAL19_OVERRIDE", _cal19Override.Trim)
                cm.Parameters.AddWithValue("@CAL20_OVERRIDE", _cal20Override.Trim)
                cm.Parameters.AddWithValue("@EX_DATE1_DESC", _exDate1Desc.Trim)
                cm.Parameters.AddWithValue("@EX_DATE2_DESC", _exDate2Desc.Trim)
                cm.Parameters.AddWithValue("@EX_DATE3_DESC", _exDate3Desc.Trim)
                cm.Parameters.AddWithValue("@EX_DATE4_DESC", _exDate4Desc.Trim)
                cm.Parameters.AddWithValue("@EX_DATE5_DESC", _exDate5Desc.Trim)
                cm.Parameters.AddWithValue("@EX_VAL1_DESC", _exVal1Desc.Trim)
                cm.Parameters.AddWithValue("@EX_VAL2_DESC", _exVal2Desc.Trim)
                cm.Parameters.AddWithValue("@EX_VAL3_DESC", _exVal3Desc.Trim)
                cm.Parameters.AddWithValue("@EX_VAL4_DESC", _exVal4Desc.Trim)
                cm.Parameters.AddWithValue("@EX_VAL5_DESC", _exVal5Desc.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT1_DESC", _exText1Desc.Trim)
                cm.Parameters.AddWithValue("@EX_TEXT2_DESC", _exText2Desc.Trim)
                cm.Parameters.AddWithValue("@EX_CUST_CODE1_DESC", _exCustCode1Desc.Trim)
                cm.Parameters.AddWithValue("@EX_CUST_CODE2_DESC", _exCustCode2Desc.Trim)
                cm.Parameters.AddWithValue("@COGS_CODE", _cogsCode.Trim)
                cm.Parameters.AddWithValue("@ENTER_DEL_DUE_DATE", _enterDelDueDate.Trim)
                cm.Parameters.AddWithValue("@ENTER_PMT_DATE", _enterPmtDate.Trim)
                cm.Parameters.AddWithValue("@INV_INTERFACE", _invInterface.Trim)
                cm.Parameters.AddWithValue("@MANUAL_NOS", _manualNos.Trim)
                cm.Parameters.AddWithValue("@QUOTATION_EXPIRY_DAYS", _quotationExpiryDays)
                cm.Parameters.AddWithValue("@SALES_VOLUME_CODE", _salesVolumeCode)
                cm.Parameters.AddWithValue("@SEQ_CODE", _seqCode.Trim)
                cm.Parameters.AddWithValue("@STK_INTERFACE", _stkInterface.Trim)
                cm.Parameters.AddWithValue("@UPDATE_STOCK", _updateStock.Trim)
                cm.Parameters.AddWithValue("@DANAL_M0", _dAnalM0)
                cm.Parameters.AddWithValue("@DANAL_M1", _dAnalM1)
                cm.Parameters.AddWithValue("@DANAL_M2", _dAnalM2)
                cm.Parameters.AddWithValue("@DANAL_M3", _dAnalM3)
                cm.Parameters.AddWithValue("@DANAL_M4", _dAnalM4)
                cm.Parameters.AddWithValue("@DANAL_M5", _dAnalM5)
                cm.Parameters.AddWithValue("@DANAL_M6", _dAnalM6)
                cm.Parameters.AddWithValue("@DANAL_M7", _dAnalM7)
                cm.Parameters.AddWithValue("@DANAL_M8", _dAnalM8)
                cm.Parameters.AddWithValue("@DANAL_M9", _dAnalM9)
                cm.Parameters.AddWithValue("@HANAL_M0", _hAnalM0)
                cm.Parameters.AddWithValue("@HANAL_M1", _hAnalM1)
                cm.Parameters.AddWithValue("@HANAL_M2", _hAnalM2)
                cm.Parameters.AddWithValue("@HANAL_M3", _hAnalM3)
                cm.Parameters.AddWithValue("@HANAL_M4", _hAnalM4)
                cm.Parameters.AddWithValue("@HANAL_M5", _hAnalM5)
                cm.Parameters.AddWithValue("@HANAL_M6", _hAnalM6)
                cm.Parameters.AddWithValue("@HANAL_M7", _hAnalM7)
                cm.Parameters.AddWithValue("@HANAL_M8", _hAnalM8)
                cm.Parameters.AddWithValue("@HANAL_M9", _hAnalM9)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_transType))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_SD WHERE DTB=@DTB AND TRANS_TYPE=@TRANS_TYPE"
                AddKeyParameters(cm, _DTB, criteria.TransType)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
