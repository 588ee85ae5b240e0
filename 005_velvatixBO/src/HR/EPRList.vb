Imports velvatix.Helper

Namespace HR
''' <summary>
''' Payroll entries (EPR) worked on together: an employee's, a saved query's or an import's. The
''' payroll sheet edits them in place; posting saves the changed ones, the new ones of one posting
''' sharing one new payroll journal.
''' </summary>
<Serializable()> _
Public Class EPRList
    Inherits Csla.BusinessListBase(Of EPRList, EPR)
    Implements IQueryWorkSheet

    Private Sub New()
    End Sub

    Public Shared Function NewEPRList() As EPRList
        Return New EPRList
    End Function

    Private Shared Function Build(ByVal entries As IEnumerable(Of EPR)) As EPRList
        Dim list As New EPRList
        For Each entry As EPR In entries
            list.Add(entry)
        Next
        Return list
    End Function

    ''' <summary>The payroll entries of one employee.</summary>
    Public Shared Function GetByEmpl(ByVal emplCode As String) As EPRList
        Return Build(From info In EPRInfoList.GetByEmpl(emplCode) Select EPR.GetEPR(info.JrnalNo, info.JrnalLine))
    End Function

    ''' <summary>The payroll entries a saved query selects by its JRNAL_NO and JRNAL_LINE columns.</summary>
    Public Shared Function GetByQD(ByVal qd As SQLBuilder.QD) As EPRList
        Return Build(From row As DataRow In qd.Extract(String.Empty, qd.QdId).Rows
                     Select EPR.GetEPR(CInt(row("JRNAL_NO")), CInt(row("JRNAL_LINE"))))
    End Function

    ''' <summary>New payroll entries from an imported table, a row an entry, its columns named as the properties.</summary>
    Public Shared Function Import(ByVal table As DataTable) As EPRList
        Dim list As New EPRList
        For Each row As DataRow In table.Rows
            Dim entry As EPR = EPR.NewEPR(0, 0)
            HRImport.Fill(entry, row)
            list.Add(entry)
        Next
        Return list
    End Function

    ''' <summary>New payroll entries from a workbook, a mapping name (map_Field) a property.</summary>
    Public Shared Function ImportFromExcelFile(ByVal fileName As String) As EPRList
        Return Import(HRImport.ReadWorkbook(fileName))
    End Function

    ''' <summary>New payroll entries from an XML data file, as the payroll sheet exports them.</summary>
    Public Shared Function Import(ByVal fileName As String) As EPRList
        Dim data As New DataSet
        data.ReadXml(fileName)
        If data.Tables.Count = 0 Then Return New EPRList
        Return Import(data.Tables(0))
    End Function

    ''' <summary>
    ''' Saves the changed entries that are valid and gives back how many were saved. New entries
    ''' without a journal all go to the journal the first of them opens.
    ''' </summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Dim saved As Integer = 0
        Dim journal As Integer = 0
        For i As Integer = 0 To Count - 1
            Dim entry As EPR = Me(i)
            If Not entry.IsDirty OrElse Not entry.IsValid Then Continue For
            If journal <> 0 Then entry.JoinJournal(journal)
            Dim wasNew As Boolean = entry.IsNew AndAlso entry.JrnalNo = 0
            entry = entry.Save()
            If wasNew AndAlso journal = 0 Then journal = entry.JrnalNo
            saved += 1
        Next
        Return saved
    End Function

    ''' <summary>The entries as one table for the reports.</summary>
    Public Function GetDataset() As List(Of DataTable)
        Return New List(Of DataTable) From {BO2Table()}
    End Function

    ''' <summary>The entries as one table, a column a property.</summary>
    Public Function BO2Table() As DataTable
        Dim shredder As New ObjectShredder(Of EPR)
        Return shredder.Shred(Me, Nothing, LoadOption.OverwriteChanges)
    End Function

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "EPR"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "EPR_Grid"
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Approve", "Post", "Delete", "Seperator", "Report", "Excel"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(EPR).ToString
    End Function

    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

#End Region

End Class
End Namespace
