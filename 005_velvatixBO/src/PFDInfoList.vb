Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

''' <summary>
''' Documents of business forms, as a query picks them. Documents are many and change all the
''' time, so no list of them is cached.
''' </summary>
<Serializable()> _
Public Class PFDInfoList
    Inherits ReadOnlyListBase(Of PFDInfoList, PFDInfo)
    Implements IQueryWorkSheet

    Private Sub New()
    End Sub

    Public Shared Function EmptyPFDInfoList() As PFDInfoList
        Return New PFDInfoList
    End Function

    ''' <summary>
    ''' The documents a query of the document table (velvatix_PFD) gives, run on pConnection
    ''' (empty: the application's database).
    ''' </summary>
    Public Shared Function GetPFDInfoListByQd(ByVal pQd As SQLBuilder.QD, Optional ByVal pConnection As String = "") As PFDInfoList
        Dim list As New PFDInfoList
        list.IsReadOnly = False
        Using dr As New SafeDataReader(pQd.Extract(If(pConnection, String.Empty), "PFD").CreateDataReader)
            While dr.Read()
                list.Add(PFDInfo.GetPFDInfo(dr))
            End While
        End Using
        list.IsReadOnly = True
        Return list
    End Function

    ''' <summary>The document of the current entity with that number; an empty entry when there is none.</summary>
    Public Shared Function GetPFDInfo(ByVal pFormDataId As Integer) As PFDInfo
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PFD WHERE DTB = @DTB AND FORM_DATA_ID = @FORM_DATA_ID"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@FORM_DATA_ID", pFormDataId)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then Return PFDInfo.GetPFDInfo(dr)
                End Using
            End Using
        End Using
        Return PFDInfo.EmptyPFDInfo()
    End Function

#Region " IQueryWorkSheet "

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(PFD).ToString
    End Function

    ''' <summary>The commands of a list of documents; the form's own actions are added to them.</summary>
    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Create", "Amend", "Copy", "Delete", "Seperator", "Print", "Excel", "TransferIn", "UnLock", "Seperator", "Submit", "Workflow"}
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function

    ''' <summary>The forms whose documents the list holds.</summary>
    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Join(", ", (From d In Me Select d.PbfCode).Distinct)
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "UserForm"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "PFD_Browser"
    End Function

    ''' <summary>Documents are not posted; none is.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    ''' <summary>Checking a document in the list takes no lock, so there is none to release.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

#End Region

End Class
