' Collects each SLookupLayoutItem it visits into a dictionary keyed by item name and ignores all
' other item kinds. A caller can run it over a layout and then read the lookups through
' GetSLookup.
Namespace Layout
    Public Class SLookupVisitor
        Inherits BaseVisitor

        ''' <summary>
        ''' Filled only by Visit(SLookupLayoutItem); GetSLookup returns this same instance.
        ''' </summary>
        Private _sLookupDic As Dictionary(Of String, SLookupLayoutItem)


        Public Sub New()
            _sLookupDic = New Dictionary(Of String, SLookupLayoutItem)
        End Sub
        Public Function GetSLookup() As Dictionary(Of String, SLookupLayoutItem)
            Return _sLookupDic
        End Function

        Public Overrides Sub EndVisit(item As BaseLayoutItem)
        End Sub

        Public Overrides Function StartVisit(item As BaseLayoutItem) As Boolean
            Return item IsNot Nothing
        End Function

        Public Overrides Sub Visit(item As BaseLayoutItem)
        End Sub

        Public Overrides Sub Visit(item As EmptySpaceLayoutItem)
        End Sub

        Public Overrides Sub Visit(item As GroupLayoutItem)
        End Sub

        Public Overrides Sub Visit(item As LayoutControlItem)
        End Sub

        ''' <summary>
        ''' On duplicate names the first item visited is kept and later ones are skipped, so Add
        ''' never meets a repeated key.
        ''' </summary>
        Public Overrides Sub Visit(item As SLookupLayoutItem)
            If Not _sLookupDic.ContainsKey(item.Name) Then
                _sLookupDic.Add(item.Name, item)
            End If
        End Sub

        Public Overrides Sub Visit(item As SeperatorLayoutItem)
        End Sub

        Public Overrides Sub Visit(item As SimpleLabelLayoutItem)

        End Sub

        Public Overrides Sub Visit(item As SplitterLayoutItem)

        End Sub

        Public Overrides Sub Visit(item As TabbedGroupLayoutItem)

        End Sub

        Public Overrides Sub Visit(item As TabPageLayoutItem)

        End Sub


    End Class
End Namespace
