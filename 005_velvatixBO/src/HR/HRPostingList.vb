Namespace HR
''' <summary>
''' Base of the HR lists made by an import (advances, appraisals): the import sheet shows them as
''' IQueryWorkSheet and posts them, which saves each valid item with what it carries.
''' </summary>
<Serializable()> _
Public MustInherit Class HRPostingList(Of T As Csla.Core.BusinessBase)
    Inherits List(Of T)
    Implements IQueryWorkSheet

    ''' <summary>The business object the list holds.</summary>
    Protected MustOverride ReadOnly Property BOType() As Type

    ''' <summary>Saves one item and gives back the saved object.</summary>
    Protected MustOverride Function Post(ByVal item As T) As T

    ''' <summary>
    ''' Saves every valid item (an invalid one is left as it is, for the sheet to show) and gives back
    ''' the keys of those saved, as a List(Of String).
    ''' </summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Dim posted As New List(Of String)
        For i As Integer = 0 To Count - 1
            If Me(i).IsValid Then
                Me(i) = Post(Me(i))
                posted.Add(Me(i).ToString)
            End If
        Next
        Return posted
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return BOType.Name
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return BOType.Name & "_Import"
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"ShowMarked", "Post"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return BOType.ToString
    End Function

    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

End Class
End Namespace
