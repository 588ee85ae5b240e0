Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.Tests.LA
Imports velvatix.UI

Namespace UI.LA
    ''' <summary>
    ''' Generating a payment (GP) or a debit (GD) of the ledger lines marked for payment: the journal
    ''' made shown on the journal grid (JEGRID) and posted there, the marked lines allocated; a debit
    ''' of another amount than the lines asks for its difference's line first (GenerateJrnalUI).
    ''' </summary>
    Public Class PaymentScreenTests
        Inherits LedgerScreens

        Public Sub New()
            Ledger.Account("1121", "Bank")
            Ledger.JournalType("GP", "Payments")
            Ledger.JournalType("GD", "Debits")
            Dim earlier = LQList.GetByDic(New Dictionary(Of String, String) From {{"Allocation", "P"}})
            For Each line In earlier
                line.Allocation = String.Empty
            Next
            earlier.PostRevision(True)
        End Sub

        ''' <summary>
        ''' A posted sale whose line on the side given is marked for payment (the credit for a
        ''' payment, the debit for a debit); its journal number.
        ''' </summary>
        Private Shared Function MarkedSale(amount As Decimal, side As String) As Integer
            Dim entry = J.NewJ()
            entry.JrnalType = "JV"
            For Each values In {({"1111", "D"}), ({"5111", "C"})}
                Dim line = CType(entry.Lines.AddNew(), JLine)
                line.AccntCode = values(0)
                line.D_C = values(1)
                line.Amount = amount
                line.Treference = "UP0"
            Next
            entry.RecalculateBalance()
            Dim number = entry.Post()
            Dim lines = LQList.GetByDic(New Dictionary(Of String, String) From {{"JrnalNo", number.ToString}})
            lines.Cast(Of LQ).Single(Function(l) l.D_C = side).Allocation = "P"
            lines.PostRevision(True)
            Return number
        End Function

        ''' <summary>The lines of the journal the grid shows: account, side and amount.</summary>
        Private Shared Function JournalLines(grid As UIPart) As String()
            Return CType(DialogAnswer.Find(Of Gizmox.WebGUI.Forms.DataGridView)(grid, "GridEX1").DataSource, Gizmox.WebGUI.Forms.BindingSource).List.
                OfType(Of JLine).Select(Function(l) String.Format("{0} {1} {2:0}", l.AccntCode, l.D_C, l.Amount)).ToArray
        End Function

        Private Shared Function Allocation(number As Integer, side As String) As String
            Return J.GetJ(number, "A"c).Lines.Single(Function(l) l.D_C = side).Allocation
        End Function

        <Fact>
        Public Sub A_payment_of_the_marked_lines_is_generated_onto_the_journal_grid()
            Dim sale = MarkedSale(70D, "C")
            Dim part = Open("GP")
            Type(part, "txtPaymentAcc", "1121")
            Type(part, "TreferenceTextBox", "UP1")
            Dim generated As String() = Nothing
            NextScreen(Sub(grid) generated = JournalLines(grid))
            Command(part, "GeneratePayment")
            Assert.Equal({"5111 D 70", "1121 C 70"}, generated)
        End Sub

        <Fact>
        Public Sub A_debit_of_another_amount_takes_its_difference_line_before_the_grid()
            MarkedSale(70D, "D")
            Dim part = Open("GD")
            Type(part, "txtPaymentAcc", "1121")
            Type(part, "TreferenceTextBox", "UP2")
            Type(part, "AmountTextBox1", "75")
            Dim difference As String = Nothing
            Dim generated As String() = Nothing
            NextScreen(Sub(adjustment)
                           difference = Shown(adjustment, "AmountKryptonTextBox")
                           Type(adjustment, "JrnalTypeKryptonTextBox", "JV")
                           Type(adjustment, "AccntCodeKryptonTextBox", "5111")
                           NextScreen(Sub(grid) generated = JournalLines(grid))
                           DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(adjustment, "btnReturnToAllocation").PerformClick()
                       End Sub)
            Command(part, "GenerateDebit")
            Assert.Equal(5D, CDec(difference))
            Assert.Equal({"1111 C 70", "1121 D 75", "5111 C 5"}, generated)
        End Sub

        <Fact>
        Public Sub The_journal_grid_posts_the_generated_journal_and_allocates_its_lines()
            Dim sale = MarkedSale(60D, "C")
            Dim generation = GP.NewGP()
            generation.Code = "GP"
            generation.PaymentAccnt = "1121"
            generation.Treference = "UP3"
            generation.GenerateByBaseAmt(True, False)
            Dim grid = Open("JEGRID", New velvatixCmdArgs("JEGRID", generation))
            Command(grid, "Post")
            Assert.Equal("A", Allocation(sale, "C"))
        End Sub
    End Class
End Namespace
