Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Gadget
''' <summary>
''' A gadget of a dashboard as its settings are kept: a velvatix_RFMSC row of the current entity
''' with table code GAD, whose KEY_FIELDS is the gadget's id, LOOKUP its owner and PSM_DATA its
''' settings (&lt;Gadget id gadgetType header extDesc&gt;...).
''' </summary>
<Serializable()> _
Public Class GadgetInfo
    Inherits ReadOnlyBase(Of GadgetInfo)
    Implements IInfo

    Friend Const VELVATIX_TB As String = "GAD"

    Private _id As String = String.Empty
    Private _owner As String = String.Empty
    Private _gadgetType As String = String.Empty
    Private _description As String = String.Empty
    Private _settings As String = String.Empty

    Public ReadOnly Property Owner() As String
        Get
            Return _owner
        End Get
    End Property

    ''' <summary>The full name of the gadget's screen class.</summary>
    Public ReadOnly Property GadgetType() As String
        Get
            Return _gadgetType
        End Get
    End Property

    Public ReadOnly Property Settings() As XElement
        Get
            If _settings.Length = 0 Then Return Nothing
            Return XElement.Parse(_settings)
        End Get
    End Property

#Region " IInfo "
    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _id
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _owner
        End Get
    End Property

    ''' <summary>The gadget's header.</summary>
    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _description
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return _id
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
        GadgetInfoList.InvalidateCache()
    End Sub
#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _id
    End Function

    Private Sub New()
    End Sub

    ''' <summary>The entry of an id that is not stored: its id, no owner.</summary>
    Friend Shared Function EmptyGadgetInfo(ByVal id As String) As GadgetInfo
        Return New GadgetInfo With {._id = If(id, String.Empty)}
    End Function

    Friend Sub New(ByVal dr As SafeDataReader)
        _id = dr.GetString("KEY_FIELDS").Trim
        _owner = dr.GetString("LOOKUP").Trim
        _settings = dr.GetString("PSM_DATA").Trim
        If _settings.StartsWith("<") Then
            Dim e As XElement = XElement.Parse(_settings)
            _gadgetType = If(e.@gadgetType, String.Empty)
            _description = If(e.@header, String.Empty)
        End If
    End Sub
End Class

''' <summary>The gadgets of the current entity, cached until InvalidateCache.</summary>
<Serializable()> _
Public Class GadgetInfoList
    Inherits ReadOnlyListBase(Of GadgetInfoList, GadgetInfo)

    Private Shared _list As GadgetInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetGadgetInfoList() As GadgetInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of GadgetInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    Public Shared Function ContainsCode(ByVal pId As String, Optional ByRef RetInfo As GadgetInfo = Nothing) As Boolean
        For Each info As GadgetInfo In GetGadgetInfoList()
            If info.Code = If(pId, String.Empty).Trim Then
                RetInfo = info
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>The gadget of the id, or an entry with no owner when it is not stored.</summary>
    Public Shared Function GetGadgetInfo(ByVal pId As String) As GadgetInfo
        Dim info As GadgetInfo = Nothing
        If ContainsCode(pId, info) Then Return info
        Return GadgetInfo.EmptyGadgetInfo(pId)
    End Function

    ''' <summary>Deletes the gadget's settings; returns the rows deleted.</summary>
    Public Shared Function DeleteGadget(ByVal pId As String) As Integer
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_RFMSC WHERE VELVATIX_DB = @VELVATIX_DB AND VELVATIX_TB = @VELVATIX_TB AND KEY_FIELDS = @KEY_FIELDS"
                cm.Parameters.AddWithValue("@VELVATIX_DB", velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@VELVATIX_TB", GadgetInfo.VELVATIX_TB)
                cm.Parameters.AddWithValue("@KEY_FIELDS", If(pId, String.Empty).Trim)
                DeleteGadget = cm.ExecuteNonQuery()
            End Using
        End Using
        InvalidateCache()
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB = @VELVATIX_DB AND VELVATIX_TB = @VELVATIX_TB ORDER BY KEY_FIELDS"
                    cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                    cm.Parameters.AddWithValue("@VELVATIX_TB", GadgetInfo.VELVATIX_TB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(New GadgetInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub
End Class
End Namespace
