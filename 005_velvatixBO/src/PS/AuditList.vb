' Keeps one AUD entry per business class found in the velvatix BO assemblies and records which of
' them have audit trail enabled. That setting is stored as compressed XML under the "Auditing" key
' of the RFMSC repository. The usual path is Build to collect types, then LoadData to apply the
' stored flags, then user edits to Audit, then PostRevision to save and drop the cache. The stored
' set is cached in shared fields tied to the business entity it was loaded for, and the shared
' Audit lookup reads through that same cache. Save refuses to run once the current business entity
' differs from the one the list was created in.
Imports Csla
Imports System.Data.SqlClient
Imports velvatix.Helper

Namespace PS
    Public Class AuditList
        Inherits List(Of AUD)
        Implements IQueryWorkSheet
        ''' <summary>
        ''' Business entity code that _auditingDic was loaded for. A mismatch with the current
        ''' entity forces a reload.
        ''' </summary>
        Private Shared _DTB As String = String.Empty
        ''' <summary>
        ''' Shared cache of type codes whose audit flag is on. Nothing means not loaded yet.
        ''' </summary>
        Private Shared _auditingDic As Dictionary(Of String, String) = Nothing
        ''' <summary>
        ''' Entity captured when the list is constructed, checked later by Save.
        ''' </summary>
        Private _listBE As String = String.Empty
        Private Sub New()
            _listBE = velvatix.Helper.Context.velvatixContext.CurrentBECode
        End Sub
        Public Shared Function EmptyAuditList() As AuditList
            Return New AuditList()
        End Function

        ''' <summary>
        ''' A class qualifies only when its direct base type's name starts with BusinessBase, so
        ''' deeper subclasses are not listed. foundTypes is used only for its keys, so each schema
        ''' name yields one entry even if it turns up more than once across the assemblies.
        ''' </summary>
        Private Sub Build()
            Dim foundTypes As New Dictionary(Of String, Boolean)
            For Each a As System.Reflection.Assembly In velvatixAssemblies.GetLanletec_BO_Assemblies
                For Each t As System.Type In a.GetTypes
                    If t.IsClass AndAlso t.BaseType IsNot Nothing AndAlso t.BaseType.Name.StartsWith("BusinessBase") Then
                        Dim typeCode As String = t.ToClassSchemaName
                        If Not foundTypes.ContainsKey(typeCode) Then
                            foundTypes.Add(typeCode, False)
                            Dim auditItem As New AUD(t, False)
                            Me.Add(auditItem)
                        End If
                    End If
                Next
            Next
        End Sub
        ''' <summary>
        ''' Pass NeedBuild = False when entries already exist. foundTypes is local to each Build
        ''' call, so building again appends a second entry per type. Flags are matched to TypeCode
        ''' with the dictionary's default, case-sensitive comparer.
        ''' </summary>
        Public Sub LoadData(Optional ByVal NeedBuild As Boolean = True)
            If NeedBuild Then
                Build()
            End If
            Dim dic = GetAuditingDic()
            For Each i In Me
                If dic.ContainsKey(i.TypeCode) Then
                    i.Audit = "Y"
                Else
                    i.Audit = String.Empty
                End If
            Next

        End Sub

        ''' <summary>
        ''' Case-sensitive substring match on TypeCode or TypeName. The result holds the same AUD
        ''' instances, so changing Audit on a result item changes it in this list too.
        ''' </summary>
        Public Function SearchFor(ByVal search As String) As AuditList
            Dim myResult As New AuditList
            For Each item As AUD In Me
                If item.TypeCode.Contains(search) OrElse _
                    item.TypeName.Contains(search) OrElse _
                    item.TypeName.Contains(search) OrElse _
                    item.TypeCode.Contains(search) Then
                    myResult.Add(item)
                End If
            Next
            Return myResult
        End Function
        Public Shared Function Audit(ByVal pTypeName As String) As Boolean
            ' pTypeName must equal a stored type code exactly. The call may trigger a reload if
            ' the business entity has changed.
            Return GetAuditingDic.ContainsKey(pTypeName)
        End Function
        ''' <returns>audit cnt</returns>
        Public Function Save() As Integer
            ' Stops the save when the user has switched business entity since the list was built.
            ' This stops one entity's setup from being written under another.
            If Not _listBE.Equals(velvatix.Helper.Context.velvatixContext.CurrentBECode) Then
                velvatix.Helper.ExceptionThower.BusinessRuleStop(velvatix.Helper.SatResourceProxy.ResStr("Editing Audit trail setup is created for Business Entity {0}. You are in {1} now."), New Object() {_listBE, velvatix.Helper.Context.velvatixContext.CurrentBECode})
            End If
            Dim rfmscRep As RFMSCRepository = New RFMSCRepository()

            ' Only rows marked "Y" are written. A type missing from the XML is read back as not
            ' audited.
            Dim audited = (From Di As AUD In Me
                       Where Di.Audit = "Y").ToList

            Dim sqlText As XElement = New XElement("Auditing",
                                                    From Di As AUD In audited
                                                Select <aud t=<%= Di.TypeCode %> a=<%= Di.Audit %>></aud>)
            ' The XML is compressed before storing, and GetAuditingDic reads it back through
            ' Decompress. Example: three rows marked "Y" produce three aud elements, and Save
            ' returns 3.
            rfmscRep.SaveToRepository("Auditing", velvatix.Helper.Compressor.Compress(sqlText.ToString), False)

            Return audited.Count

        End Function
        Private Shared Function GetAuditingDic() As Dictionary(Of String, String)
            ' Reloads when nothing is cached or the entity has changed. Example: cache loaded for
            ' entity A, context switches to B, and the next call rereads the repository for B.
            If _auditingDic Is Nothing OrElse Not _DTB.Equals(velvatix.Helper.Context.velvatixContext.CurrentBECode) Then
                _DTB = velvatix.Helper.Context.velvatixContext.CurrentBECode
                _auditingDic = New Dictionary(Of String, String)
                Dim rfmscRep As RFMSCRepository = New RFMSCRepository
                Dim rd = rfmscRep.LoadFromRepository("Auditing", False)
                fillDic(velvatix.Helper.Compressor.Decompress(rd), _auditingDic)
            End If
            Return _auditingDic
        End Function
        Private Shared Sub fillDic(ByVal rawData As String, ByVal pDic As Dictionary(Of String, String))
            Try
                ' No stored data leaves the dictionary empty, so every type reads as not audited.
                If String.IsNullOrEmpty(rawData) Then Return
                Dim data = XElement.Parse(rawData)
                For Each item As XElement In data.Descendants(XName.Get("aud"))

                    Dim typeCode As String = velvatix.Helper.StrUtilities.DNz(item.@t, String.Empty).Trim
                    Dim auditFlag As String = velvatix.Helper.StrUtilities.DNz(item.@a, String.Empty).Trim
                    ' An entry is kept only if t is non-empty, it is the first occurrence of that
                    ' code, and a equals "Y" ignoring case.
                    If Not String.IsNullOrEmpty(typeCode) AndAlso Not pDic.ContainsKey(typeCode) AndAlso auditFlag.Equals("Y", StringComparison.OrdinalIgnoreCase) Then
                        pDic.Add(typeCode, auditFlag)
                    End If
                Next
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log("Error when parsing field CanRead data.")
                velvatix.Helper.TextLogger.Log(ex.Message)
                velvatix.Helper.TextLogger.Log(rawData)
            End Try
        End Sub
        Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
            Return velvatix.Helper.Action.CommandOf(shortcut)
        End Function

        Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
            Return velvatix.Helper.SatResourceProxy.ResStr("Mark item to enable audit trail")
        End Function

        Public Function IconName() As String Implements IQueryWorkSheet.IconName
            Return "Audit"
        End Function

        Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
            Return "AuditTrail"
        End Function

        Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
            Return New String() {"Amend", "SaveQD", "Seperator", "Report", "Excel", "|", "ClearDown"}
        End Function

        Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
            Return GetType(AUD).ToClassSchemaName
        End Function

        Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
            ' Saving first and then clearing the cache makes the next Audit or LoadData reread the
            ' newly stored set.
            Dim myReturnValue = Save()
            InvalidateCache()
            Return myReturnValue
        End Function
        Public Shared Sub InvalidateCache()
            ' Leaves _DTB as it is; setting the dictionary to Nothing is enough to force a reload.
            _auditingDic = Nothing
        End Sub
        Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
            'all AUD are persistency
        End Sub


    End Class


End Namespace
