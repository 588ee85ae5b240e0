Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Globalization
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PS
''' <summary>
''' One entry of the user vocabulary: a row of velvatix_VOCA. The item is the text or resource key
''' the program shows; each language column holds its translation. SatResourceProxy.ResStr reads
''' the column of the current UI language (Vietnamese for vi, Russian for ru, else English)
''' through VOCAs.GetVocabulary.
''' </summary>
<Serializable()> _
Public Class VOCA
    Inherits BusinessBase(Of VOCA)

    Private _vocaItem As String = String.Empty
    Private _english As String = String.Empty
    Private _vietnamese As String = String.Empty
    Private _russian As String = String.Empty
    Private _translation4 As String = String.Empty
    Private _translation5 As String = String.Empty

#Region " Business Properties "
    <DataObjectField(True, False)> _
    Public ReadOnly Property VocaItem() As String
        Get
            Return _vocaItem
        End Get
    End Property

    Public Property English() As String
        Get
            Return _english
        End Get
        Set(ByVal value As String)
            SetText(_english, value, "English")
        End Set
    End Property

    Public Property Vietnamese() As String
        Get
            Return _vietnamese
        End Get
        Set(ByVal value As String)
            SetText(_vietnamese, value, "Vietnamese")
        End Set
    End Property

    Public Property Russian() As String
        Get
            Return _russian
        End Get
        Set(ByVal value As String)
            SetText(_russian, value, "Russian")
        End Set
    End Property

    Public Property Translation4() As String
        Get
            Return _translation4
        End Get
        Set(ByVal value As String)
            SetText(_translation4, value, "Translation4")
        End Set
    End Property

    Public Property Translation5() As String
        Get
            Return _translation5
        End Get
        Set(ByVal value As String)
            SetText(_translation5, value, "Translation5")
        End Set
    End Property

    Private Sub SetText(ByRef field As String, ByVal value As String, ByVal propertyName As String)
        If value Is Nothing Then value = String.Empty
        If Not field.Equals(value) Then
            field = value
            PropertyHasChanged(propertyName)
        End If
    End Sub

    ''' <summary>
    ''' The name of the property that holds the translation of the current UI language.
    ''' </summary>
    Friend Shared Function CurrentLanguage() As String
        Select Case CultureInfo.CurrentUICulture.TwoLetterISOLanguageName
            Case "vi" : Return "Vietnamese"
            Case "ru" : Return "Russian"
            Case Else : Return "English"
        End Select
    End Function

    ''' <summary>
    ''' The translation of the current UI language.
    ''' </summary>
    Friend Function Translation() As String
        Return CStr(CallByName(Me, CurrentLanguage(), CallType.Get))
    End Function
#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _vocaItem
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "VocaItem")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("VocaItem", 400))
    End Sub

#Region " Factory Methods "
    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>
    ''' The stored entry of the item, or a new one.
    ''' </summary>
    Friend Shared Function GetVOCA(ByVal pVocaItem As String) As VOCA
        Return DataPortal.Fetch(Of VOCA)(New Criteria(pVocaItem))
    End Function

    Public Shared Sub DeleteVOCA(ByVal pVocaItem As String)
        DataPortal.Delete(New Criteria(pVocaItem))
        VOCAs.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Stores the translation of the item in the current UI language and puts it in the vocabulary
    ''' of this session, so the screens show it at once.
    ''' </summary>
    Public Shared Sub TranslateText(ByVal original As String, ByRef translation As String)
        Dim item As VOCA = GetVOCA(original)
        CallByName(item, CurrentLanguage(), CallType.Let, translation)
        If item.IsDirty Then item.Save()
        Dim vocabulary = TryCast(ApplicationContext.ClientContext("_Vocabulary_"), Dictionary(Of String, String))
        If vocabulary IsNot Nothing Then vocabulary(original) = translation
        VOCAs.InvalidateCache()
    End Sub
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public VocaItem As String
        Public Sub New(ByVal pVocaItem As String)
            VocaItem = If(pVocaItem, String.Empty).Trim
        End Sub
    End Class

    Friend Shared Function GetVOCA(ByVal dr As SafeDataReader) As VOCA
        Dim item As New VOCA
        item.Fetch(dr)
        Return item
    End Function

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _vocaItem = dr.GetString("VOCA_ITEM").Trim
        _english = dr.GetString("ENGLISH")
        _vietnamese = dr.GetString("VIETNAMESE")
        _russian = dr.GetString("RUSSIAN")
        _translation4 = dr.GetString("TRANSLATION4")
        _translation5 = dr.GetString("TRANSLATION5")
        MarkOld()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _vocaItem = criteria.VocaItem
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_VOCA WHERE VOCA_ITEM=@VOCA_ITEM"
                cm.Parameters.AddWithValue("@VOCA_ITEM", criteria.VocaItem)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then Fetch(dr)
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_VOCA_InsertUpdate"
                cm.Parameters.AddWithValue("@VOCA_ITEM", _vocaItem)
                cm.Parameters.AddWithValue("@ENGLISH", _english)
                cm.Parameters.AddWithValue("@VIETNAMESE", _vietnamese)
                cm.Parameters.AddWithValue("@RUSSIAN", _russian)
                cm.Parameters.AddWithValue("@TRANSLATION4", _translation4)
                cm.Parameters.AddWithValue("@TRANSLATION5", _translation5)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_vocaItem))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_VOCA WHERE VOCA_ITEM=@VOCA_ITEM"
                cm.Parameters.AddWithValue("@VOCA_ITEM", criteria.VocaItem)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region
End Class
End Namespace
