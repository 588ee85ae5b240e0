Imports Csla
Imports velvatix.Helper

Namespace EAM
''' <summary>
''' The captions the current business entity gives the free fields of its equipment and
''' certificates: the ten descriptions of a certificate (CerExtDesc0 to CerExtDesc9) and its extra
''' date (EquExtDate1). They are kept in the entity's repository as "EAMLAB", an element a caption
''' (&lt;EAMLAB&gt;&lt;CerExtDesc0&gt;Inspector&lt;/CerExtDesc0&gt;...&lt;/EAMLAB&gt;); a field
''' without a caption is not shown.
''' </summary>
<Serializable()> _
Public Class EAMLAB
    Inherits ReadOnlyBase(Of EAMLAB)

    Friend Const RepositoryKey As String = "EAMLAB"
    Private ReadOnly _captions As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Private Sub New()
        ' require use of factory methods
    End Sub

    ''' <summary>The captions as kept now; all empty when none are.</summary>
    Public Shared Function GetLBL() As EAMLAB
        Dim labels As New EAMLAB
        Dim xml As String = New RFMSCRepository().LoadFromRepository(RepositoryKey)
        If Not String.IsNullOrEmpty(xml) Then
            For Each element As XElement In XElement.Parse(xml).Elements
                labels._captions(element.Name.LocalName) = element.Value.Trim
            Next
        End If
        Return labels
    End Function

    Private Function Caption(ByVal field As String) As String
        Dim text As String = Nothing
        If _captions.TryGetValue(field, text) Then Return text
        Return String.Empty
    End Function

    Public ReadOnly Property CerExtDesc0() As String
        Get
            Return Caption("CerExtDesc0")
        End Get
    End Property

    Public ReadOnly Property CerExtDesc1() As String
        Get
            Return Caption("CerExtDesc1")
        End Get
    End Property

    Public ReadOnly Property CerExtDesc2() As String
        Get
            Return Caption("CerExtDesc2")
        End Get
    End Property

    Public ReadOnly Property CerExtDesc3() As String
        Get
            Return Caption("CerExtDesc3")
        End Get
    End Property

    Public ReadOnly Property CerExtDesc4() As String
        Get
            Return Caption("CerExtDesc4")
        End Get
    End Property

    Public ReadOnly Property CerExtDesc5() As String
        Get
            Return Caption("CerExtDesc5")
        End Get
    End Property

    Public ReadOnly Property CerExtDesc6() As String
        Get
            Return Caption("CerExtDesc6")
        End Get
    End Property

    Public ReadOnly Property CerExtDesc7() As String
        Get
            Return Caption("CerExtDesc7")
        End Get
    End Property

    Public ReadOnly Property CerExtDesc8() As String
        Get
            Return Caption("CerExtDesc8")
        End Get
    End Property

    Public ReadOnly Property CerExtDesc9() As String
        Get
            Return Caption("CerExtDesc9")
        End Get
    End Property

    Public ReadOnly Property EquExtDate1() As String
        Get
            Return Caption("EquExtDate1")
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return RepositoryKey
    End Function
End Class
End Namespace
