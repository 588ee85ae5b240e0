Namespace ENU
''' <summary>
''' Brings a business entity in order after its data was restored: the database objects it lacks
''' are installed, and the cached lists that hold data of an entity are read again.
''' </summary>
Public Module IntegrityProcessing
    Public Function Process(ByVal entity As String) As String
        Dim msg As String = DBO.Install_Entity_DBOs_If_Needed(entity)
        LA.NCInfoList.InvalidateCache()
        LA.NDInfoList.InvalidateCache()
        LOOKUPInfoList.InvalidateCache()
        CATEGORYInfoList.InvalidateCache()
        CATMAPInfoList.InvalidateCache()
        ICONInfoList.InvalidateCache()
        TMPLInfoList.InvalidateCache()
        SMS.SMDInfoList.InvalidateCache()
        Global.velvatix.UsrMan.OPInfoList.InvalidateCache()
        Global.velvatix.UsrMan.Permission.InvalidateCache()
        Return msg
    End Function
End Module
End Namespace
