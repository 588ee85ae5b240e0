Imports System.Runtime.Serialization
Imports Csla

Namespace PI
''' <summary>
''' The lines of a movement (M), the list its entry screen binds to. A line added through the
''' binding (AddNew) is numbered after the last line and takes its defaults from the movement and
''' from the line entered before it (PrevLine).
''' </summary>
<Serializable()> _
Public Class MLines
    Inherits BusinessListBase(Of MLines, MLine)

    Private ReadOnly _movement As M
    Private _prevLine As MLine

    Friend Sub New(ByVal movement As M)
        _movement = movement
        AllowNew = True
    End Sub

    ''' <summary>The line the entry screen was on before it moved to another one.</summary>
    Public Property PrevLine() As MLine
        Get
            Return _prevLine
        End Get
        Set(ByVal value As MLine)
            _prevLine = value
        End Set
    End Property

    Protected Overrides Function AddNewCore() As Object
        Dim line As MLine = MLine.NewMLine(_movement, Me)
        Add(line)
        Return line
    End Function

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As MLine)
        item.SetParent(Me)
        MyBase.InsertItem(index, item)
    End Sub

    ''' <summary>After a hold or a post: every line is as stored, and no removed line waits.</summary>
    Friend Sub MarkSaved()
        DeletedList.Clear()
        For Each line As MLine In Me
            line.MarkSaved()
        Next
    End Sub

    ''' <summary>A copy (Clone) of the movement gets its lines pointing at the copied list.</summary>
    <OnDeserialized()> _
    Private Sub RestoreParents(ByVal context As StreamingContext)
        For Each line As MLine In Me
            line.SetParent(Me)
        Next
    End Sub
End Class
End Namespace
