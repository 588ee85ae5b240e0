Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of EVTInfoList: one of the employee event types.
''' </summary>
<Serializable()> _
Public Class EVTInfo
    Inherits ReadOnlyBase(Of EVTInfo)
    Implements IComparable

    Friend _eventType As String = String.Empty
    Friend _descriptn As String = String.Empty
    Friend _accountPerLine As String = String.Empty
    Friend _assetEntry As String = String.Empty
    Friend _documentEntry As String = String.Empty
    Friend _wrkLocationEntry As String = String.Empty
    Friend _evAnalysis0 As String = String.Empty
    Friend _evAnalysis1 As String = String.Empty
    Friend _evAnalysis2 As String = String.Empty
    Friend _evAnalysis3 As String = String.Empty
    Friend _evAnalysis4 As String = String.Empty
    Friend _evAnalysis5 As String = String.Empty
    Friend _evAnalysis6 As String = String.Empty
    Friend _evAnalysis7 As String = String.Empty
    Friend _evAnalysis8 As String = String.Empty
    Friend _evAnalysis9 As String = String.Empty
    Friend _nameEvValue0 As String = String.Empty
    Friend _nameEvValue1 As String = String.Empty
    Friend _nameEvValue2 As String = String.Empty
    Friend _nameEvValue3 As String = String.Empty
    Friend _nameEvValue4 As String = String.Empty
    Friend _nameEvValue5 As String = String.Empty
    Friend _nameEvValue6 As String = String.Empty
    Friend _nameEvValue7 As String = String.Empty
    Friend _nameEvValue8 As String = String.Empty
    Friend _nameEvValue9 As String = String.Empty
    Friend _nameEvDate1 As String = String.Empty
    Friend _nameEvDate2 As String = String.Empty
    Friend _nameEvDate3 As String = String.Empty
    Friend _nameEvDate4 As String = String.Empty
    Friend _nameEvDate5 As String = String.Empty
    Friend _nameEvDesc1 As String = String.Empty
    Friend _nameEvDesc2 As String = String.Empty
    Friend _nameEvDesc3 As String = String.Empty
    Friend _nameEvDesc4 As String = String.Empty
    Friend _nameEvDesc5 As String = String.Empty
    Friend _suspend As String = String.Empty

    Public ReadOnly Property EventType() As String
        Get
            Return _eventType
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property AccountPerLine() As Boolean
        Get
            Return _accountPerLine = "Y"
        End Get
    End Property

    Public ReadOnly Property AssetEntry() As Boolean
        Get
            Return _assetEntry = "Y"
        End Get
    End Property

    Public ReadOnly Property DocumentEntry() As Boolean
        Get
            Return _documentEntry = "Y"
        End Get
    End Property

    Public ReadOnly Property WrkLocationEntry() As Boolean
        Get
            Return _wrkLocationEntry = "Y"
        End Get
    End Property

    Public ReadOnly Property EvAnalysis0() As String
        Get
            Return _evAnalysis0
        End Get
    End Property

    Public ReadOnly Property EvAnalysis1() As String
        Get
            Return _evAnalysis1
        End Get
    End Property

    Public ReadOnly Property EvAnalysis2() As String
        Get
            Return _evAnalysis2
        End Get
    End Property

    Public ReadOnly Property EvAnalysis3() As String
        Get
            Return _evAnalysis3
        End Get
    End Property

    Public ReadOnly Property EvAnalysis4() As String
        Get
            Return _evAnalysis4
        End Get
    End Property

    Public ReadOnly Property EvAnalysis5() As String
        Get
            Return _evAnalysis5
        End Get
    End Property

    Public ReadOnly Property EvAnalysis6() As String
        Get
            Return _evAnalysis6
        End Get
    End Property

    Public ReadOnly Property EvAnalysis7() As String
        Get
            Return _evAnalysis7
        End Get
    End Property

    Public ReadOnly Property EvAnalysis8() As String
        Get
            Return _evAnalysis8
        End Get
    End Property

    Public ReadOnly Property EvAnalysis9() As String
        Get
            Return _evAnalysis9
        End Get
    End Property

    Public ReadOnly Property NameEvValue0() As String
        Get
            Return _nameEvValue0
        End Get
    End Property

    Public ReadOnly Property NameEvValue1() As String
        Get
            Return _nameEvValue1
        End Get
    End Property

    Public ReadOnly Property NameEvValue2() As String
        Get
            Return _nameEvValue2
        End Get
    End Property

    Public ReadOnly Property NameEvValue3() As String
        Get
            Return _nameEvValue3
        End Get
    End Property

    Public ReadOnly Property NameEvValue4() As String
        Get
            Return _nameEvValue4
        End Get
    End Property

    Public ReadOnly Property NameEvValue5() As String
        Get
            Return _nameEvValue5
        End Get
    End Property

    Public ReadOnly Property NameEvValue6() As String
        Get
            Return _nameEvValue6
        End Get
    End Property

    Public ReadOnly Property NameEvValue7() As String
        Get
            Return _nameEvValue7
        End Get
    End Property

    Public ReadOnly Property NameEvValue8() As String
        Get
            Return _nameEvValue8
        End Get
    End Property

    Public ReadOnly Property NameEvValue9() As String
        Get
            Return _nameEvValue9
        End Get
    End Property

    Public ReadOnly Property NameEvDate1() As String
        Get
            Return _nameEvDate1
        End Get
    End Property

    Public ReadOnly Property NameEvDate2() As String
        Get
            Return _nameEvDate2
        End Get
    End Property

    Public ReadOnly Property NameEvDate3() As String
        Get
            Return _nameEvDate3
        End Get
    End Property

    Public ReadOnly Property NameEvDate4() As String
        Get
            Return _nameEvDate4
        End Get
    End Property

    Public ReadOnly Property NameEvDate5() As String
        Get
            Return _nameEvDate5
        End Get
    End Property

    Public ReadOnly Property NameEvDesc1() As String
        Get
            Return _nameEvDesc1
        End Get
    End Property

    Public ReadOnly Property NameEvDesc2() As String
        Get
            Return _nameEvDesc2
        End Get
    End Property

    Public ReadOnly Property NameEvDesc3() As String
        Get
            Return _nameEvDesc3
        End Get
    End Property

    Public ReadOnly Property NameEvDesc4() As String
        Get
            Return _nameEvDesc4
        End Get
    End Property

    Public ReadOnly Property NameEvDesc5() As String
        Get
            Return _nameEvDesc5
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _eventType
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing EVT: only its key is set.
    ''' </summary>
    Public Shared Function EmptyEVTInfo(ByVal eventType As String) As EVTInfo
        Dim item As New EVTInfo
        item._eventType = If(eventType, String.Empty)
        Return item
    End Function

    Friend Shared Function GetEVTInfo(ByVal dr As Csla.Data.SafeDataReader) As EVTInfo
        Dim item As New EVTInfo
        With item
            ._eventType = dr.GetString("EVENT_TYPE").Trim
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._accountPerLine = dr.GetString("ACCOUNT_PER_LINE").Trim
            ._assetEntry = dr.GetString("ASSET_ENTRY").Trim
            ._documentEntry = dr.GetString("DOCUMENT_ENTRY").Trim
            ._wrkLocationEntry = dr.GetString("WRK_LOCATION_ENTRY").Trim
            ._evAnalysis0 = dr.GetString("EV_ANALYSIS0").Trim
            ._evAnalysis1 = dr.GetString("EV_ANALYSIS1").Trim
            ._evAnalysis2 = dr.GetString("EV_ANALYSIS2").Trim
            ._evAnalysis3 = dr.GetString("EV_ANALYSIS3").Trim
            ._evAnalysis4 = dr.GetString("EV_ANALYSIS4").Trim
            ._evAnalysis5 = dr.GetString("EV_ANALYSIS5").Trim
            ._evAnalysis6 = dr.GetString("EV_ANALYSIS6").Trim
            ._evAnalysis7 = dr.GetString("EV_ANALYSIS7").Trim
            ._evAnalysis8 = dr.GetString("EV_ANALYSIS8").Trim
            ._evAnalysis9 = dr.GetString("EV_ANALYSIS9").Trim
            ._nameEvValue0 = dr.GetString("NAME_EV_VALUE0").Trim
            ._nameEvValue1 = dr.GetString("NAME_EV_VALUE1").Trim
            ._nameEvValue2 = dr.GetString("NAME_EV_VALUE2").Trim
            ._nameEvValue3 = dr.GetString("NAME_EV_VALUE3").Trim
            ._nameEvValue4 = dr.GetString("NAME_EV_VALUE4").Trim
            ._nameEvValue5 = dr.GetString("NAME_EV_VALUE5").Trim
            ._nameEvValue6 = dr.GetString("NAME_EV_VALUE6").Trim
            ._nameEvValue7 = dr.GetString("NAME_EV_VALUE7").Trim
            ._nameEvValue8 = dr.GetString("NAME_EV_VALUE8").Trim
            ._nameEvValue9 = dr.GetString("NAME_EV_VALUE9").Trim
            ._nameEvDate1 = dr.GetString("NAME_EV_DATE1").Trim
            ._nameEvDate2 = dr.GetString("NAME_EV_DATE2").Trim
            ._nameEvDate3 = dr.GetString("NAME_EV_DATE3").Trim
            ._nameEvDate4 = dr.GetString("NAME_EV_DATE4").Trim
            ._nameEvDate5 = dr.GetString("NAME_EV_DATE5").Trim
            ._nameEvDesc1 = dr.GetString("NAME_EV_DESC1").Trim
            ._nameEvDesc2 = dr.GetString("NAME_EV_DESC2").Trim
            ._nameEvDesc3 = dr.GetString("NAME_EV_DESC3").Trim
            ._nameEvDesc4 = dr.GetString("NAME_EV_DESC4").Trim
            ._nameEvDesc5 = dr.GetString("NAME_EV_DESC5").Trim
            ._suspend = dr.GetString("SUSPEND").Trim
        End With
        Return item
    End Function

    ''' <summary>
    ''' Orders the entries by key as text (ToString), as a screen's Next and Previous walk its list:
    ''' 1 where this entry comes after the key given.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Return Math.Sign(String.Compare(ToString, Convert.ToString(obj)))
    End Function

End Class
End Namespace
