Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO
''' <summary>
''' A caption the current business entity gives one of its fields (such as AccntCode1 of the item
''' master), kept in velvatix_LBL by its code. The captions are read once for the entity and kept
''' until InvalidateCache.
''' </summary>
<Serializable()> _
Public Class LBLInfo
    Inherits ReadOnlyBase(Of LBLInfo)

    Private _code As String = String.Empty
    Private _label As String = String.Empty

    Private Shared _labels As Dictionary(Of String, LBLInfo)
    Private Shared _DTB As String = String.Empty

    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property Label() As String
        Get
            Return _label
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

    ''' <summary>The field's caption; its resource text when the entity gives it none.</summary>
    Public Shared Function GetLabel(ByVal code As String) As String
        Dim info As LBLInfo = Nothing
        If Labels().TryGetValue(code, info) AndAlso Not String.IsNullOrEmpty(info.Label) Then Return info.Label
        Return SatResourceProxy.ResStr(code)
    End Function

    Public Shared Sub InvalidateCache()
        _labels = Nothing
    End Sub

    Private Shared Function Labels() As Dictionary(Of String, LBLInfo)
        If _labels Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _DTB = Context.velvatixContext.CurrentBECode
            Dim read As New Dictionary(Of String, LBLInfo)(StringComparer.OrdinalIgnoreCase)
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_LBL WHERE DTB=@DTB"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Dim info As New LBLInfo With {._code = dr.GetString("LBL_CODE").Trim, ._label = dr.GetString("LBL_TEXT").Trim}
                            read(info.Code) = info
                        End While
                    End Using
                End Using
            End Using
            _labels = read
        End If
        Return _labels
    End Function

    Private Sub New()
    End Sub
End Class
End Namespace
