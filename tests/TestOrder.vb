Imports Xunit.Abstractions
Imports Xunit.Sdk

<Assembly: TestCollectionOrderer("velvatix.Tests.TestOrder", "velvatix.Tests")>

''' <summary>
''' Runs the test classes in the order of their names, the same in every build (xunit's own order
''' changes from one build to the next), so that a run here and in CI meet the same shared state.
''' </summary>
Public NotInheritable Class TestOrder
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) c.DisplayName, StringComparer.Ordinal)
    End Function
End Class
