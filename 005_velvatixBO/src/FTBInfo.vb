Imports Csla
Imports Csla.Data
Imports velvatix.Helper

''' <summary>
''' A text box's format as the screens apply it (see FTB).
''' </summary>
<Serializable()> _
Public Class FTBInfo
    Inherits ReadOnlyBase(Of FTBInfo)
    Implements IInfo

    Private _ftbId As String = String.Empty
    Public ReadOnly Property FtbId() As String
        Get
            Return _ftbId
        End Get
    End Property

    Private _maxLength As Integer
    Public ReadOnly Property MaxLength() As Integer
        Get
            Return _maxLength
        End Get
    End Property

    Private _width As Integer
    Public ReadOnly Property Width() As Integer
        Get
            Return _width
        End Get
    End Property

    Private _characterCasing As String = String.Empty
    Public ReadOnly Property CharacterCasing() As String
        Get
            Return _characterCasing
        End Get
    End Property

    Private _foreColor As String = String.Empty
    Public ReadOnly Property ForeColor() As String
        Get
            Return _foreColor
        End Get
    End Property

    Private _backGroundColor As String = String.Empty
    Public ReadOnly Property BackGroundColor() As String
        Get
            Return _backGroundColor
        End Get
    End Property

    Private _updateForm As String = String.Empty
    Public ReadOnly Property UpdateForm() As Boolean
        Get
            Return _updateForm = "Y"
        End Get
    End Property

    Public ReadOnly Property IsUpper() As Boolean
        Get
            Return _characterCasing.Equals("U", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Public ReadOnly Property IsLower() As Boolean
        Get
            Return _characterCasing.Equals("L", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _ftbId
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _characterCasing
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _ftbId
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
        FTBInfoList.InvalidateCache()
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _ftbId
    End Function

    Friend Shared Function GetFTBInfo(ByVal dr As SafeDataReader) As FTBInfo
        Return New FTBInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyFTBInfo(ByVal pFtbId As String) As FTBInfo
        Dim item As New FTBInfo
        item._ftbId = pFtbId
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _ftbId = dr.GetString("FTB_ID").TrimEnd()
        _maxLength = dr.GetInt32("MAX_LENGTH")
        _width = dr.GetInt32("WIDTH")
        _characterCasing = dr.GetString("CHARACTER_CASING").TrimEnd()
        _foreColor = dr.GetString("FORE_COLOR").TrimEnd()
        _backGroundColor = dr.GetString("BACK_GROUND_COLOR").TrimEnd()
        _updateForm = dr.GetString("UPDATE_FORM").TrimEnd()
    End Sub

End Class
