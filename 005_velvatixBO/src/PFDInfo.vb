Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

''' <summary>
''' A business form's document as the lists of documents show it (see PFD), without its workbook.
''' </summary>
<Serializable()> _
Public Class PFDInfo
    Inherits ReadOnlyBase(Of PFDInfo)

    Private _formDataId As Integer
    Public ReadOnly Property FormDataId() As Integer
        Get
            Return _formDataId
        End Get
    End Property

    Private _pbfCode As String = String.Empty
    Public ReadOnly Property PbfCode() As String
        Get
            Return _pbfCode
        End Get
    End Property

    Private _reference As String = String.Empty
    Public ReadOnly Property Reference() As String
        Get
            Return _reference
        End Get
    End Property

    Private _descriptn As String = String.Empty
    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Private _status As String = String.Empty
    Public ReadOnly Property Status() As String
        Get
            Return _status
        End Get
    End Property

    Private _docValue1 As Decimal
    Public ReadOnly Property DocValue1() As Decimal
        Get
            Return _docValue1
        End Get
    End Property

    Private _docValue2 As Decimal
    Public ReadOnly Property DocValue2() As Decimal
        Get
            Return _docValue2
        End Get
    End Property

    Private _docValue3 As Decimal
    Public ReadOnly Property DocValue3() As Decimal
        Get
            Return _docValue3
        End Get
    End Property

    Private _docValue4 As Decimal
    Public ReadOnly Property DocValue4() As Decimal
        Get
            Return _docValue4
        End Get
    End Property

    Private _docValue5 As Decimal
    Public ReadOnly Property DocValue5() As Decimal
        Get
            Return _docValue5
        End Get
    End Property

    Private _flag1 As String = String.Empty
    Public ReadOnly Property Flag1() As String
        Get
            Return _flag1
        End Get
    End Property

    Private _flag2 As String = String.Empty
    Public ReadOnly Property Flag2() As String
        Get
            Return _flag2
        End Get
    End Property

    Private _flag3 As String = String.Empty
    Public ReadOnly Property Flag3() As String
        Get
            Return _flag3
        End Get
    End Property

    Private _flag4 As String = String.Empty
    Public ReadOnly Property Flag4() As String
        Get
            Return _flag4
        End Get
    End Property

    Private _flag5 As String = String.Empty
    Public ReadOnly Property Flag5() As String
        Get
            Return _flag5
        End Get
    End Property

    Private _ref1 As String = String.Empty
    Public ReadOnly Property Ref1() As String
        Get
            Return _ref1
        End Get
    End Property

    Private _ref2 As String = String.Empty
    Public ReadOnly Property Ref2() As String
        Get
            Return _ref2
        End Get
    End Property

    Private _ref3 As String = String.Empty
    Public ReadOnly Property Ref3() As String
        Get
            Return _ref3
        End Get
    End Property

    Private _ref4 As String = String.Empty
    Public ReadOnly Property Ref4() As String
        Get
            Return _ref4
        End Get
    End Property

    Private _ref5 As String = String.Empty
    Public ReadOnly Property Ref5() As String
        Get
            Return _ref5
        End Get
    End Property

    Private _updatedBy As String = String.Empty
    Public ReadOnly Property UpdatedBy() As String
        Get
            Return _updatedBy
        End Get
    End Property

    Private _locked As String = String.Empty
    Public ReadOnly Property Locked() As Boolean
        Get
            Return _locked.Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Private _updated As DateTime
    Public ReadOnly Property Updated() As DateTime
        Get
            Return _updated
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _formDataId
    End Function

    Public Function GetFormInfo() As PBFInfo
        Return PBFInfoList.GetPBFInfo(_pbfCode)
    End Function

    ''' <summary>A locked document, or one submitted to its workflow, is not to be deleted.</summary>
    Public Sub CheckBeforeDelete()
        If Locked Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Form {0} is locked"), _formDataId)
        If _status.Trim.Length > 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Form {0} has been submitted ({1})"), _formDataId, _status)
    End Sub

    ''' <summary>
    ''' Submits the document to the live workflow of its form (see WF.WorkFlow); the number of the
    ''' task that opens at its first step.
    ''' </summary>
    Public Function SubmitToWorkFlow() As Integer
        Return WF.WorkFlow.Submit(_formDataId)
    End Function

    ''' <summary>The workflow state of a document; empty for one that is not stored.</summary>
    Public Shared Function GetFormStatus(ByVal pFormDataId As Integer) As String
        Return PFDInfoList.GetPFDInfo(pFormDataId).Status
    End Function

    ''' <summary>Sets the workflow state of a stored document.</summary>
    Public Shared Sub Update_Status(ByVal pFormDataId As Integer, ByVal pStatus As String)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "UPDATE velvatix_PFD SET STATUS = @STATUS WHERE DTB = @DTB AND FORM_DATA_ID = @FORM_DATA_ID"
                cm.Parameters.AddWithValue("@STATUS", If(pStatus, String.Empty))
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@FORM_DATA_ID", pFormDataId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Friend Shared Function GetPFDInfo(ByVal dr As SafeDataReader) As PFDInfo
        Return New PFDInfo(dr)
    End Function

    Friend Shared Function EmptyPFDInfo() As PFDInfo
        Return New PFDInfo
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _formDataId = dr.GetInt32("FORM_DATA_ID")
        _pbfCode = dr.GetString("PBF_CODE").TrimEnd()
        _reference = dr.GetString("REFERENCE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _status = dr.GetString("STATUS").TrimEnd()
        _docValue1 = dr.GetDecimal("DOC_VALUE1")
        _docValue2 = dr.GetDecimal("DOC_VALUE2")
        _docValue3 = dr.GetDecimal("DOC_VALUE3")
        _docValue4 = dr.GetDecimal("DOC_VALUE4")
        _docValue5 = dr.GetDecimal("DOC_VALUE5")
        _flag1 = dr.GetString("FLAG1").TrimEnd()
        _flag2 = dr.GetString("FLAG2").TrimEnd()
        _flag3 = dr.GetString("FLAG3").TrimEnd()
        _flag4 = dr.GetString("FLAG4").TrimEnd()
        _flag5 = dr.GetString("FLAG5").TrimEnd()
        _ref1 = dr.GetString("REF1").TrimEnd()
        _ref2 = dr.GetString("REF2").TrimEnd()
        _ref3 = dr.GetString("REF3").TrimEnd()
        _ref4 = dr.GetString("REF4").TrimEnd()
        _ref5 = dr.GetString("REF5").TrimEnd()
        _updatedBy = dr.GetString("UPDATED_BY").TrimEnd()
        _locked = dr.GetString("LOCKED").TrimEnd()
        _updated = dr.GetDateTime("UPDATED")
    End Sub

End Class
