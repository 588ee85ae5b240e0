Namespace Helper
    ''' <summary>
    ''' Sets values in CSLA's client context (the settings the Helper reads: DF, CP, BF, ...) for
    ''' one test, and puts back what was there when disposed, so no test depends on another.
    ''' </summary>
    Friend NotInheritable Class ClientContextScope
        Implements IDisposable

        Private ReadOnly _saved As New Dictionary(Of String, Object)
        Private ReadOnly _absent As New List(Of String)

        ''' <param name="pairs">key, value, key, value, ...</param>
        Public Sub New(ParamArray pairs() As Object)
            For i = 0 To pairs.Length - 1 Step 2
                [Set](CStr(pairs(i)), pairs(i + 1))
            Next
        End Sub

        Public Sub [Set](key As String, value As Object)
            Dim context = Csla.ApplicationContext.ClientContext
            If Not _saved.ContainsKey(key) AndAlso Not _absent.Contains(key) Then
                If context.Contains(key) Then _saved(key) = context(key) Else _absent.Add(key)
            End If
            context(key) = value
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dim context = Csla.ApplicationContext.ClientContext
            For Each key In _absent
                context.Remove(key)
            Next
            For Each pair In _saved
                context(pair.Key) = pair.Value
            Next
        End Sub
    End Class
End Namespace
