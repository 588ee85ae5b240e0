Imports Csla
Imports velvatix.Helper

Namespace PCM

''' <summary>
''' The captions the project-cost screens give the levels of the work breakdown (Level0..Level9), the
''' values of budgets and forecasts (Value1..Value5) and of commitments (CmmValue1..CmmValue5); see
''' LabelInfo.
''' </summary>
<Serializable()> _
Public Class Labels
    Inherits BusinessBase(Of Labels)
    Implements IGenPartObject

#Region " Business Properties "

    Private _level0 As String = String.Empty
    Private _level1 As String = String.Empty
    Private _level2 As String = String.Empty
    Private _level3 As String = String.Empty
    Private _level4 As String = String.Empty
    Private _level5 As String = String.Empty
    Private _level6 As String = String.Empty
    Private _level7 As String = String.Empty
    Private _level8 As String = String.Empty
    Private _level9 As String = String.Empty
    Private _value1 As String = String.Empty
    Private _value2 As String = String.Empty
    Private _value3 As String = String.Empty
    Private _value4 As String = String.Empty
    Private _value5 As String = String.Empty
    Private _cmmValue1 As String = String.Empty
    Private _cmmValue2 As String = String.Empty
    Private _cmmValue3 As String = String.Empty
    Private _cmmValue4 As String = String.Empty
    Private _cmmValue5 As String = String.Empty

    Public Property Level0() As String
        Get
            Return _level0
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Level0", True)
            If value Is Nothing Then value = String.Empty
            If Not _level0.Equals(value) Then
                _level0 = value
                PropertyHasChanged("Level0")
            End If
        End Set
    End Property

    Public Property Level1() As String
        Get
            Return _level1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Level1", True)
            If value Is Nothing Then value = String.Empty
            If Not _level1.Equals(value) Then
                _level1 = value
                PropertyHasChanged("Level1")
            End If
        End Set
    End Property

    Public Property Level2() As String
        Get
            Return _level2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Level2", True)
            If value Is Nothing Then value = String.Empty
            If Not _level2.Equals(value) Then
                _level2 = value
                PropertyHasChanged("Level2")
            End If
        End Set
    End Property

    Public Property Level3() As String
        Get
            Return _level3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Level3", True)
            If value Is Nothing Then value = String.Empty
            If Not _level3.Equals(value) Then
                _level3 = value
                PropertyHasChanged("Level3")
            End If
        End Set
    End Property

    Public Property Level4() As String
        Get
            Return _level4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Level4", True)
            If value Is Nothing Then value = String.Empty
            If Not _level4.Equals(value) Then
                _level4 = value
                PropertyHasChanged("Level4")
            End If
        End Set
    End Property

    Public Property Level5() As String
        Get
            Return _level5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Level5", True)
            If value Is Nothing Then value = String.Empty
            If Not _level5.Equals(value) Then
                _level5 = value
                PropertyHasChanged("Level5")
            End If
        End Set
    End Property

    Public Property Level6() As String
        Get
            Return _level6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Level6", True)
            If value Is Nothing Then value = String.Empty
            If Not _level6.Equals(value) Then
                _level6 = value
                PropertyHasChanged("Level6")
            End If
        End Set
    End Property

    Public Property Level7() As String
        Get
            Return _level7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Level7", True)
            If value Is Nothing Then value = String.Empty
            If Not _level7.Equals(value) Then
                _level7 = value
                PropertyHasChanged("Level7")
            End If
        End Set
    End Property

    Public Property Level8() As String
        Get
            Return _level8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Level8", True)
            If value Is Nothing Then value = String.Empty
            If Not _level8.Equals(value) Then
                _level8 = value
                PropertyHasChanged("Level8")
            End If
        End Set
    End Property

    Public Property Level9() As String
        Get
            Return _level9
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Level9", True)
            If value Is Nothing Then value = String.Empty
            If Not _level9.Equals(value) Then
                _level9 = value
                PropertyHasChanged("Level9")
            End If
        End Set
    End Property

    Public Property Value1() As String
        Get
            Return _value1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Value1", True)
            If value Is Nothing Then value = String.Empty
            If Not _value1.Equals(value) Then
                _value1 = value
                PropertyHasChanged("Value1")
            End If
        End Set
    End Property

    Public Property Value2() As String
        Get
            Return _value2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Value2", True)
            If value Is Nothing Then value = String.Empty
            If Not _value2.Equals(value) Then
                _value2 = value
                PropertyHasChanged("Value2")
            End If
        End Set
    End Property

    Public Property Value3() As String
        Get
            Return _value3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Value3", True)
            If value Is Nothing Then value = String.Empty
            If Not _value3.Equals(value) Then
                _value3 = value
                PropertyHasChanged("Value3")
            End If
        End Set
    End Property

    Public Property Value4() As String
        Get
            Return _value4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Value4", True)
            If value Is Nothing Then value = String.Empty
            If Not _value4.Equals(value) Then
                _value4 = value
                PropertyHasChanged("Value4")
            End If
        End Set
    End Property

    Public Property Value5() As String
        Get
            Return _value5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Value5", True)
            If value Is Nothing Then value = String.Empty
            If Not _value5.Equals(value) Then
                _value5 = value
                PropertyHasChanged("Value5")
            End If
        End Set
    End Property

    Public Property CmmValue1() As String
        Get
            Return _cmmValue1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CmmValue1", True)
            If value Is Nothing Then value = String.Empty
            If Not _cmmValue1.Equals(value) Then
                _cmmValue1 = value
                PropertyHasChanged("CmmValue1")
            End If
        End Set
    End Property

    Public Property CmmValue2() As String
        Get
            Return _cmmValue2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CmmValue2", True)
            If value Is Nothing Then value = String.Empty
            If Not _cmmValue2.Equals(value) Then
                _cmmValue2 = value
                PropertyHasChanged("CmmValue2")
            End If
        End Set
    End Property

    Public Property CmmValue3() As String
        Get
            Return _cmmValue3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CmmValue3", True)
            If value Is Nothing Then value = String.Empty
            If Not _cmmValue3.Equals(value) Then
                _cmmValue3 = value
                PropertyHasChanged("CmmValue3")
            End If
        End Set
    End Property

    Public Property CmmValue4() As String
        Get
            Return _cmmValue4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CmmValue4", True)
            If value Is Nothing Then value = String.Empty
            If Not _cmmValue4.Equals(value) Then
                _cmmValue4 = value
                PropertyHasChanged("CmmValue4")
            End If
        End Set
    End Property

    Public Property CmmValue5() As String
        Get
            Return _cmmValue5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CmmValue5", True)
            If value Is Nothing Then value = String.Empty
            If Not _cmmValue5.Equals(value) Then
                _cmmValue5 = value
                PropertyHasChanged("CmmValue5")
            End If
        End Set
    End Property

#End Region

#Region " IGenPartObject "
    ''' <summary>One record of the entity: it is amended, not created, copied or deleted.</summary>
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return New String() {"Amend"}
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "Labels"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return Nothing
    End Function

    ''' <summary>The entity has one set of labels: any id gives it.</summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetLabels()
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return GetLabels()
    End Function
#End Region

    Protected Overrides Function GetIdValue() As Object
        Return "Labels"
    End Function

    Private Sub New()
    End Sub

    ''' <summary>Whether the entity has stored its Labels.</summary>
    Public Shared Function Exists() As Boolean
        Return PCMSettings.Exists("Labels")
    End Function

    ''' <summary>New, empty Labels of the entity (they replace any stored ones when saved).</summary>
    Public Shared Function NewPCMLabels() As Labels
        Return DataPortal.Create(Of Labels)(New Criteria)
    End Function

    ''' <summary>The stored Labels of the entity, or new empty ones.</summary>
    Public Shared Function GetLabels() As Labels
        Return DataPortal.Fetch(Of Labels)(New Criteria)
    End Function

    <Serializable()> _
    Private Class Criteria
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        If PCMSettings.Load(Me, "Labels") Then MarkOld()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        PCMSettings.Store(Me, "Labels")
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

End Class

End Namespace
