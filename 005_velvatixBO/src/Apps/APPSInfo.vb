' Read-only snapshot of one velvatix_APPS row, built either from a positioned SafeDataReader
' through a Friend factory or as an empty placeholder holding only its key. It shares APPS's
' "developerId:appCode" identity and CompareTo ordering. Through IInfo it exposes the app code as
' Code, the developer id as LookUp and the title as Description. InvalidateCache forwards to
' APPSInfoList. The client-side display fields at the end are not read from the database.
Imports System.Text.RegularExpressions
Imports Csla.Data
Imports velvatix.Helper

Namespace Apps
<Serializable()> _
Public Class APPSInfo
    Inherits Csla.ReadOnlyBase(Of APPSInfo)
    Implements IComparable
    Implements velvatix.Helper.IInfo
    Implements IDocLink

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    ''' <summary>
    ''' Fixed empty values, so the item reports no group to IInfo consumers.
    ''' </summary>
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

#Region " Business Comparison Methods "

    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo
        Dim targetId As String = IDObject.ToString
        ' Same parsing and order as APPS.CompareTo. "ACME:X1" is split into "ACME" and "X1",
        ' compared by developer id and then app code.
        Dim validationB As MatchCollection = Regex.Matches(targetId, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim targetDeveloperId, targetAppCode As String
        targetDeveloperId = validationB(0).Value.Trim
        targetAppCode = validationB(1).Value.Trim

        '-------------------------------------------------------
        If _developerId.Trim < targetDeveloperId Then Return -1
        If _developerId.Trim > targetDeveloperId Then Return 1
        '-------------------------------------------------------
        If _appCode.Trim < targetAppCode Then Return -1
        If _appCode.Trim > targetAppCode Then Return 1
        '-------------------------------------------------------

        Return 0
    End Function
#End Region

#Region " Business Properties and Methods "

    '-- Note if this is implemented as a pure read only object
    '-- there are no setters on properties

    Public ReadOnly Property DeveloperId() As String
        Get
            Return _developerId
        End Get
    End Property
    Private _developerId As String = String.Empty

    Public ReadOnly Property AppCode() As String
        Get
            Return _appCode
        End Get
    End Property
    Private _appCode As String = String.Empty

    Public ReadOnly Property Title() As String
        Get
            Return _title
        End Get
    End Property
    Private _title As String = String.Empty

    Public ReadOnly Property Slogan() As String
        Get
            Return _slogan
        End Get
    End Property
    Private _slogan As String = String.Empty

    Public ReadOnly Property Category() As String
        Get
            Return _category
        End Get
    End Property
    Private _category As String = String.Empty


    Public ReadOnly Property CurrentVersion() As String
        Get
            Return _currentVersion
        End Get
    End Property
    Private _currentVersion As String = String.Empty

    Public ReadOnly Property LastVersion() As String
        Get
            Return _lastVersion
        End Get
    End Property
    Private _lastVersion As String = String.Empty


    Public ReadOnly Property Updated() As String
        Get
            Return _updated.Text
        End Get
    End Property

    Private _updated As New velvatix.Helper.SmartDate

    Public ReadOnly Property UpdatedBy() As String
        Get
            Return _updatedBy
        End Get
    End Property
    Private _updatedBy As String = String.Empty

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property
    Private _notes As String = String.Empty

    Protected Overrides Function GetIdValue() As Object
        ' Same format as APPS, so an info item and its editable object share one ID, e.g.
        ' "ACME:X1".
        Return String.Format("{0}:{1}", _developerId.Trim, _appCode.Trim)
    End Function

#End Region

#Region " IInfo Implementation "

    ''' <summary>
    ''' Code returns the app code alone, without the developer id, so two developers may report the
    ''' same Code.
    ''' </summary>
    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _appCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _developerId
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _title
        End Get
    End Property

    ''' <summary>
    ''' Clears the whole shared list cache, not just this item.
    ''' </summary>
    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        APPSInfoList.InvalidateCache()
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Friend so that only code in this assembly, such as a list loader, builds items from a
    ''' reader.
    ''' </summary>
    Friend Shared Function GetAPPSInfo(ByVal dr As SafeDataReader) As APPSInfo
        '-- usage: Private _product As ProductInfo = ProductInfo.GetProductInfo(value)
        Return New APPSInfo(dr)
    End Function

    ''' <summary>
    ''' Creates a placeholder holding only the key. The arguments must not be Nothing, because
    ''' GetIdValue and CompareTo trim them; with both defaults the ID is ":".
    ''' </summary>
    Friend Shared Function EmptyAPPSInfo(Optional ByVal pDeveloperId As String = "", Optional ByVal pAppCode As String = "") As APPSInfo
        '-- usage: Private _product As ProductInfo = ProductInfo.EmptyProductInfo
        Dim ret As New APPSInfo
        With ret
            ._developerId = pDeveloperId
            ._appCode = pAppCode
        End With
        Return ret
    End Function

    '-- ProductInfo is created and fetched from the shared version because it IS a ReadOnlyBase  (versus EditableBase)
    Private Sub New(ByVal dr As SafeDataReader)
        '-- usage: Private _product As ProductInfo = ProductInfo.GetProductInfo(value)
        _developerId = dr.GetString("DEVELOPER_ID").TrimEnd
        ' The reader must be positioned on a row. Columns and TrimEnd handling match
        ' APPS.FetchObject.
        _appCode = dr.GetString("APP_CODE").TrimEnd
        _title = dr.GetString("TITLE").TrimEnd
        _slogan = dr.GetString("SLOGAN").TrimEnd
        _category = dr.GetString("CATEGORY").TrimEnd
        _currentVersion = dr.GetString("CURRENT_VERSION").TrimEnd
        _lastVersion = dr.GetString("LAST_VERSION").TrimEnd
        _updated.Text = dr.GetString("UPDATED").TrimEnd
        _updatedBy = dr.GetString("UPDATED_BY").TrimEnd
        _notes = dr.GetString("NOTES").TrimEnd
    End Sub

    Private Sub New()
        '-- prevent direct creation
        '-- force use of factory
    End Sub

#End Region

#Region " IDocLink Implementation "

    Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
        ' Uses the same "type#developerId" form as APPS, so both types yield the same reference
        ' for one record.
        Return String.Format("{0}#{1}", Get_TransType, _developerId)
    End Function

    Public Function Get_TransType() As String Implements IDocLink.Get_TransType
        Return String.Format(Me.GetType.ToString.Leaf)
    End Function


#End Region

#Region " Object  properties not present in Database table - Build on client "

    ''' <summary>
    ''' Display values outside the database table; in this class they keep their empty initial
    ''' value.
    ''' </summary>
    Public ReadOnly Property BackColor() As String
        Get
            Return _backColor
        End Get
    End Property
    Private _backColor As String = String.Empty

    Public ReadOnly Property ForeColor() As String
        Get
            Return _foreColor
        End Get
    End Property
    Private _foreColor As String = String.Empty

    Public ReadOnly Property TileSize() As String
        Get
            Return _tileSize
        End Get
    End Property
    Private _tileSize As String = String.Empty


    Public ReadOnly Property Command() As Object
        Get
            ' The result comes from StrUtilities.Nz applied to _command, with the app code passed
            ' as the alternative.
            Return StrUtilities.Nz(_command, _appCode)
        End Get
    End Property
    Private _command As String = String.Empty


#End Region

End Class

End Namespace
