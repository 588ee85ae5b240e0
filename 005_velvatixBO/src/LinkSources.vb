Imports System.Reflection
Imports velvatix.Helper

''' <summary>
''' Where the values of a lookup come from. A source code names an analysis category (its
''' LOOKUP items), or a list of business objects: code X is XInfoList.GetXInfoList(). A field is
''' linked to its source by the category mapping (CATMAP), else by its own name.
''' </summary>
Public NotInheritable Class LinkSources

    Private Sub New()
    End Sub

    ''' <summary>The source codes of the lists that lookups use most, as CATMAP's help shows them.</summary>
    Public NotInheritable Class LinkCode
        Public Const CATEGORY As String = "CATEGORY"
        Public Const CATMAP As String = "CATMAP"
        Public Const ICON As String = "ICON"
        Public Const NC As String = "NC"
        Public Const ND As String = "ND"
        Public Const QD As String = "QD"
        Public Const TMPL As String = "TMPL"

        Private Sub New()
        End Sub

        Public Shared Function GetMyConst() As List(Of String)
            Return GetType(LinkCode).GetFields(BindingFlags.Public Or BindingFlags.Static).Where(Function(f) f.IsLiteral).Select(Function(f) CStr(f.GetValue(Nothing))).ToList()
        End Function
    End Class

    ''' <summary>The source of a field (its name, without a leading @): its CATMAP category, else the name when it is a source; else empty.</summary>
    Public Shared Function GetSourceCodeByKey(ByVal key As String) As String
        If String.IsNullOrEmpty(key) Then Return String.Empty
        Dim map As CATMAPInfo = Nothing
        If CATMAPInfoList.ContainsCode(key, map) Then Return map.LookupCategory
        If CATEGORYInfoList.ContainsCode(key) OrElse ListFactory(key) IsNot Nothing Then Return key
        Return String.Empty
    End Function

    ''' <summary>The items of a source: a category's LOOKUP items, else the XInfoList of code X; an empty list for an unknown code.</summary>
    Public Shared Function DetectInfoListBySourceCode(ByVal code As String) As IList
        If String.IsNullOrEmpty(code) Then Return New List(Of SimpleInfo)
        If CATEGORYInfoList.ContainsCode(code) Then Return LOOKUPInfoList.GetLOOKUPInfoList_ByCategory(code)
        Dim factory = ListFactory(code)
        If factory Is Nothing Then Return New List(Of SimpleInfo)
        Try
            Return CType(factory.Invoke(Nothing, Nothing), IList)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>
    ''' The items a lookup link names: QD?id=Q1&amp;P1=x the rows of a query (its first columns code
    ''' and description), any other code its source (DetectInfoListBySourceCode).
    ''' </summary>
    Public Shared Function BuilInfoListFromURL(ByVal url As String) As Object
        Dim args As New velvatixCmdArgs(url)
        If String.Equals(args.ShortCut, LinkCode.QD, StringComparison.OrdinalIgnoreCase) Then
            Dim parameters = args.GetNonEmptyDictionary().Where(Function(p) p.Key <> "id" AndAlso p.Key.Length > 0).Select(Function(p) p.Key & "=" & p.Value)
            Dim qd = FlexelReporter.Tag2QD(args.ID & "?" & String.Join("&", parameters))
            Return SimpleInfoLists.ReadInfoListFromDataTable(FlexelReporter.QD2Datatable(qd))
        End If
        Return DetectInfoListBySourceCode(args.ShortCut)
    End Function

    ''' <summary>The shared GetXInfoList of type XInfoList, or Nothing.</summary>
    Private Shared Function ListFactory(ByVal code As String) As MethodInfo
        Dim t = BOFactory.GetBOType(code & "InfoList")
        If t Is Nothing Then Return Nothing
        Return t.GetMethod("Get" & t.Name, BindingFlags.Public Or BindingFlags.Static, Nothing, Type.EmptyTypes, Nothing)
    End Function
End Class
