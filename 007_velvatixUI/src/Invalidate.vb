''' <summary>
''' What a selector calls after it changed the list it shows, so that the caller drops the cache
''' of that list (for example a plan's asset references).
''' </summary>
Public Delegate Sub Invalidate()
