Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.BusinessRules

Namespace LA
''' <summary>
''' Read-only copy of one analysis dimension (an SSRFMSC row of table code AND), an item of
''' NDInfoList. Its code is the category, such as "A1".
''' </summary>
<Serializable()> _
Public Class NDInfo
    Inherits ReadOnlyBase(Of NDInfo)
    Implements IInfo

    Private _category As String = String.Empty
    Private _subCategory As String = String.Empty
    Private _lookUp As String = String.Empty
    Private _description As String = String.Empty
    Private _nonValidated As String = String.Empty
    Private _amendable As String = String.Empty

    Public ReadOnly Property Category() As String
        Get
            Return _category
        End Get
    End Property

    Public ReadOnly Property SubCategory() As String
        Get
            Return _subCategory
        End Get
    End Property

    Public ReadOnly Property NonValidated() As Boolean
        Get
            ' Stored as "Y" or empty, as ND writes it.
            Return _nonValidated = "Y"
        End Get
    End Property

    Public ReadOnly Property Amendable() As Boolean
        Get
            Return _amendable = "Y"
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _category
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookUp
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _description
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        NDInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        ' Same "category:subCategory" form as ND.GetIdValue.
        Return String.Format("{0}:{1}", _category, _subCategory)
    End Function

    Friend Shared Function GetNDInfo(ByVal dr As Csla.Data.SafeDataReader) As NDInfo
        Return New NDInfo(dr)
    End Function

    ''' <summary>
    ''' Placeholder holding only the category; every other field is empty.
    ''' </summary>
    Friend Shared Function EmptyNDInfo(ByVal pCategory As String) As NDInfo
        Dim retour As New NDInfo()
        retour._category = pCategory
        Return retour
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>
    ''' Reads the row as ND.FetchObject does: the key fields and SUN_DATA are cut by ND's schema.
    ''' </summary>
    Private Sub New(ByVal dr As Csla.Data.SafeDataReader)
        Dim keys As String = dr.GetString("KEY_FIELDS").TrimEnd
        Dim sunData As String = dr.GetString("SUN_DATA").TrimEnd
        _category = ClassSchema(Of ND).GetSubData("_category", keys).Trim
        _subCategory = ClassSchema(Of ND).GetSubData("_subCategory", keys).Trim
        _lookUp = dr.GetString("LOOKUP").TrimEnd
        _description = ClassSchema(Of ND).GetSubData("_description", sunData).Trim
        _nonValidated = ClassSchema(Of ND).GetSubData("_nonValidated", sunData).Trim
        _amendable = ClassSchema(Of ND).GetSubData("_amendable", sunData).Trim
    End Sub
End Class
End Namespace
