Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports FlexCel.Core
Imports FlexCel.XlsAdapter

Namespace WF

''' <summary>
''' A workflow definition as the screens and the workflow's moves read it: the form actions it runs
''' at each turn and what its steps may name (the form's template ranges, the documents' values).
''' </summary>
<Serializable()> _
Public Class WHDInfo
    Inherits ReadOnlyBase(Of WHDInfo)
    Implements IInfo

    Private _code As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _pbfCode As String = String.Empty
    Private _entryLocation As String = String.Empty
    Private _submitAction1 As String = String.Empty
    Private _submitAction2 As String = String.Empty
    Private _submitAction3 As String = String.Empty
    Private _submitAction4 As String = String.Empty
    Private _submitAction5 As String = String.Empty
    Private _completeAction1 As String = String.Empty
    Private _completeAction2 As String = String.Empty
    Private _completeAction3 As String = String.Empty
    Private _completeAction4 As String = String.Empty
    Private _completeAction5 As String = String.Empty
    Private _cancelAction1 As String = String.Empty
    Private _cancelAction2 As String = String.Empty
    Private _cancelAction3 As String = String.Empty
    Private _cancelAction4 As String = String.Empty
    Private _cancelAction5 As String = String.Empty
    Private _suspend As String = String.Empty
    Private _dag As String = String.Empty

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property PbfCode() As String
        Get
            Return _pbfCode
        End Get
    End Property

    Public ReadOnly Property EntryLocation() As String
        Get
            Return _entryLocation
        End Get
    End Property

    Public ReadOnly Property SubmitAction1() As String
        Get
            Return _submitAction1
        End Get
    End Property

    Public ReadOnly Property SubmitAction2() As String
        Get
            Return _submitAction2
        End Get
    End Property

    Public ReadOnly Property SubmitAction3() As String
        Get
            Return _submitAction3
        End Get
    End Property

    Public ReadOnly Property SubmitAction4() As String
        Get
            Return _submitAction4
        End Get
    End Property

    Public ReadOnly Property SubmitAction5() As String
        Get
            Return _submitAction5
        End Get
    End Property

    Public ReadOnly Property CompleteAction1() As String
        Get
            Return _completeAction1
        End Get
    End Property

    Public ReadOnly Property CompleteAction2() As String
        Get
            Return _completeAction2
        End Get
    End Property

    Public ReadOnly Property CompleteAction3() As String
        Get
            Return _completeAction3
        End Get
    End Property

    Public ReadOnly Property CompleteAction4() As String
        Get
            Return _completeAction4
        End Get
    End Property

    Public ReadOnly Property CompleteAction5() As String
        Get
            Return _completeAction5
        End Get
    End Property

    Public ReadOnly Property CancelAction1() As String
        Get
            Return _cancelAction1
        End Get
    End Property

    Public ReadOnly Property CancelAction2() As String
        Get
            Return _cancelAction2
        End Get
    End Property

    Public ReadOnly Property CancelAction3() As String
        Get
            Return _cancelAction3
        End Get
    End Property

    Public ReadOnly Property CancelAction4() As String
        Get
            Return _cancelAction4
        End Get
    End Property

    Public ReadOnly Property CancelAction5() As String
        Get
            Return _cancelAction5
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function

    Private ReadOnly Property Group As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        WHDInfoList.InvalidateCache()
    End Sub

#End Region

    ''' <summary>A suspended definition starts no workflow.</summary>
    Public ReadOnly Property IsSuspended() As Boolean
        Get
            Return _suspend.Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    ''' <summary>The actions of the workflow's business form, as the links of its screens offer them.</summary>
    Public Function GetFormActions() As List(Of PFAInfo)
        Return PFAInfoList.GetPFAInfoListByFormId(_pbfCode).ToList
    End Function

    ''' <summary>The form actions run when a document is submitted to this workflow.</summary>
    Public Function SubmitActions() As List(Of PFAInfo)
        Return FormActions(_submitAction1, _submitAction2, _submitAction3, _submitAction4, _submitAction5)
    End Function

    ''' <summary>The form actions run when a document's workflow is done.</summary>
    Public Function CompleteActions() As List(Of PFAInfo)
        Return FormActions(_completeAction1, _completeAction2, _completeAction3, _completeAction4, _completeAction5)
    End Function

    ''' <summary>The form actions run when a document's workflow is cancelled.</summary>
    Public Function CancelActions() As List(Of PFAInfo)
        Return FormActions(_cancelAction1, _cancelAction2, _cancelAction3, _cancelAction4, _cancelAction5)
    End Function

    ''' <summary>The actions of the form named by the codes, in their order; empty or unknown codes are passed over.</summary>
    Friend Function FormActions(ByVal ParamArray codes As String()) As List(Of PFAInfo)
        Dim result As New List(Of PFAInfo)
        For Each code As String In codes
            Dim action As PFAInfo = Nothing
            If Not String.IsNullOrEmpty(code) AndAlso PFAInfoList.ContainsCode(_pbfCode, code, action) Then result.Add(action)
        Next
        Return result
    End Function

    ''' <summary>
    ''' The named ranges of the business form's template (names starting "_" left out), of which a
    ''' step may leave some editable.
    ''' </summary>
    Public Function GetTemplateRanges() As List(Of SimpleInfo)
        Dim result As New List(Of SimpleInfo)
        Dim template As String = PBFInfoList.GetPBFInfo(_pbfCode).ReportTemplate
        If String.IsNullOrEmpty(template) Then Return result
        Dim xls As New XlsFile(True)
        xls.Open(FlexcelRepository.CreateTemplateIfNotExists(template))
        For i As Integer = 1 To xls.NamedRangeCount
            Dim range As TXlsNamedRange = xls.GetNamedRange(i)
            If Not range.Name.StartsWith("_") Then result.Add(New SimpleInfo With {._Code = range.Name, ._Description = range.Name})
        Next
        Return result
    End Function

    ''' <summary>The variables a condition of this workflow may name, with the captions the form gives them.</summary>
    Public Function GetVariables() As List(Of SimpleInfo)
        Return WorkFlow.VariableNames(PBFInfoList.GetPBFInfo(_pbfCode))
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

    Friend Shared Function GetWHDInfo(ByVal dr As SafeDataReader) As WHDInfo
        Return New WHDInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Public Shared Function EmptyWHDInfo(ByVal pCode As String) As WHDInfo
        Dim item As New WHDInfo
        item._code = pCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _code = dr.GetString("CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _pbfCode = dr.GetString("PBF_CODE").TrimEnd()
        _entryLocation = dr.GetString("ENTRY_LOCATION").TrimEnd()
        _submitAction1 = dr.GetString("SUBMIT_ACTION1").TrimEnd()
        _submitAction2 = dr.GetString("SUBMIT_ACTION2").TrimEnd()
        _submitAction3 = dr.GetString("SUBMIT_ACTION3").TrimEnd()
        _submitAction4 = dr.GetString("SUBMIT_ACTION4").TrimEnd()
        _submitAction5 = dr.GetString("SUBMIT_ACTION5").TrimEnd()
        _completeAction1 = dr.GetString("COMPLETE_ACTION1").TrimEnd()
        _completeAction2 = dr.GetString("COMPLETE_ACTION2").TrimEnd()
        _completeAction3 = dr.GetString("COMPLETE_ACTION3").TrimEnd()
        _completeAction4 = dr.GetString("COMPLETE_ACTION4").TrimEnd()
        _completeAction5 = dr.GetString("COMPLETE_ACTION5").TrimEnd()
        _cancelAction1 = dr.GetString("CANCEL_ACTION1").TrimEnd()
        _cancelAction2 = dr.GetString("CANCEL_ACTION2").TrimEnd()
        _cancelAction3 = dr.GetString("CANCEL_ACTION3").TrimEnd()
        _cancelAction4 = dr.GetString("CANCEL_ACTION4").TrimEnd()
        _cancelAction5 = dr.GetString("CANCEL_ACTION5").TrimEnd()
        _suspend = dr.GetString("SUSPEND").TrimEnd()
        _dag = dr.GetString("DAG").TrimEnd()
    End Sub

End Class

End Namespace
