Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper

''' <summary>
''' The ten parameters a user command (CMD) or a business form (PBF) asks the user for before it
''' runs. Pn is the prompt of parameter n (an empty prompt means it is not asked), LookupPn the
''' code of the lookup list offered for it, RegexPn the pattern the answer must match and
''' PnMultiValue whether several values may be picked (stored as Y or empty). They are the columns P1..P10,
''' LOOKUP_P1..10, REGEX_P1..10 and P1_MULTI_VALUE..10 of the object's table.
''' </summary>
<Serializable()> _
Public MustInherit Class CommandParametersBase(Of T As CommandParametersBase(Of T))
    Inherits BusinessBase(Of T)

#Region " Parameters "
    Private _p1 As String = String.Empty
    Public Property P1() As String
        Get
            Return _p1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P1", True)
            If value Is Nothing Then value = String.Empty
            If Not _p1.Equals(value) Then
                _p1 = value
                PropertyHasChanged("P1")
            End If
        End Set
    End Property

    Private _p2 As String = String.Empty
    Public Property P2() As String
        Get
            Return _p2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P2", True)
            If value Is Nothing Then value = String.Empty
            If Not _p2.Equals(value) Then
                _p2 = value
                PropertyHasChanged("P2")
            End If
        End Set
    End Property

    Private _p3 As String = String.Empty
    Public Property P3() As String
        Get
            Return _p3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P3", True)
            If value Is Nothing Then value = String.Empty
            If Not _p3.Equals(value) Then
                _p3 = value
                PropertyHasChanged("P3")
            End If
        End Set
    End Property

    Private _p4 As String = String.Empty
    Public Property P4() As String
        Get
            Return _p4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P4", True)
            If value Is Nothing Then value = String.Empty
            If Not _p4.Equals(value) Then
                _p4 = value
                PropertyHasChanged("P4")
            End If
        End Set
    End Property

    Private _p5 As String = String.Empty
    Public Property P5() As String
        Get
            Return _p5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P5", True)
            If value Is Nothing Then value = String.Empty
            If Not _p5.Equals(value) Then
                _p5 = value
                PropertyHasChanged("P5")
            End If
        End Set
    End Property

    Private _p6 As String = String.Empty
    Public Property P6() As String
        Get
            Return _p6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P6", True)
            If value Is Nothing Then value = String.Empty
            If Not _p6.Equals(value) Then
                _p6 = value
                PropertyHasChanged("P6")
            End If
        End Set
    End Property

    Private _p7 As String = String.Empty
    Public Property P7() As String
        Get
            Return _p7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P7", True)
            If value Is Nothing Then value = String.Empty
            If Not _p7.Equals(value) Then
                _p7 = value
                PropertyHasChanged("P7")
            End If
        End Set
    End Property

    Private _p8 As String = String.Empty
    Public Property P8() As String
        Get
            Return _p8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P8", True)
            If value Is Nothing Then value = String.Empty
            If Not _p8.Equals(value) Then
                _p8 = value
                PropertyHasChanged("P8")
            End If
        End Set
    End Property

    Private _p9 As String = String.Empty
    Public Property P9() As String
        Get
            Return _p9
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P9", True)
            If value Is Nothing Then value = String.Empty
            If Not _p9.Equals(value) Then
                _p9 = value
                PropertyHasChanged("P9")
            End If
        End Set
    End Property

    Private _p10 As String = String.Empty
    Public Property P10() As String
        Get
            Return _p10
        End Get
        Set(ByVal value As String)
            CanWriteProperty("P10", True)
            If value Is Nothing Then value = String.Empty
            If Not _p10.Equals(value) Then
                _p10 = value
                PropertyHasChanged("P10")
            End If
        End Set
    End Property

    Private _lookupP1 As String = String.Empty
    Public Property LookupP1() As String
        Get
            Return _lookupP1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookupP1", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupP1.Equals(value) Then
                _lookupP1 = value
                PropertyHasChanged("LookupP1")
            End If
        End Set
    End Property

    Private _lookupP2 As String = String.Empty
    Public Property LookupP2() As String
        Get
            Return _lookupP2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookupP2", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupP2.Equals(value) Then
                _lookupP2 = value
                PropertyHasChanged("LookupP2")
            End If
        End Set
    End Property

    Private _lookupP3 As String = String.Empty
    Public Property LookupP3() As String
        Get
            Return _lookupP3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookupP3", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupP3.Equals(value) Then
                _lookupP3 = value
                PropertyHasChanged("LookupP3")
            End If
        End Set
    End Property

    Private _lookupP4 As String = String.Empty
    Public Property LookupP4() As String
        Get
            Return _lookupP4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookupP4", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupP4.Equals(value) Then
                _lookupP4 = value
                PropertyHasChanged("LookupP4")
            End If
        End Set
    End Property

    Private _lookupP5 As String = String.Empty
    Public Property LookupP5() As String
        Get
            Return _lookupP5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookupP5", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupP5.Equals(value) Then
                _lookupP5 = value
                PropertyHasChanged("LookupP5")
            End If
        End Set
    End Property

    Private _lookupP6 As String = String.Empty
    Public Property LookupP6() As String
        Get
            Return _lookupP6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookupP6", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupP6.Equals(value) Then
                _lookupP6 = value
                PropertyHasChanged("LookupP6")
            End If
        End Set
    End Property

    Private _lookupP7 As String = String.Empty
    Public Property LookupP7() As String
        Get
            Return _lookupP7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookupP7", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupP7.Equals(value) Then
                _lookupP7 = value
                PropertyHasChanged("LookupP7")
            End If
        End Set
    End Property

    Private _lookupP8 As String = String.Empty
    Public Property LookupP8() As String
        Get
            Return _lookupP8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookupP8", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupP8.Equals(value) Then
                _lookupP8 = value
                PropertyHasChanged("LookupP8")
            End If
        End Set
    End Property

    Private _lookupP9 As String = String.Empty
    Public Property LookupP9() As String
        Get
            Return _lookupP9
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookupP9", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupP9.Equals(value) Then
                _lookupP9 = value
                PropertyHasChanged("LookupP9")
            End If
        End Set
    End Property

    Private _lookupP10 As String = String.Empty
    Public Property LookupP10() As String
        Get
            Return _lookupP10
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookupP10", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookupP10.Equals(value) Then
                _lookupP10 = value
                PropertyHasChanged("LookupP10")
            End If
        End Set
    End Property

    Private _regexP1 As String = String.Empty
    Public Property RegexP1() As String
        Get
            Return _regexP1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RegexP1", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexP1.Equals(value) Then
                _regexP1 = value
                PropertyHasChanged("RegexP1")
            End If
        End Set
    End Property

    Private _regexP2 As String = String.Empty
    Public Property RegexP2() As String
        Get
            Return _regexP2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RegexP2", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexP2.Equals(value) Then
                _regexP2 = value
                PropertyHasChanged("RegexP2")
            End If
        End Set
    End Property

    Private _regexP3 As String = String.Empty
    Public Property RegexP3() As String
        Get
            Return _regexP3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RegexP3", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexP3.Equals(value) Then
                _regexP3 = value
                PropertyHasChanged("RegexP3")
            End If
        End Set
    End Property

    Private _regexP4 As String = String.Empty
    Public Property RegexP4() As String
        Get
            Return _regexP4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RegexP4", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexP4.Equals(value) Then
                _regexP4 = value
                PropertyHasChanged("RegexP4")
            End If
        End Set
    End Property

    Private _regexP5 As String = String.Empty
    Public Property RegexP5() As String
        Get
            Return _regexP5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RegexP5", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexP5.Equals(value) Then
                _regexP5 = value
                PropertyHasChanged("RegexP5")
            End If
        End Set
    End Property

    Private _regexP6 As String = String.Empty
    Public Property RegexP6() As String
        Get
            Return _regexP6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RegexP6", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexP6.Equals(value) Then
                _regexP6 = value
                PropertyHasChanged("RegexP6")
            End If
        End Set
    End Property

    Private _regexP7 As String = String.Empty
    Public Property RegexP7() As String
        Get
            Return _regexP7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RegexP7", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexP7.Equals(value) Then
                _regexP7 = value
                PropertyHasChanged("RegexP7")
            End If
        End Set
    End Property

    Private _regexP8 As String = String.Empty
    Public Property RegexP8() As String
        Get
            Return _regexP8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RegexP8", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexP8.Equals(value) Then
                _regexP8 = value
                PropertyHasChanged("RegexP8")
            End If
        End Set
    End Property

    Private _regexP9 As String = String.Empty
    Public Property RegexP9() As String
        Get
            Return _regexP9
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RegexP9", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexP9.Equals(value) Then
                _regexP9 = value
                PropertyHasChanged("RegexP9")
            End If
        End Set
    End Property

    Private _regexP10 As String = String.Empty
    Public Property RegexP10() As String
        Get
            Return _regexP10
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RegexP10", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexP10.Equals(value) Then
                _regexP10 = value
                PropertyHasChanged("RegexP10")
            End If
        End Set
    End Property

    Private _p1MultiValue As String = String.Empty
    Public Property P1MultiValue() As Boolean
        Get
            Return _p1MultiValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("P1MultiValue", True)
            If (_p1MultiValue = "Y") <> value Then
                _p1MultiValue = If(value, "Y", String.Empty)
                PropertyHasChanged("P1MultiValue")
            End If
        End Set
    End Property

    Private _p2MultiValue As String = String.Empty
    Public Property P2MultiValue() As Boolean
        Get
            Return _p2MultiValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("P2MultiValue", True)
            If (_p2MultiValue = "Y") <> value Then
                _p2MultiValue = If(value, "Y", String.Empty)
                PropertyHasChanged("P2MultiValue")
            End If
        End Set
    End Property

    Private _p3MultiValue As String = String.Empty
    Public Property P3MultiValue() As Boolean
        Get
            Return _p3MultiValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("P3MultiValue", True)
            If (_p3MultiValue = "Y") <> value Then
                _p3MultiValue = If(value, "Y", String.Empty)
                PropertyHasChanged("P3MultiValue")
            End If
        End Set
    End Property

    Private _p4MultiValue As String = String.Empty
    Public Property P4MultiValue() As Boolean
        Get
            Return _p4MultiValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("P4MultiValue", True)
            If (_p4MultiValue = "Y") <> value Then
                _p4MultiValue = If(value, "Y", String.Empty)
                PropertyHasChanged("P4MultiValue")
            End If
        End Set
    End Property

    Private _p5MultiValue As String = String.Empty
    Public Property P5MultiValue() As Boolean
        Get
            Return _p5MultiValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("P5MultiValue", True)
            If (_p5MultiValue = "Y") <> value Then
                _p5MultiValue = If(value, "Y", String.Empty)
                PropertyHasChanged("P5MultiValue")
            End If
        End Set
    End Property

    Private _p6MultiValue As String = String.Empty
    Public Property P6MultiValue() As Boolean
        Get
            Return _p6MultiValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("P6MultiValue", True)
            If (_p6MultiValue = "Y") <> value Then
                _p6MultiValue = If(value, "Y", String.Empty)
                PropertyHasChanged("P6MultiValue")
            End If
        End Set
    End Property

    Private _p7MultiValue As String = String.Empty
    Public Property P7MultiValue() As Boolean
        Get
            Return _p7MultiValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("P7MultiValue", True)
            If (_p7MultiValue = "Y") <> value Then
                _p7MultiValue = If(value, "Y", String.Empty)
                PropertyHasChanged("P7MultiValue")
            End If
        End Set
    End Property

    Private _p8MultiValue As String = String.Empty
    Public Property P8MultiValue() As Boolean
        Get
            Return _p8MultiValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("P8MultiValue", True)
            If (_p8MultiValue = "Y") <> value Then
                _p8MultiValue = If(value, "Y", String.Empty)
                PropertyHasChanged("P8MultiValue")
            End If
        End Set
    End Property

    Private _p9MultiValue As String = String.Empty
    Public Property P9MultiValue() As Boolean
        Get
            Return _p9MultiValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("P9MultiValue", True)
            If (_p9MultiValue = "Y") <> value Then
                _p9MultiValue = If(value, "Y", String.Empty)
                PropertyHasChanged("P9MultiValue")
            End If
        End Set
    End Property

    Private _p10MultiValue As String = String.Empty
    Public Property P10MultiValue() As Boolean
        Get
            Return _p10MultiValue = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("P10MultiValue", True)
            If (_p10MultiValue = "Y") <> value Then
                _p10MultiValue = If(value, "Y", String.Empty)
                PropertyHasChanged("P10MultiValue")
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Each answer pattern must be a regular expression, or the question could never be checked.
    ''' </summary>
    Protected Sub AddParameterRules()
        For i As Integer = 1 To 10
            ValidationRules.AddRule(AddressOf PatternIsValid, "RegexP" & i)
        Next
    End Sub

    Private Shared Function PatternIsValid(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim pattern As String = CStr(CallByName(target, e.PropertyName, CallType.Get))
        If String.IsNullOrEmpty(pattern) Then Return True
        Try
            Text.RegularExpressions.Regex.Match(String.Empty, pattern)
            Return True
        Catch ex As ArgumentException
            e.Description = String.Format(SatResourceProxy.ResStr("{0} is not a valid pattern"), pattern)
            Return False
        End Try
    End Function

    Protected Sub FetchParameters(ByVal dr As SafeDataReader)
        _p1 = dr.GetString("P1").TrimEnd()
        _p2 = dr.GetString("P2").TrimEnd()
        _p3 = dr.GetString("P3").TrimEnd()
        _p4 = dr.GetString("P4").TrimEnd()
        _p5 = dr.GetString("P5").TrimEnd()
        _p6 = dr.GetString("P6").TrimEnd()
        _p7 = dr.GetString("P7").TrimEnd()
        _p8 = dr.GetString("P8").TrimEnd()
        _p9 = dr.GetString("P9").TrimEnd()
        _p10 = dr.GetString("P10").TrimEnd()
        _lookupP1 = dr.GetString("LOOKUP_P1").TrimEnd()
        _lookupP2 = dr.GetString("LOOKUP_P2").TrimEnd()
        _lookupP3 = dr.GetString("LOOKUP_P3").TrimEnd()
        _lookupP4 = dr.GetString("LOOKUP_P4").TrimEnd()
        _lookupP5 = dr.GetString("LOOKUP_P5").TrimEnd()
        _lookupP6 = dr.GetString("LOOKUP_P6").TrimEnd()
        _lookupP7 = dr.GetString("LOOKUP_P7").TrimEnd()
        _lookupP8 = dr.GetString("LOOKUP_P8").TrimEnd()
        _lookupP9 = dr.GetString("LOOKUP_P9").TrimEnd()
        _lookupP10 = dr.GetString("LOOKUP_P10").TrimEnd()
        _regexP1 = dr.GetString("REGEX_P1").TrimEnd()
        _regexP2 = dr.GetString("REGEX_P2").TrimEnd()
        _regexP3 = dr.GetString("REGEX_P3").TrimEnd()
        _regexP4 = dr.GetString("REGEX_P4").TrimEnd()
        _regexP5 = dr.GetString("REGEX_P5").TrimEnd()
        _regexP6 = dr.GetString("REGEX_P6").TrimEnd()
        _regexP7 = dr.GetString("REGEX_P7").TrimEnd()
        _regexP8 = dr.GetString("REGEX_P8").TrimEnd()
        _regexP9 = dr.GetString("REGEX_P9").TrimEnd()
        _regexP10 = dr.GetString("REGEX_P10").TrimEnd()
        _p1MultiValue = dr.GetString("P1_MULTI_VALUE").TrimEnd()
        _p2MultiValue = dr.GetString("P2_MULTI_VALUE").TrimEnd()
        _p3MultiValue = dr.GetString("P3_MULTI_VALUE").TrimEnd()
        _p4MultiValue = dr.GetString("P4_MULTI_VALUE").TrimEnd()
        _p5MultiValue = dr.GetString("P5_MULTI_VALUE").TrimEnd()
        _p6MultiValue = dr.GetString("P6_MULTI_VALUE").TrimEnd()
        _p7MultiValue = dr.GetString("P7_MULTI_VALUE").TrimEnd()
        _p8MultiValue = dr.GetString("P8_MULTI_VALUE").TrimEnd()
        _p9MultiValue = dr.GetString("P9_MULTI_VALUE").TrimEnd()
        _p10MultiValue = dr.GetString("P10_MULTI_VALUE").TrimEnd()
    End Sub

    Protected Sub AddParameterParameters(ByVal cm As SqlCommand)
        cm.Parameters.AddWithValue("@P1", _p1.Trim())
        cm.Parameters.AddWithValue("@P2", _p2.Trim())
        cm.Parameters.AddWithValue("@P3", _p3.Trim())
        cm.Parameters.AddWithValue("@P4", _p4.Trim())
        cm.Parameters.AddWithValue("@P5", _p5.Trim())
        cm.Parameters.AddWithValue("@P6", _p6.Trim())
        cm.Parameters.AddWithValue("@P7", _p7.Trim())
        cm.Parameters.AddWithValue("@P8", _p8.Trim())
        cm.Parameters.AddWithValue("@P9", _p9.Trim())
        cm.Parameters.AddWithValue("@P10", _p10.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_P1", _lookupP1.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_P2", _lookupP2.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_P3", _lookupP3.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_P4", _lookupP4.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_P5", _lookupP5.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_P6", _lookupP6.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_P7", _lookupP7.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_P8", _lookupP8.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_P9", _lookupP9.Trim())
        cm.Parameters.AddWithValue("@LOOKUP_P10", _lookupP10.Trim())
        cm.Parameters.AddWithValue("@REGEX_P1", _regexP1.Trim())
        cm.Parameters.AddWithValue("@REGEX_P2", _regexP2.Trim())
        cm.Parameters.AddWithValue("@REGEX_P3", _regexP3.Trim())
        cm.Parameters.AddWithValue("@REGEX_P4", _regexP4.Trim())
        cm.Parameters.AddWithValue("@REGEX_P5", _regexP5.Trim())
        cm.Parameters.AddWithValue("@REGEX_P6", _regexP6.Trim())
        cm.Parameters.AddWithValue("@REGEX_P7", _regexP7.Trim())
        cm.Parameters.AddWithValue("@REGEX_P8", _regexP8.Trim())
        cm.Parameters.AddWithValue("@REGEX_P9", _regexP9.Trim())
        cm.Parameters.AddWithValue("@REGEX_P10", _regexP10.Trim())
        cm.Parameters.AddWithValue("@P1_MULTI_VALUE", _p1MultiValue)
        cm.Parameters.AddWithValue("@P2_MULTI_VALUE", _p2MultiValue)
        cm.Parameters.AddWithValue("@P3_MULTI_VALUE", _p3MultiValue)
        cm.Parameters.AddWithValue("@P4_MULTI_VALUE", _p4MultiValue)
        cm.Parameters.AddWithValue("@P5_MULTI_VALUE", _p5MultiValue)
        cm.Parameters.AddWithValue("@P6_MULTI_VALUE", _p6MultiValue)
        cm.Parameters.AddWithValue("@P7_MULTI_VALUE", _p7MultiValue)
        cm.Parameters.AddWithValue("@P8_MULTI_VALUE", _p8MultiValue)
        cm.Parameters.AddWithValue("@P9_MULTI_VALUE", _p9MultiValue)
        cm.Parameters.AddWithValue("@P10_MULTI_VALUE", _p10MultiValue)
    End Sub

End Class

''' <summary>
''' The read-only side of CommandParametersBase, for CMDInfo and PBFInfo.
''' </summary>
<Serializable()> _
Public MustInherit Class CommandParametersInfoBase(Of T As CommandParametersInfoBase(Of T))
    Inherits ReadOnlyBase(Of T)

#Region " Parameters "
    Private _p1 As String = String.Empty
    Public ReadOnly Property P1() As String
        Get
            Return _p1
        End Get
    End Property

    Private _p2 As String = String.Empty
    Public ReadOnly Property P2() As String
        Get
            Return _p2
        End Get
    End Property

    Private _p3 As String = String.Empty
    Public ReadOnly Property P3() As String
        Get
            Return _p3
        End Get
    End Property

    Private _p4 As String = String.Empty
    Public ReadOnly Property P4() As String
        Get
            Return _p4
        End Get
    End Property

    Private _p5 As String = String.Empty
    Public ReadOnly Property P5() As String
        Get
            Return _p5
        End Get
    End Property

    Private _p6 As String = String.Empty
    Public ReadOnly Property P6() As String
        Get
            Return _p6
        End Get
    End Property

    Private _p7 As String = String.Empty
    Public ReadOnly Property P7() As String
        Get
            Return _p7
        End Get
    End Property

    Private _p8 As String = String.Empty
    Public ReadOnly Property P8() As String
        Get
            Return _p8
        End Get
    End Property

    Private _p9 As String = String.Empty
    Public ReadOnly Property P9() As String
        Get
            Return _p9
        End Get
    End Property

    Private _p10 As String = String.Empty
    Public ReadOnly Property P10() As String
        Get
            Return _p10
        End Get
    End Property

    Private _lookupP1 As String = String.Empty
    Public ReadOnly Property LookupP1() As String
        Get
            Return _lookupP1
        End Get
    End Property

    Private _lookupP2 As String = String.Empty
    Public ReadOnly Property LookupP2() As String
        Get
            Return _lookupP2
        End Get
    End Property

    Private _lookupP3 As String = String.Empty
    Public ReadOnly Property LookupP3() As String
        Get
            Return _lookupP3
        End Get
    End Property

    Private _lookupP4 As String = String.Empty
    Public ReadOnly Property LookupP4() As String
        Get
            Return _lookupP4
        End Get
    End Property

    Private _lookupP5 As String = String.Empty
    Public ReadOnly Property LookupP5() As String
        Get
            Return _lookupP5
        End Get
    End Property

    Private _lookupP6 As String = String.Empty
    Public ReadOnly Property LookupP6() As String
        Get
            Return _lookupP6
        End Get
    End Property

    Private _lookupP7 As String = String.Empty
    Public ReadOnly Property LookupP7() As String
        Get
            Return _lookupP7
        End Get
    End Property

    Private _lookupP8 As String = String.Empty
    Public ReadOnly Property LookupP8() As String
        Get
            Return _lookupP8
        End Get
    End Property

    Private _lookupP9 As String = String.Empty
    Public ReadOnly Property LookupP9() As String
        Get
            Return _lookupP9
        End Get
    End Property

    Private _lookupP10 As String = String.Empty
    Public ReadOnly Property LookupP10() As String
        Get
            Return _lookupP10
        End Get
    End Property

    Private _regexP1 As String = String.Empty
    Public ReadOnly Property RegexP1() As String
        Get
            Return _regexP1
        End Get
    End Property

    Private _regexP2 As String = String.Empty
    Public ReadOnly Property RegexP2() As String
        Get
            Return _regexP2
        End Get
    End Property

    Private _regexP3 As String = String.Empty
    Public ReadOnly Property RegexP3() As String
        Get
            Return _regexP3
        End Get
    End Property

    Private _regexP4 As String = String.Empty
    Public ReadOnly Property RegexP4() As String
        Get
            Return _regexP4
        End Get
    End Property

    Private _regexP5 As String = String.Empty
    Public ReadOnly Property RegexP5() As String
        Get
            Return _regexP5
        End Get
    End Property

    Private _regexP6 As String = String.Empty
    Public ReadOnly Property RegexP6() As String
        Get
            Return _regexP6
        End Get
    End Property

    Private _regexP7 As String = String.Empty
    Public ReadOnly Property RegexP7() As String
        Get
            Return _regexP7
        End Get
    End Property

    Private _regexP8 As String = String.Empty
    Public ReadOnly Property RegexP8() As String
        Get
            Return _regexP8
        End Get
    End Property

    Private _regexP9 As String = String.Empty
    Public ReadOnly Property RegexP9() As String
        Get
            Return _regexP9
        End Get
    End Property

    Private _regexP10 As String = String.Empty
    Public ReadOnly Property RegexP10() As String
        Get
            Return _regexP10
        End Get
    End Property

    Private _p1MultiValue As String = String.Empty
    Public ReadOnly Property P1MultiValue() As Boolean
        Get
            Return _p1MultiValue = "Y"
        End Get
    End Property

    Private _p2MultiValue As String = String.Empty
    Public ReadOnly Property P2MultiValue() As Boolean
        Get
            Return _p2MultiValue = "Y"
        End Get
    End Property

    Private _p3MultiValue As String = String.Empty
    Public ReadOnly Property P3MultiValue() As Boolean
        Get
            Return _p3MultiValue = "Y"
        End Get
    End Property

    Private _p4MultiValue As String = String.Empty
    Public ReadOnly Property P4MultiValue() As Boolean
        Get
            Return _p4MultiValue = "Y"
        End Get
    End Property

    Private _p5MultiValue As String = String.Empty
    Public ReadOnly Property P5MultiValue() As Boolean
        Get
            Return _p5MultiValue = "Y"
        End Get
    End Property

    Private _p6MultiValue As String = String.Empty
    Public ReadOnly Property P6MultiValue() As Boolean
        Get
            Return _p6MultiValue = "Y"
        End Get
    End Property

    Private _p7MultiValue As String = String.Empty
    Public ReadOnly Property P7MultiValue() As Boolean
        Get
            Return _p7MultiValue = "Y"
        End Get
    End Property

    Private _p8MultiValue As String = String.Empty
    Public ReadOnly Property P8MultiValue() As Boolean
        Get
            Return _p8MultiValue = "Y"
        End Get
    End Property

    Private _p9MultiValue As String = String.Empty
    Public ReadOnly Property P9MultiValue() As Boolean
        Get
            Return _p9MultiValue = "Y"
        End Get
    End Property

    Private _p10MultiValue As String = String.Empty
    Public ReadOnly Property P10MultiValue() As Boolean
        Get
            Return _p10MultiValue = "Y"
        End Get
    End Property

#End Region

    ''' <summary>True when any of the ten parameters has a prompt, so the user is to be asked.</summary>
    Public ReadOnly Property NeedToAskUser() As Boolean
        Get
            Return Not String.IsNullOrEmpty(String.Concat(_p1, _p2, _p3, _p4, _p5, _p6, _p7, _p8, _p9, _p10).Trim)
        End Get
    End Property

    Protected Sub FetchParameters(ByVal dr As SafeDataReader)
        _p1 = dr.GetString("P1").TrimEnd()
        _p2 = dr.GetString("P2").TrimEnd()
        _p3 = dr.GetString("P3").TrimEnd()
        _p4 = dr.GetString("P4").TrimEnd()
        _p5 = dr.GetString("P5").TrimEnd()
        _p6 = dr.GetString("P6").TrimEnd()
        _p7 = dr.GetString("P7").TrimEnd()
        _p8 = dr.GetString("P8").TrimEnd()
        _p9 = dr.GetString("P9").TrimEnd()
        _p10 = dr.GetString("P10").TrimEnd()
        _lookupP1 = dr.GetString("LOOKUP_P1").TrimEnd()
        _lookupP2 = dr.GetString("LOOKUP_P2").TrimEnd()
        _lookupP3 = dr.GetString("LOOKUP_P3").TrimEnd()
        _lookupP4 = dr.GetString("LOOKUP_P4").TrimEnd()
        _lookupP5 = dr.GetString("LOOKUP_P5").TrimEnd()
        _lookupP6 = dr.GetString("LOOKUP_P6").TrimEnd()
        _lookupP7 = dr.GetString("LOOKUP_P7").TrimEnd()
        _lookupP8 = dr.GetString("LOOKUP_P8").TrimEnd()
        _lookupP9 = dr.GetString("LOOKUP_P9").TrimEnd()
        _lookupP10 = dr.GetString("LOOKUP_P10").TrimEnd()
        _regexP1 = dr.GetString("REGEX_P1").TrimEnd()
        _regexP2 = dr.GetString("REGEX_P2").TrimEnd()
        _regexP3 = dr.GetString("REGEX_P3").TrimEnd()
        _regexP4 = dr.GetString("REGEX_P4").TrimEnd()
        _regexP5 = dr.GetString("REGEX_P5").TrimEnd()
        _regexP6 = dr.GetString("REGEX_P6").TrimEnd()
        _regexP7 = dr.GetString("REGEX_P7").TrimEnd()
        _regexP8 = dr.GetString("REGEX_P8").TrimEnd()
        _regexP9 = dr.GetString("REGEX_P9").TrimEnd()
        _regexP10 = dr.GetString("REGEX_P10").TrimEnd()
        _p1MultiValue = dr.GetString("P1_MULTI_VALUE").TrimEnd()
        _p2MultiValue = dr.GetString("P2_MULTI_VALUE").TrimEnd()
        _p3MultiValue = dr.GetString("P3_MULTI_VALUE").TrimEnd()
        _p4MultiValue = dr.GetString("P4_MULTI_VALUE").TrimEnd()
        _p5MultiValue = dr.GetString("P5_MULTI_VALUE").TrimEnd()
        _p6MultiValue = dr.GetString("P6_MULTI_VALUE").TrimEnd()
        _p7MultiValue = dr.GetString("P7_MULTI_VALUE").TrimEnd()
        _p8MultiValue = dr.GetString("P8_MULTI_VALUE").TrimEnd()
        _p9MultiValue = dr.GetString("P9_MULTI_VALUE").TrimEnd()
        _p10MultiValue = dr.GetString("P10_MULTI_VALUE").TrimEnd()
    End Sub

End Class
