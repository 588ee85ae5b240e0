' SimpleInfo is a code, lookup and description record exposed through IInfo and IInfoStatus:
' callers set its public fields, and its properties read them back. It sorts and prints by its
' code. SysCats keeps catalogue names as string constants and uses reflection to list their field
' names or values, caching each list in a shared field on first use.
Imports velvatix.Helper

Public Class SimpleInfo
    Implements IInfo, IInfoStatus, IComparable

    ''' <summary>
    ''' These fields are public and writable, while the matching properties are read-only views of
    ''' them.
    ''' </summary>
    Public _Code As String = String.Empty
    Public _LookUp As String = String.Empty
    Public _Description As String = String.Empty
    Public _Suspend As String = String.Empty
    Public _ImageCode As String = String.Empty

    ''' <summary>
    ''' The key is the code itself.
    ''' </summary>
    Function Key() As String Implements IInfo.Key
        Return _Code
    End Function
    ''' <summary>
    ''' These members are private, so they are reachable only through IInfo. Group and GroupName are
    ''' always empty.
    ''' </summary>
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _Code
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _Description
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _LookUp
        End Get
    End Property

    Public ReadOnly Property ImageCode() As String
        Get
            Return _ImageCode
        End Get
    End Property

    ''' <summary>
    ''' The flag is trimmed and upper-cased: "c" gives Cancel, " S " gives Suspend, and anything
    ''' else, including empty, gives Active. The InfoStatus value is returned as a Byte.
    ''' </summary>
    Public ReadOnly Property Status() As Byte Implements IInfoStatus.Status
        Get
            Select Case _Suspend.ToUpper.Trim
                Case "C" : Return InfoStatus.Cancel
                Case "S" : Return InfoStatus.Suspend
                Case Else : Return InfoStatus.Active
            End Select
        End Get
    End Property

    Function ToXML() As XElement
        ' Only the code, lookup and description go into the element; ImageCode and the suspend
        ' flag are left out.
        Dim xml = <i Code=<%= _Code %> LookUp=<%= _LookUp %> Desc=<%= _Description %>/>
        Return xml
    End Function

    ''' <summary>
    ''' Compares against obj.ToString(), so another SimpleInfo compares by its code through the
    ''' ToString override. obj must not be Nothing.
    ''' </summary>
    Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        Return _Code.CompareTo(obj.ToString)
    End Function

    Public Overrides Function ToString() As String
        Return _Code
    End Function

    ''' <summary>
    ''' Does nothing; the instance keeps only its fields.
    ''' </summary>
    Public Sub InvalidateCache() Implements IInfo.InvalidateCache

    End Sub

End Class


''' <summary>
''' Strongly coded reference to the Sys  catalogue records used in the system.
''' </summary>
''' <remarks></remarks>
Public Class SysCats
    Public Const Market As String = "MARKET"
    Public Const PriceType As String = "PRICE_TYPE"
    Public Const PropertyType As String = "PRO_TYPE"
    Public Const PropertyLocation As String = "PRO_LOC"
    Public Const PropertyStatus As String = "PRO_STATUS"
    Public Const PropertyAge As String = "PRO_AGE"
    Public Const SaleMethod As String = "SALE_METH"
    Public Const Branch As String = "BRANCH"
    Public Const Features As String = "FEATURES"
    Public Const Inclusions As String = "INCLUSIONS"
    Public Const Services As String = "SERVICES"
    Public Const RejectCode As String = "REJECT_COD"
    Public Const UnitCode As String = "UNIT_CODE"
    Public Const National As String = "NATIONAL"
    Public Const LocationType As String = "LOC_TYPE"
    Public Const LocationStatus As String = "LOC_STATUS"
    Public Const EventClosingType As String = "EV_CL_TYPE"
    Public Const ContactType As String = "CONT_TYPE"
    Public Const PayMethod As String = "PAY_METHOD"
    Public Const VatRate As String = "VAT_RATE"
    Public Const FormGroup As String = "FORM_GROUP"
    Public Const WFTags As String = "WF_TAGS"
    Public Const WBSStatus As String = "WBS_STAT"

    ''' <summary>
    ''' Each list is filled on first request and then returned for the life of the process.
    ''' </summary>
    Private Shared _theConst As List(Of String) = Nothing
    Private Shared _theValues As List(Of String) = Nothing

    ''' <summary>
    ''' Gives the 23 constant names, for example "Market", where GetMyValues gives "MARKET".
    ''' </summary>
    Public Shared Function GetMyCons() As List(Of String)
        If _theConst Is Nothing Then
            Dim t As Type = GetType(SysCats)
            _theConst = t.GetFields.Where(
            Function(finfo As Reflection.FieldInfo) finfo.IsLiteral AndAlso finfo.IsPublic
            ).Select(Function(finfo As Reflection.FieldInfo) finfo.Name).ToList
        End If

        Return _theConst
    End Function

    Public Shared Function GetMyValues() As List(Of String)
        If _theValues Is Nothing Then
            Dim t As Type = GetType(SysCats)
            Dim instance As New SysCats
            _theValues = t.GetFields.Where(
            Function(finfo As Reflection.FieldInfo) finfo.IsLiteral AndAlso finfo.IsPublic
            ).Select(Function(finfo As Reflection.FieldInfo) CStr(finfo.GetValue(instance))).ToList
        End If

        ' Callers get the cached list itself, so changes they make are seen by later calls.
        Return _theValues
    End Function
End Class
