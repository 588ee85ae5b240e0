Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports DForm
Imports DForm.DataManager
Imports velvatix.Helper.Action
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports System.Xml.Linq
Imports System.Collections.Generic
Imports Csla
Imports Csla.Serialization
Imports velvatix.FMS
Imports velvatix.UsrMan

Namespace PS

Public Class FieldAuthorizator
    Inherits ReadOnlyBase(Of FieldAuthorizator)


    Private _typeName As Type
    Private _fieldName As String = String.Empty
    Private _canRead As String = String.Empty
    Private _canWrite As String = String.Empty

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}.{1}", _typeName.ToClassSchemaName, _fieldName)
    End Function

    Public Function FieldId() As String
        Return GetIdValue.ToString
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return GetIdValue.GetHashCode
    End Function
    Private Sub New()
        ' Blocks creation without a class, because the id is built from it.
        ExceptionThower.BusinessRuleStop("no use empty constructor")
    End Sub

    Public Sub New(pCheckingClass As Type, pFieldName As String, pCanWrite As Boolean)
        _typeName = pCheckingClass
        _fieldName = pFieldName
        ' R marks the field read-only, and the CanWrite setter will not replace it.
        If Not pCanWrite Then _canWrite = "R"
    End Sub
    Public ReadOnly Property TypeName As String
        Get
            Return SatResourceProxy.ResStr(TypeCode.Leaf)
        End Get
    End Property

    Public ReadOnly Property TypeCode As String
        Get
            Return _typeName.ToClassSchemaName
        End Get
    End Property
    Public ReadOnly Property CheckingClass As Type
        Get
            Return _typeName
        End Get
    End Property
    Public ReadOnly Property FieldName As String
        Get
            Return _fieldName
        End Get
    End Property
    Friend ReadOnly Property FieldDescription As String
        Get
            Return SatResourceProxy.ResStr(_fieldName)
        End Get
    End Property
    Public ReadOnly Property Hash() As Integer
        Get
            Return GetHashCode()
        End Get
    End Property

    Public Property CanRead() As String
        Get
            Return _canRead
        End Get
        Set(value As String)
            ' Null becomes empty, and values are stored trimmed and upper-cased.
            value = Nz(value, String.Empty).ToUpper.Trim
            If Not _canRead.Equals(value) Then _canRead = value
        End Set
    End Property

    Public Property CanWrite() As String
        Get
            Return _canWrite
        End Get
        Set(value As String)
            ' Once the field is read-only, later assignments here are ignored.
            If _canWrite = "R" Then Return
            value = Nz(value, String.Empty).ToUpper.Trim
            If Not _canWrite.Equals(value) Then _canWrite = value

        End Set
    End Property

End Class

Public Class FieldAuthorizatorInfo
    ''' <summary>
    ''' This is Shared for the whole process, while the dictionaries, with the entity and role they
    ''' were loaded for, are kept per client in ClientContext.
    ''' </summary>
    Private Shared _og As String = String.Empty
    ''' <summary>
    ''' Changing the role drops both cached dictionaries, so the next check reloads them.
    ''' </summary>
    Public Shared Property OG As String
        Get
            Return _og
        End Get
        Set(value As String)
            value = Nz(value, String.Empty)
            If Not _og.Equals(value) Then
                _og = value
                InvalidateCache()
            End If

        End Set
    End Property
    ''' <summary>
    ''' True when the current role has neither read nor write rules, which includes stored data that
    ''' is missing or cannot be parsed.
    ''' </summary>
    Public Shared Function NoAuthorizationRequired() As Boolean
        Return ((GetCanReadDic().Count = 0) AndAlso (GetCanWriteDic().Count = 0))

    End Function

    ''' <summary>
    ''' Reloads when nothing is cached, the business entity has changed, or the role differs from
    ''' the last one loaded. It also reloads the write dictionary, so both belong to the same role
    ''' and entity.
    ''' </summary>
    Private Shared Function GetCanReadDic(Optional Role As String = "") As Dictionary(Of String, String)

        If String.IsNullOrEmpty(Role) Then Role = ODInfoList.GetODInfo(velvatixContext.CurrentUserCode).RoleId
        Dim tmpROLE As Dictionary(Of String, String) = CType(ApplicationContext.ClientContext("__canReadDic_"), Dictionary(Of String, String))
        ' if the entity or role is changed, cannot use previous DIC
        If tmpROLE Is Nothing OrElse Not String.Equals(CStr(ApplicationContext.ClientContext("__faDTB_")), velvatixContext.CurrentBECode) OrElse Not String.Equals(CStr(ApplicationContext.ClientContext("__faOG_")), Role) Then
            _og = Role
            ApplicationContext.ClientContext("__faDTB_") = velvatixContext.CurrentBECode
            ApplicationContext.ClientContext("__faOG_") = Role
            tmpROLE = New Dictionary(Of String, String)

            Dim lrms As New RFMSCRepository
            ' The key is the role fitted to five characters followed
            ' by _CanRead. The stored data is decompressed before it is parsed.
            Dim zRaw As String = lrms.LoadFromRepository(velvatix.Helper.StrUtilities.FitRight(Role, 5, " "c) & "_" & "CanRead", False)
            FieldAuthorizatorInfo.fillDic(Compressor.Decompress(zRaw), tmpROLE)
            ApplicationContext.ClientContext("__canReadDic_") = tmpROLE

            Dim tmpWrite As New Dictionary(Of String, String)
            Dim rawWrite As String = lrms.LoadFromRepository(velvatix.Helper.StrUtilities.FitRight(Role, 5, " "c) & "_" & "CanWrite", False)
            FieldAuthorizatorInfo.fillDic(Compressor.Decompress(rawWrite), tmpWrite)
            ApplicationContext.ClientContext("__canWriteDic_") = tmpWrite

        End If

        Return tmpROLE

    End Function

    ''' <summary>
    ''' Reloads the write dictionary under the same conditions as GetCanReadDic, and drops the read
    ''' dictionary so that it is reloaded for the same role and entity.
    ''' </summary>
    Private Shared Function GetCanWriteDic(Optional Role As String = "") As Dictionary(Of String, String)
        If String.IsNullOrEmpty(Role) Then Role = ODInfoList.GetODInfo(velvatixContext.CurrentUserCode).RoleId
        Dim tmpROLE As Dictionary(Of String, String) = CType(ApplicationContext.ClientContext("__canWriteDic_"), Dictionary(Of String, String))

        ' if the entity or role is changed, cannot use previous DIC
        If tmpROLE Is Nothing OrElse Not String.Equals(CStr(ApplicationContext.ClientContext("__faDTB_")), velvatixContext.CurrentBECode) OrElse Not String.Equals(CStr(ApplicationContext.ClientContext("__faOG_")), Role) Then
            _og = Role
            ApplicationContext.ClientContext("__faDTB_") = velvatixContext.CurrentBECode
            ApplicationContext.ClientContext("__faOG_") = Role
            tmpROLE = New Dictionary(Of String, String)

            Dim lrms As New RFMSCRepository
            Dim raw As String = lrms.LoadFromRepository(velvatix.Helper.StrUtilities.FitRight(Role, 5, " "c) & "_" & "CanWrite", False)
            FieldAuthorizatorInfo.fillDic(Compressor.Decompress(raw), tmpROLE)
            ApplicationContext.ClientContext("__canWriteDic_") = tmpROLE
            ApplicationContext.ClientContext("__canReadDic_") = Nothing

        End If

        Return tmpROLE

    End Function

    ''' <summary>
    ''' Reads every fa element at any depth, with k as the field key and v as the rule. Empty keys
    ''' are skipped and the first value for a key wins. On a parse error the failure is logged and
    ''' entries already added are kept, so any rule not yet read falls back to allowing.
    ''' </summary>
    Private Shared Sub fillDic(rawData As String, ByVal pDic As Dictionary(Of String, String))
        Try
            If String.IsNullOrEmpty(rawData) Then Return
            Dim xdoc As XElement = XElement.Parse(rawData)
            For Each item As XElement In xdoc...<fa>
                Dim k As String = DNz(item.@k, String.Empty)
                Dim v As String = DNz(item.@v, String.Empty)
                If (Not String.IsNullOrEmpty(k)) AndAlso Not pDic.ContainsKey(k) Then
                    pDic.Add(k, v)
                End If
            Next
        Catch ex As Exception
            TextLogger.Log("Error when parsing field CanRead data.")
            TextLogger.Log(ex.Message)
            TextLogger.Log(rawData)

        End Try

    End Sub
    Public Shared Function CanRead(pClass As Type, pPropertyName As String, Optional pOG As String = "") As Boolean
        If String.IsNullOrEmpty(pOG) Then pOG = ODInfoList.GetODInfo(velvatixContext.CurrentUserCode).RoleId
        ' Type.ToString gives the namespace-qualified name, which is the form the rule keys use.
        Return FieldAuthorizatorInfo.CanRead(pClass.ToString, pPropertyName, pOG)

    End Function

    Public Shared Function CanWrite(pClass As Type, pPropertyName As String, Optional pOG As String = "") As Boolean
        If String.IsNullOrEmpty(pOG) Then pOG = ODInfoList.GetODInfo(velvatixContext.CurrentUserCode).RoleId
        Return FieldAuthorizatorInfo.CanWrite(pClass.ToString, pPropertyName, pOG)

    End Function

    Public Shared Function CanRead(pClassFullName As String, pPropertyName As String, Optional pOG As String = "") As Boolean
        ' Keys are the class name in upper case with any trailing Info removed, a dot, then the
        ' property name in its own case. For example, velvatix.BO.PS.UTRInfo and Name give
        ' VELVATIX.BO.PS.UTR.Name, so a class and its Info class share the same rules.
        pClassFullName = Regex.Replace(pClassFullName, "Info$", String.Empty, RegexOptions.IgnoreCase).ToUpper
        Dim fullname As String = String.Format("{0}.{1}", pClassFullName, pPropertyName)
        If String.IsNullOrEmpty(pOG) Then pOG = ODInfoList.GetODInfo(velvatixContext.CurrentUserCode).RoleId
        ' A field with no entry is allowed, so rules can only restrict access.
        If Not GetCanReadDic(pOG).ContainsKey(fullname) Then Return True
        Return Not GetCanReadDic(pOG).Item(fullname).MatchesRegExp("N", True)

    End Function

    Public Shared Function CanWrite(pClassFullName As String, pPropertyName As String, Optional pOG As String = "") As Boolean
        pClassFullName = Regex.Replace(pClassFullName, "Info$", String.Empty, RegexOptions.IgnoreCase).ToUpper
        Dim fullname As String = String.Format("{0}.{1}", pClassFullName, pPropertyName)
        If String.IsNullOrEmpty(pOG) Then pOG = ODInfoList.GetODInfo(velvatixContext.CurrentUserCode).RoleId
        If Not GetCanWriteDic(pOG).ContainsKey(fullname) Then Return True
        ' Both N and R deny writing, so a field marked read-only stays readable but is never
        ' written.
        Return Not GetCanWriteDic(pOG).Item(fullname).MatchesRegExp("N|R", True)


    End Function

    ''' <summary>
    ''' The next check reloads both dictionaries from the repository.
    ''' </summary>
    Public Shared Sub InvalidateCache()
        ApplicationContext.ClientContext("__canReadDic_") = Nothing
        ApplicationContext.ClientContext("__canWriteDic_") = Nothing
    End Sub
    ''' <summary>
    ''' For Post
    ''' </summary>
    Public Shared Sub ApplyToDataTableBeforeWrite(pDt As DataTable, pClassName As String)
        Try
            If pDt Is Nothing Then Return
            If String.IsNullOrEmpty(pClassName) Then Return

            Dim tmpList As New List(Of Integer)
            Dim dic As Dictionary(Of String, Integer) = pDt.MyColumns

            For Each kvp As KeyValuePair(Of String, Integer) In dic

                ' A column is kept only if the current role may both read and write it.
                If CanRead(pClassName, kvp.Key, String.Empty) AndAlso CanWrite(pClassName, kvp.Key, String.Empty) Then Continue For

                '' not Can read or Write
                tmpList.Add(kvp.Value)
                TextLogger.Debug("Field authorization do not allow importing to property {0}.{1}. Exclude column {1} from importing datatable", pClassName, kvp.Key)

            Next
            ' Columns are removed from the highest index down, so earlier removals do not shift
            ' the indexes still to be removed.
            For Each i As Integer In tmpList.OrderByDescending(Function(x) x)
                pDt.Columns.RemoveAt(i)
            Next

        Catch ex As Exception
            TextLogger.Log("Apply authorization to datatable failed")
            TextLogger.Log(ex)
            Throw

        End Try
    End Sub
    ''' <summary>
    ''' Columns the current role may not read are deleted, or else masked: String columns get the
    ''' hidden_content text and Decimal columns get 0. Columns of other types keep their values
    ''' unless they are deleted.
    ''' </summary>
    Public Shared Sub ApplyToDataTableAfterReading(pDt As DataTable, pClassName As String, Optional DeleteProhibitedCols As Boolean = False)
        Try
            If pDt Is Nothing Then Return
            If String.IsNullOrEmpty(pClassName) Then Return

            Dim hiddencontent As String = SatResourceProxy.ResStr("hidden_content")
            Dim tmpList As New List(Of Integer)
            Dim dic As Dictionary(Of String, Integer) = pDt.MyColumns
            For Each kvp As KeyValuePair(Of String, Integer) In dic

                If CanRead(pClassName, kvp.Key, String.Empty) Then Continue For

                '' Can not read
                tmpList.Add(kvp.Value)

            Next
            ' Highest index first, so RemoveAt does not shift the indexes still to come.
            For Each i As Integer In tmpList.OrderByDescending(Function(x) x)
                If DeleteProhibitedCols Then
                    pDt.Columns.RemoveAt(i)
                ElseIf pDt.Columns(i).DataType Is GetType(String) Then
                    For Each r As DataRow In pDt.Rows
                        r(i) = hiddencontent
                    Next

                ElseIf pDt.Columns(i).DataType Is GetType(Decimal) Then
                    For Each r As DataRow In pDt.Rows
                        r(i) = 0
                    Next
                End If
            Next

        Catch ex As Exception
            TextLogger.Log("Apply authorization to datatable failed")
            TextLogger.Log(ex)
            Throw

        End Try


    End Sub


End Class

End Namespace
