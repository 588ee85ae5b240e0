' Holds one template row from velvatix_RFMSC as a read-only CSLA object, built either from a data
' reader during TMPLInfoList's fetch or as an empty placeholder. The template code is its
' identity: GetIdValue, Code and CompareTo all use it. The VELVATIX_TB value read from the row
' drives both Description, which picks the Word or Excel label, and GetTemplateVersions, which
' picks the table of stored versions to query. Cache invalidation is delegated to the shared
' TMPLInfoList cache, so it clears data for every template at once.
Imports System.Data
Imports System.Data.SqlClient
Imports UsrMgr
Imports Csla
Imports Csla.Data
Imports System.Text
Imports Csla.Validation
Imports System.Xml.Linq
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports System

#Region " NotificationInfo "

Public Class TMPLInfo
    Inherits ReadOnlyBase(Of TMPLInfo)
    Implements IComparable, velvatix.Helper.IInfo

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    ''' <summary>
    ''' Get the template code
    ''' </summary>
    Public ReadOnly Property TemplateCode() As String
        Get
            Return _templateCode
        End Get
    End Property
    ''' <summary>
    ''' A date of the time which template is imported
    ''' </summary>
    Public ReadOnly Property TimeStampt() As String
        Get
            Return _timeStampt
        End Get
    End Property
    ''' <summary>
    ''' to record the date of imported template
    ''' </summary>
    Public ReadOnly Property Updated() As String
        Get
            Return _updated.Text
        End Get
    End Property
    ''' <summary>
    ''' to record if the template is closed for adjustment to formula or summary
    ''' </summary>
    Public ReadOnly Property Close() As Boolean
        Get
            ' True only for "Y" in either case; any other text, including empty, reads as not
            ' closed.
            Return _close.Equals("Y", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    #Region " Overrides "

    Private _templateCode As String = String.Empty ' as Template Code is used as Class Key, id - uniqueness is expected.
    Private _timeStampt As String = String.Empty
    ''' <summary>
    ''' Wraps the UPDATED column text; Updated hands back its Text rather than a parsed date.
    ''' </summary>
    Private _updated As New velvatix.Helper.SmartDate
    Private _close As String = String.Empty
    ''' <summary>
    ''' Despite the name, this holds the row's VELVATIX_TB value (FLX or RTF), not the LOOKUP
    ''' column.
    ''' </summary>
    Private _lookup As String = String.Empty

    Protected Overrides Function GetIdValue() As Object
        Return _templateCode
    End Function

    ''' <summary>
    ''' Compares trimmed codes with the string operators, so "A10" sorts before "A2"; the argument
    ''' is converted with ToString, so Nothing throws.
    ''' </summary>
    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo
        Dim IDString As String = IDObject.ToString
        Dim codeId_Name As String = IDString.Trim
        If _templateCode.Trim < codeId_Name Then
            Return -1
        ElseIf _templateCode.Trim > codeId_Name Then
            Return 1
        Else
            Return 0
        End If
    End Function

    #End Region 'Overrides

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _templateCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookup
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            ' Only "RTF" gives the Word label; FLX and the empty lookup of a placeholder both give
            ' the Excel label.
            If _lookup = "RTF" Then
                Return SatResourceProxy.ResStr("Word template")
            Else
                Return SatResourceProxy.ResStr("Excel Template")
            End If
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        TMPLInfoList.InvalidateCache()
    End Sub

    #Region " Factory Methods "

    Friend Shared Function GetTMPLInfo(ByVal dr As SafeDataReader) As TMPLInfo

        Return New TMPLInfo(dr)
    End Function

    ''' <summary>
    ''' Sets only the template code; every other field keeps its empty default.
    ''' </summary>
    Friend Shared Function EmptyTMPLInfo(Optional ByVal pDtb As String = "", Optional ByVal pTemplateCode As String = "") As TMPLInfo

        Dim TMPLInfo As TMPLInfo = New TMPLInfo()
        With TMPLInfo
            ._templateCode = pTemplateCode
        End With
        Return TMPLInfo
    End Function

    #End Region 'Factory methods

    #Region " Private Constructors "

    ''' <summary>
    ''' TIME_STAMPT is the alias the list's fetch query builds from UPDATED plus LOOKUP; each value
    ''' has trailing spaces removed.
    ''' </summary>
    Private Sub New(ByVal dr As SafeDataReader)

        'fill tmplInfo directly from velvatix_RFMSC VELVATIX_DB='xxxx' AND VELVATIX_TB='FLX' or 'RTF'
        _templateCode = dr.GetString("KEY_FIELDS").TrimEnd()
        _timeStampt = dr.GetString("TIME_STAMPT").TrimEnd()
        _updated.Text = dr.GetString("UPDATED").TrimEnd()
        _lookup = dr.GetString("VELVATIX_TB").TrimEnd()
    End Sub

    Private Sub New()        ' require use of factory method
    End Sub

    #End Region  'Private Constructors

    #Region " Overrides "

    #End Region 'Overrides

    ''' <summary>
    ''' Lists stored versions of this template as SimpleInfo items: Code is the row key, LookUp the
    ''' UPDATED date as yyyy-MM-dd and Description the LOOKUP time as HH:mm:ss. The entity code is
    ''' read at call time, not taken from the list that produced this item.
    ''' </summary>
    Public Function GetTemplateVersions() As List(Of SimpleInfo)
        Dim result As New List(Of SimpleInfo)
        Dim scriptSQL As String = String.Empty
        ' FLX templates keep versions under FLB; any other lookup, RTF included, is searched under
        ' RTB.
        If LookUp = "FLX" Then
            'This is supposed to work with fm_v2.7.1.1 or later
            Dim qy_ As XElement = <Script>
                                          SELECT  KEY_FIELDS,  LOOKUP, UPDATED FROM velvatix_RFMSC 
                                                         WHERE VELVATIX_DB='<%= Replace(velvatixContext.CurrentBECode, "'", "''") %>' AND VELVATIX_TB='FLB' AND KEY_FIELDS like N'<%= Replace(TemplateCode, "'", "''") %>_%'
                                                     </Script>
            scriptSQL = qy_.Value.Trim
        Else
            Dim qy_ As XElement = <Script>
                                          SELECT  KEY_FIELDS,  LOOKUP, UPDATED FROM velvatix_RFMSC 
                                                         WHERE VELVATIX_DB='<%= Replace(velvatixContext.CurrentBECode, "'", "''") %>' AND VELVATIX_TB='RTB' AND KEY_FIELDS like N'<%= Replace(TemplateCode, "'", "''") %>_%'
                                                     </Script>
            scriptSQL = qy_.Value.Trim
        End If
        ' Columns are read by position: 0 is KEY_FIELDS, 1 is LOOKUP, 2 is UPDATED, in the order
        ' selected above.
        Dim dt As DataTable = SQLCommander.Extract(scriptSQL, "", 0)
        For Each dr As DataRow In dt.Rows
            Dim sinfo As New SimpleInfo
            sinfo._Code = dr(0).ToString.Trim
            sinfo._LookUp = velvatix.Helper.SmartDate.Parse(dr(2).ToString).ToString("yyyy-MM-dd")
            sinfo._Description = SmartTime.Parse(dr(1).ToString).ToString("HH:mm:ss")
            result.Add(sinfo)
        Next

        Return result
    End Function

End Class

#End Region
