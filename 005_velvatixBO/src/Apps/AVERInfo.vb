' Holds one velvatix_APPS_VERSION row as an immutable item of AVERInfoList. Items come either from
' GetAVERInfo, which reads every column from a data reader row, or from EmptyAVERInfo, which makes
' a blank item carrying only a line number and can serve as a search probe. CompareTo orders and
' matches items by line number. That lets the list find an entry from a key text. The IInfo
' members publish a composite code, a lookup value and the description, and InvalidateCache
' forwards to the shared list cache.
Imports Csla
#If Not Silverlight Then
Imports Csla.Data
Imports velvatix.Helper.Context
#End If
Imports velvatix.Helper

Namespace Apps
''' <summary>
''' Read-only copy of one velvatix_APPS_VERSION row, used as an item of AVERInfoList.
''' </summary>
<Serializable()> _
Public Class AVERInfo
  Inherits ReadOnlyBase(Of AVERInfo)
  Implements System.IComparable
  Implements IInfo
  Implements IDocLink

  ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
  Public Function Key() As String Implements IInfo.Key
    Return ToString()
  End Function
  ''' <summary>
  ''' Group and group name are always empty, and these members are reachable only through IInfo.
  ''' </summary>
  Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
  Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
  Private Property URLCommand As String Implements IInfo.URLCommand

#Region " Business Methods "

  Private _lineNo As Integer
  Private _developerId As String = String.Empty
  Private _appCode As String = String.Empty
  Private _versionNo As String = String.Empty
  Private _description As String = String.Empty
  Private _devUrl As String = String.Empty
  Private _updated As velvatix.Helper.SmartDate = New velvatix.Helper.SmartDate
  Private _updatedBy As String = String.Empty
  Private _approved As velvatix.Helper.SmartDate = New velvatix.Helper.SmartDate
  Private _notes As String = String.Empty


  Public ReadOnly Property LineNo() As Integer
    Get
      Return _lineNo
    End Get
  End Property

  Public ReadOnly Property DeveloperId() As String
    Get
      Return _developerId
    End Get
  End Property

  Public ReadOnly Property AppCode() As String
    Get
      Return _appCode
    End Get
  End Property

  Public ReadOnly Property VersionNo() As String
    Get
      Return _versionNo
    End Get
  End Property

  Public ReadOnly Property DevUrl() As String
    Get
      Return _devUrl
    End Get
  End Property

  Public ReadOnly Property Updated() As String
    Get
      Return _updated.Text
    End Get
  End Property

  Public ReadOnly Property UpdatedBy() As String
    Get
      Return _updatedBy
    End Get
  End Property

  Public ReadOnly Property Approved() As String
    Get
      Return _approved.Text
    End Get
  End Property

  Public ReadOnly Property Notes() As String
    Get
      Return _notes
    End Get
  End Property


  ''' <summary>
  ''' Override this method to return a unique identifier for this BO.
  ''' </summary>
  ''' <returns>A unique identifier.</returns>
  ''' <remarks>
  ''' This method is used as a default way to identify a BO
  ''' by its unique ID value. By default this method uses the class type
  ''' name and the return value from BO.ToString() to provide a 
  ''' unique identifier.
  ''' </remarks>
  Protected Overrides Function GetIdValue() As Object
    ' CSLA's ToString returns this value as text, so Key yields the line number, for example "12".
    Return _lineNo
  End Function

  Public Function CompareTo(IDObject As Object) As Integer Implements System.IComparable.CompareTo
    'Compare by ID
    Dim strKey As String = IDObject.ToString
    ' The key text is trimmed and converted to an integer before it is compared with this row's
    ' line number.
    Dim CompyInt As Integer = strKey.Trim.ToInteger
    If _lineNo < CompyInt Then Return -1
    If _lineNo > CompyInt Then Return 1
    If _lineNo = CompyInt Then Return 0
  End Function

#Region " IInfo implementation "

  Public ReadOnly Property Code As String Implements IInfo.Code
    Get
      ' Joins the three ids with underscores, so developer "D1", app "APP" and version "2" give
      ' "D1_APP_2".
      Return String.Format("{0}_{1}_{2}", _developerId, _appCode, _versionNo)
    End Get
  End Property

  Public ReadOnly Property LookUp As String Implements IInfo.LookUp
    Get
      Return _appCode
    End Get
  End Property

  Public ReadOnly Property Description As String Implements IInfo.Description
    Get
      Return _description
    End Get
  End Property

  ''' <summary>
  ''' Clears the shared AVERInfoList cache for every item, not just this one.
  ''' </summary>
  Public Sub InvalidateCache() Implements IInfo.InvalidateCache
    AVERInfoList.InvalidateCache()
  End Sub

#End Region

#End Region

#Region " Factory Methods "

  Friend Shared Function GetAVERInfo(ByVal dr As SafeDataReader) As AVERInfo

    Return New AVERInfo(dr)

  End Function

  Friend Shared Function EmptyAVERInfo(Optional ByVal pLineNo As Integer = 0) As AVERInfo
    ' Only the line number is set; all other fields keep their empty defaults.
    Return New AVERInfo() With {._lineNo = pLineNo}
  End Function
#If Not Silverlight Then
  Private Sub New(ByVal dr As SafeDataReader)
    _lineNo = dr.GetInt32("LINE_NO")
    _developerId = dr.GetString("DEVELOPER_ID").TrimEnd
    _appCode = dr.GetString("APP_CODE").TrimEnd
    _versionNo = dr.GetString("VERSION_NO").TrimEnd
    _description = dr.GetString("DESCRIPTION").TrimEnd
    _devUrl = dr.GetString("DEV_URL").TrimEnd
    ' The stored text is trimmed and kept as SmartDate text, the same way AVER loads it.
    _updated.Text = dr.GetString("UPDATED").TrimEnd
    _updatedBy = dr.GetString("UPDATED_BY").TrimEnd
    _approved.Text = dr.GetString("APPROVED").TrimEnd
    _notes = dr.GetString("NOTES").TrimEnd

  End Sub

  Private Sub New()
    ' require use of factory methods
  End Sub
#Else
    ''' <summary>
    ''' The Silverlight build has only this constructor; rows are read only on the full framework.
    ''' </summary>
    Private Sub New()

    End Sub
#End If

#End Region

#Region "DOL Support"

#If Not Silverlight Then

  Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
    ' Builds the same reference text as AVER for the same ids. It is compiled only outside
    ' Silverlight.
    Return String.Format("{0}#{1}{2}{3}", Get_TransType, _developerId, _appCode, _versionNo)
  End Function

  Public Function Get_TransType() As String Implements IDocLink.Get_TransType
    Return String.Format(Me.GetType.ToString.Leaf)
  End Function

#End If

#End Region
End Class
End Namespace
