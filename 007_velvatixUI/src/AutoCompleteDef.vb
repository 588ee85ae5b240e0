' Auto-complete definitions are keyed by the decimal text of a text box id's hash code. Each
' definition is stored as one UTD record whose schema has a "Code" key field and a field named
' after the id's Leaf. Entries are UTE records keyed by the hash code of the entry text.
' AddAutoCompleteEntry does nothing unless DefineAutoComplete has already created the matching
' UTD. DropAutoComplete removes entries before the definition and invalidates both info-list
' caches. Get_Form_Fields recovers form and field pairs from the stored descriptions.
Option Explicit On
Option Strict On
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.UsrMan

Public Class AutoCompleteDef
    Public Shared Function AutoCompleteExists(ByVal TextBoxId As String) As Boolean
        ' Every method here derives the code the same way, so they all find the same UTD record
        ' for a given id.
        Dim utdCode = TextBoxId.GetHashCode.ToString
        Return BO.TM.UTDInfoList.ContainsCode(utdCode)
    End Function

    Public Shared Sub DefineAutoComplete(ByVal TextBoxId As String)
        ' Without the CreateAutoComplete permission, BusinessRuleStop is called before anything is
        ' looked up or created.
        If Not Permission.isPermited("velvatix.BO.CreateAutoComplete") Then
            ExceptionThower.BusinessRuleStop("You have no permission to create Auto Complete Definition")
        End If
        Dim utdCode = TextBoxId.GetHashCode.ToString
        ' Calling this again for an id that already has a definition is a no-op, and the existing
        ' schema is left unchanged.
        If Not BO.TM.UTDInfoList.ContainsCode(utdCode) Then
            Dim utd = BO.TM.UTD.NewUTD(utdCode)
            ' Keeping the full id in Descriptn is what lets Get_Form_Fields later split it back
            ' into form and field.
            utd.Descriptn = TextBoxId
            utd.AllowInsert = True
            utd.AllowDelete = True

            Dim xml As XElement
            Dim xmlD As XElement
            xmlD = <UtdSchema></UtdSchema>
            ' The first field, "Code", is the primary key and spans positions 1 to 15. The second
            ' field, named after the id's Leaf, spans positions 1 to 50.
            xml = <field fieldId="Code" fieldType="" caption="" lookup="" validationRegex="" sample="" readonly="" start="1" len="15" IsPK="Y"/>
            xmlD.Add(xml)
            xml = <field fieldId=<%= TextBoxId.Leaf %> fieldType="" caption="" lookup="" validationRegex="" sample="" readonly="" start="1" len="50" IsPK=""/>
            xmlD.Add(xml)
            utd.UtdSchema = xmlD.ToString
            utd.Save()
        End If
    End Sub

    Public Shared Sub DropAutoComplete(ByVal TextBoxId As String)
        Dim utdCode = TextBoxId.GetHashCode.ToString
        If BO.TM.UTDInfoList.ContainsCode(utdCode) Then
            ' Entries go before their definition. Both caches are then invalidated so later
            ' ContainsCode and list reads no longer see the removed records.
            BO.TM.UTE.DropUTE(utdCode)
            BO.TM.UTD.DeleteUTD(utdCode)
            BO.TM.UTDInfoList.InvalidateCache()
            BO.TM.UTEInfoList.InvalidateCache()
        End If
    End Sub

    Public Shared Function GetAutoCompleteList(ByVal TextBoxId As String) As List(Of SimpleInfo)
        Dim returnList As New List(Of SimpleInfo)
        Return returnList
    End Function

    Public Shared Sub AddAutoCompleteEntry(ByVal TextBoxId As String, ByVal pEntry As String)
        Try
            Dim utdInf As BO.TM.UTDInfo = Nothing
            Dim utdCode = TextBoxId.GetHashCode.ToString
            ' Adding the same entry text twice yields the same key, which KeyDuplicated catches so
            ' the entry is stored only once.
            Dim keyCode = pEntry.GetHashCode.ToString
            ' This overload also fills utdInf, which SetSubData needs below to build the entry
            ' data.
            If BO.TM.UTDInfoList.ContainsCode(utdCode, utdInf) Then
                If Not BO.TM.UTE.KeyDuplicated(utdCode, keyCode) Then
                    Dim utE = BO.TM.UTE.NewUTE(utdCode, pEntry.GetHashCode.ToString)
                    Dim data As String = String.Empty
                    ' SetSubData writes pEntry into data under the Leaf field name, and that text
                    ' becomes the saved entry's Data.
                    utdInf.SetSubData(TextBoxId.Leaf, pEntry, data)
                    utE.Data = data
                    utE.Save()
                End If
            End If
        Catch ex As Exception
            ' Failures are only logged, so the caller gets no sign that the entry was not stored.
            TextLogger.Log(ex)
        End Try
    End Sub

    Public Shared Sub DeleteAutoCompleteEntry(ByVal TextBoxId As String, ByVal pEntry As String)
        Try
            Dim utdInf As BO.TM.UTDInfo = Nothing
            Dim utdCode = TextBoxId.GetHashCode.ToString
            Dim keyCode = pEntry.GetHashCode.ToString
            If BO.TM.UTDInfoList.ContainsCode(utdCode, utdInf) Then
                BO.TM.UTE.DeleteUTE(utdInf.UtdCode, keyCode)
                ' Clearing the entry cache makes later list reads reflect the deletion.
                BO.TM.UTEInfoList.InvalidateCache()
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    Public Shared Function Get_Form_Fields() As List(Of Form_Fields)
        Dim retList As New List(Of Form_Fields)
        For Each l As BO.TM.UTDInfo In BO.TM.UTDInfoList.GetUTDInfoList
            ' Only definitions whose description hashes to their own code pass this test, as those
            ' created by DefineAutoComplete do; all other UTD records are skipped.
            If l.Descriptn.GetHashCode.ToString = l.UtdCode Then
                ' Parent of the stored id gives the form, and Leaf gives the field.
                retList.Add(New Form_Fields With {.FormId = l.Descriptn.Parent, .FieldId = l.Descriptn.Leaf})
            End If
        Next
        Return retList
    End Function

End Class

''' <summary>
''' Plain holder for one form id and field id pair; both start as empty strings.
''' </summary>
Public Class Form_Fields
    Dim _formId As String = String.Empty
    Public Property FormId() As String
        Get
            Return _formId
        End Get
        Set(ByVal value As String)
            _formId = value
        End Set
    End Property
    Dim _fieldId As String = String.Empty
    Public Property FieldId() As String
        Get
            Return _fieldId
        End Get
        Set(ByVal value As String)
            _fieldId = value
        End Set
    End Property
End Class
