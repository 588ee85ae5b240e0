Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A line of a journal import (JI): a journal line with the six texts of its extended
''' description, kept with the line once it is posted.
''' </summary>
<Serializable()> _
Public Class JILine
    Inherits JLine

    Private _extDescriptn1 As String = String.Empty
    Private _extDescriptn2 As String = String.Empty
    Private _extDescriptn3 As String = String.Empty
    Private _extDescriptn4 As String = String.Empty
    Private _extDescriptn5 As String = String.Empty
    Private _extDescriptn6 As String = String.Empty

    Public Property ExtDescriptn1() As String
        Get
            Return _extDescriptn1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn1.Equals(value) Then
                _extDescriptn1 = value
                PropertyHasChanged("ExtDescriptn1")
            End If
        End Set
    End Property

    Public Property ExtDescriptn2() As String
        Get
            Return _extDescriptn2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn2.Equals(value) Then
                _extDescriptn2 = value
                PropertyHasChanged("ExtDescriptn2")
            End If
        End Set
    End Property

    Public Property ExtDescriptn3() As String
        Get
            Return _extDescriptn3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn3.Equals(value) Then
                _extDescriptn3 = value
                PropertyHasChanged("ExtDescriptn3")
            End If
        End Set
    End Property

    Public Property ExtDescriptn4() As String
        Get
            Return _extDescriptn4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn4.Equals(value) Then
                _extDescriptn4 = value
                PropertyHasChanged("ExtDescriptn4")
            End If
        End Set
    End Property

    Public Property ExtDescriptn5() As String
        Get
            Return _extDescriptn5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn5.Equals(value) Then
                _extDescriptn5 = value
                PropertyHasChanged("ExtDescriptn5")
            End If
        End Set
    End Property

    Public Property ExtDescriptn6() As String
        Get
            Return _extDescriptn6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn6.Equals(value) Then
                _extDescriptn6 = value
                PropertyHasChanged("ExtDescriptn6")
            End If
        End Set
    End Property

    Private Sub New()
    End Sub

    Friend Shared Function NewJILine(ByVal lineNo As Integer) As JILine
        Dim line As New JILine
        line.Renumber(lineNo)
        Return line
    End Function

    Friend Overrides Function EsrForPosting() As ESR
        If String.Concat(_extDescriptn1, _extDescriptn2, _extDescriptn3, _extDescriptn4, _extDescriptn5, _extDescriptn6).Trim.Length = 0 Then Return Nothing
        Dim texts As ESR = ESR.BlankESR
        For n As Integer = 1 To 6
            CallByName(texts, "ExtDescriptn" & n, CallType.Let, CallByName(Me, "ExtDescriptn" & n, CallType.Get))
        Next
        Return texts
    End Function
End Class
End Namespace
