Imports velvatix.BO.LA
Imports velvatix.Tests.LA

Namespace UI.LA
    ''' <summary>
    ''' The ledger's reference-data screens (UIGenPart), each opened by its code: a record created
    ''' under its key, found, changed, found changed and deleted, all through the screen's commands.
    ''' </summary>
    Public Class ReferenceScreenTests
        Inherits LedgerScreens

        Public Sub New()
            Ledger.Analysis("T0")
            Ledger.Currency("EUR", 2)
        End Sub

        ''' <summary>
        ''' Code, key boxes, other boxes the record needs, the box changed, its first and changed
        ''' value, and how a record left by an earlier run is removed.
        ''' </summary>
        Public Shared ReadOnly Property Screens As IEnumerable(Of Object())
            Get
                Return {
                    Row("CA", "AccntCodeTextBox=1190", "AccntTypeTextBox=B", "AccntNameTextBox", "Petty cash", "Till", Sub() If CA.KeyDuplicated("1190") Then CA.DeleteCA("1190")),
                    Row("NA", "AddCodeTextBox=UN2", "", "Address1TextBox", "1 Main St", "2 Side St", Sub() If NA.KeyDuplicated("UN2") Then NA.DeleteNA("UN2")),
                    Row("BK", "BankCodeTextBox=UB;BankSequenceTextBox=1", "", "BankTextBox", "First Bank", "Second Bank", Sub() If BK.KeyDuplicated("UB", "1") Then BK.DeleteBK("UB", "1")),
                    Row("CNT", "ContactIdKryptonTextBox=UC1", "", "FirstNameKryptonTextBox", "Ann", "Bea", Sub() If CNT.KeyDuplicated("UC1") Then CNT.DeleteCNT("UC1")),
                    Row("CN", "CodeTextBox=UZD", "", "ConvNameTextBox", "Zed dollar", "Zed", Sub() If CN.KeyDuplicated("UZD") Then CN.DeleteCN("UZD")),
                    Row("CV", "CodeTextBox=EUR;PeriodTextBox=003/2024;FromAcctTextBox=;ToAcctTextBox=", "OperatorTextBox=*;RateTextBox=2", "NameTextBox", "Euro", "Euro rate",
                        Sub() If CV.KeyDuplicated("EUR", "2024003", "", "") Then CV.DeleteCV("EUR", "2024003", "", "")),
                    Row("DC", "CodeTextBox=EUR;convDateTextBox=2024-03-05;FromAcctTextBox=;ToAcctTextBox=", "OperatorTextBox=*;RateTextBox=2", "NameTextBox", "Euro", "Euro day",
                        Sub() If DC.KeyDuplicated("EUR", "2024-03-05", "", "") Then DC.DeleteDC("EUR", "2024-03-05", "", "")),
                    Row("JD", "JournalTypeTextBox=UJ", "", "JournalNameTextBox", "Journal", "Other journal", Sub() If JD.KeyDuplicated("UJ") Then JD.DeleteJD("UJ")),
                    Row("JP", "JrnalTypeTextBox=JV;LineNoTextBox=1", "", "LinePromptTextBox", "Cash", "Bank", Sub() If JP.KeyDuplicated("JV", 1) Then JP.DeleteJP("JV", 1)),
                    Row("ND", "CategoryTextBox=T5;SubCategoryTextBox=", "", "ShortDescTextBox", "Region", "Area", Sub() If ND.KeyDuplicated("T5", "") Then ND.DeleteND("T5", "")),
                    Row("NC", "CategoryTextBox=T0;CodeTextBox=N1", "", "NameTextBox", "North", "South", Sub() If NC.KeyDuplicated("T0", "N1") Then NC.DeleteNC("T0", "N1")),
                    Row("SN", "CodeTextBox=US;LedgerTextBox=A", "", "DescriptionTextBox", "Vouchers", "Receipts", Sub() If SN.KeyDuplicated("US", "A") Then SN.DeleteSN("US", "A")),
                    Row("ESR", "AccntCodeKryptonTextBox=1111;TreferenceKryptonTextBox=R9;JrnalNoKryptonTextBox=1;JrnalLineKryptonTextBox=1", "", "ExtDescriptn1KryptonTextBox", "Invoice 7", "Invoice 8",
                        Sub() If ESR.KeyDuplicated("1111", "R9", 1, 1) Then ESR.DeleteESR("1111", "R9", 1, 1)),
                    Row("LI", "LiCodeTextBox=UI", "", "DescriptnTextBox", "Movements", "Stock", Sub() If LI.KeyDuplicated("UI") Then LI.DeleteLI("UI")),
                    Row("LIL", "LiCodeTextBox=UI;LineNoTextBox=1", "", "JrnalTypeTextBox", "JV", "JM", Sub() If LILine.KeyDuplicated("UI", 1) Then LILine.DeleteLILine("UI", 1))}
            End Get
        End Property

        Private Shared Function Row(code As String, keys As String, needed As String, box As String, value As String, changed As String, leftOver As Action) As Object()
            Return {code, keys, needed, box, value, changed, leftOver}
        End Function

        Private Shared Sub Fill(part As velvatix.UI.UIPart, boxes As String)
            For Each pair In boxes.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim nameValue = pair.Split("="c)
                Type(part, nameValue(0), nameValue(1))
            Next
        End Sub

        ''' <summary>Runs a command on the record the key boxes name.</summary>
        Private Shared Sub OnRecord(part As velvatix.UI.UIPart, cmd As String, keys As String)
            Command(part, cmd)
            Fill(part, keys)
            Commit(part)
        End Sub

        <Theory, MemberData(NameOf(Screens))>
        Public Sub A_record_is_created_found_changed_and_deleted(code As String, keys As String, needed As String, box As String, value As String, changed As String, leftOver As Action)
            leftOver()
            Dim part = Open(code)
            OnRecord(part, "Create", keys)
            Fill(part, needed)
            Type(part, box, value)
            Commit(part)
            Assert.Equal("Result_Created", Told(part))

            OnRecord(part, "Amend", keys)
            Assert.Equal(value, Shown(part, box))
            Type(part, box, changed)
            Commit(part)
            OnRecord(part, "Examine", keys)
            Assert.Equal(changed, Shown(part, box))

            ConfirmNext()
            OnRecord(part, "Delete", keys)
            Assert.Equal("Result_Deleted", Told(part))
            OnRecord(part, "Examine", keys)
            Assert.Equal("NotExists", Told(part))
        End Sub
    End Class
End Namespace
