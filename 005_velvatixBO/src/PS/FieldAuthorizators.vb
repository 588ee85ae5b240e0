' Collects the String and Decimal properties of business classes into a list of per-field read and
' write flags for one operator group, and stores the denied ones. A new instance is bound to the
' current business entity and the current user's role. LoadData sets the group, can build the
' field list by reflection, and marks a field "N" where the authorization info denies it. Save
' writes the denied fields as compressed XML under two repository keys. The IQueryWorkSheet
' members let a worksheet host show the list and reach Save through PostRevision.
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports System.Reflection
Imports Csla

Namespace PS
Public Class FieldAuthorizators
    Inherits List(Of FieldAuthorizator)
    Implements IQueryWorkSheet

#Region "Constructor"
    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub New()
        ' The business entity is captured once here, so Save can refuse to write settings into a
        ' different entity later.
        _DTB = velvatixContext.CurrentBECode()
        ' The default group is the current user's role; LoadData replaces it with the group being
        ' edited.
        _OG = UsrMan.ODInfoList.GetODInfo(velvatixContext.CurrentUserCode()).RoleId
    End Sub
#End Region

#Region "Properties"
    Private _DTB As String = String.Empty
    ''' <summary>
    ''' Settings will be saved for this operator group
    ''' </summary>
    ''' <remarks></remarks>
    Private _OG As String = String.Empty
#End Region

    Public Shared Function EmptyAuthorizators() As FieldAuthorizators
        Return New FieldAuthorizators
    End Function

    ''' <summary>
    ''' Saving
    ''' </summary>
    ''' <remarks></remarks>
    Function Save() As Integer
        ' If the user has switched business entity since this list was created, Save stops with a
        ' business-rule error and writes nothing.
        If Not _DTB.Equals(velvatixContext.CurrentBECode()) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Editing Field Authorization is created for Business Entity {0}. You are in {1} now."), _DTB, velvatixContext.CurrentBECode())

        Dim _rep As New RFMSCRepository
        ' Only denied fields are written, so the XML holds just entries whose flag is "N".
        Dim _fas = From _fa In Me Where _fa.CanRead = "N" Select _fa
        Dim _fasXML = New XElement("FieldsCanRead", From _fa In _fas.ToList Select <fa k=<%= _fa.FieldId %> v=<%= _fa.CanRead %>></fa>)

        ' The key is the operator group fitted to five characters with spaces, plus a suffix; the
        ' CanWrite key uses the same prefix.
        _rep.SaveToRepository(StrUtilities.FitRight(_OG, 5, " "c) & "_CanRead", Compressor.Compress(_fasXML.ToString), False)

        Dim _fasr = From _fa In Me Where _fa.CanWrite = "N" Select _fa
        Dim _fasXMLr = New XElement("FieldsCanWrite", From _fa In _fasr.ToList Select <fa k=<%= _fa.FieldId %> v=<%= _fa.CanWrite %>></fa>)
        _rep.SaveToRepository(StrUtilities.FitRight(_OG, 5, " "c) & "_CanWrite", Compressor.Compress(_fasXMLr.ToString), False)

        ' The queries run again here, so the count matches what was saved, e.g. 3 read-denied plus
        ' 2 write-denied fields returns 5.
        Return _fas.ToList.Count + _fasr.ToList.Count
    End Function

    ''' <summary>
    ''' Builds the list of fields, of the business objects of this assembly and the other BO assemblies
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Build()
        Dim _allfields As New Dictionary(Of String, Boolean)
        ' Distinct scans this assembly only once even if the other list also contains it.
        For Each _a As System.Reflection.Assembly In {GetType(FieldAuthorizators).Assembly}.Concat(velvatixAssemblies.GetLanletec_BO_Assemblies).Distinct
            For Each _t As System.Type In _a.GetTypes
                ' Only the direct base type's name is checked, so deeper subclasses are skipped.
                If _t.IsClass AndAlso _t.BaseType IsNot Nothing AndAlso _t.BaseType.Name.StartsWith("BusinessBase") Then
                    For Each _p As System.Reflection.PropertyInfo In _t.GetProperties()
                        If _p.PropertyType.Name.Equals("String") OrElse _p.PropertyType.Name.Equals("Decimal") Then
                            Dim _key As String = String.Format("{0}.{1}", _t.ToClassSchemaName, _p.Name)
                            ' The first type to produce a class-and-property key wins; later
                            ' duplicates are ignored.
                            If Not _allfields.ContainsKey(_key) Then
                                _allfields.Add(_key, False)
                                Dim _fa = New FieldAuthorizator(_t, _p.Name, _p.CanWrite)
                                Me.Add(_fa)
                            End If
                        End If
                    Next
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Loading data from database
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadData(pOperatorGroup As String, Optional NeedBuild As Boolean = True)
        _OG = pOperatorGroup
        ' The dictionary in Build is local, so pass False when the list already holds fields.
        If NeedBuild Then Build()
        ' The cache is cleared before the group is set, so the lookups below read fresh settings.
        FieldAuthorizatorInfo.InvalidateCache()
        FieldAuthorizatorInfo.OG = pOperatorGroup
        For Each _f In Me
            ' Flags are reset first, so a field ends up "N" only if the current settings deny it.
            _f.CanRead = String.Empty
            _f.CanWrite = String.Empty
            If Not FieldAuthorizatorInfo.CanRead(_f.CheckingClass, _f.FieldName, _OG) Then _f.CanRead = "N"
            If Not FieldAuthorizatorInfo.CanWrite(_f.CheckingClass, _f.FieldName, _OG) Then _f.CanWrite = "N"
        Next
    End Sub

    Function SearchFor(search As String) As FieldAuthorizators
        ' The new list runs the constructor again, so its group is the current user's role, not
        ' the group loaded here.
        Dim _result As New FieldAuthorizators

        For Each _b In Me
            ' Contains is case-sensitive; matches are the same objects, not copies.
            If _b.TypeCode.Contains(search) OrElse _b.TypeName.Contains(search) OrElse _b.FieldName.Contains(search) OrElse _b.FieldDescription.Contains(search) Then _result.Add(_b)
        Next

        Return _result
    End Function

#Region "IQueryWorkSheet"
    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Format(SatResourceProxy.ResStr("For operator group: {0}"), _OG)
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "OP"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return String.Empty
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Amend", "SaveQD"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return "velvatix.BO.PS.FLDA"
    End Function

    Public Function PostRevision(Optional zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        ' The count returned by Save is passed back to the host.
        Return Save()
    End Function

    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll

    End Sub
#End Region
End Class
End Namespace
