Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The lines of a journal being entered. A line added through the list (AddNew) is numbered after
''' the last one and starts with the journal's type, the current period, today's date, a debit,
''' and the analysis and extended fields of the journal's header.
''' </summary>
<Serializable()> _
Public Class JLines
    Inherits BusinessListBase(Of JLines, JLine)

    <NonSerialized()> Friend _journal As J

    Friend Sub New(ByVal journal As J)
        _journal = journal
        AllowNew = True
    End Sub

    ''' <summary>The number the next line takes: one after the highest.</summary>
    Friend Function NextLineNo() As Integer
        If Count = 0 Then Return 1
        Return Me.Max(Function(l) l.JrnalLine) + 1
    End Function

    ''' <summary>
    ''' The line before the last one, the line a journal entry follows on from when a line has just
    ''' been added; an empty line when there is none.
    ''' </summary>
    Public ReadOnly Property PrevLine() As JLine
        Get
            If Count < 2 Then Return JLine.NewJLine()
            Return Me(Count - 2)
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Dim line As JLine = JLine.NewJLine(Me, NextLineNo)
        If _journal IsNot Nothing Then _journal.FillNewLine(line)
        Add(line)
        Return line
    End Function

    Friend Sub Attach(ByVal journal As J)
        _journal = journal
        For Each line As JLine In Me
            line._lines = Me
        Next
    End Sub
End Class
End Namespace
