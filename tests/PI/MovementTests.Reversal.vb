Imports velvatix.BO.PI
Imports velvatix.Helper

Namespace PI
    ''' <summary>The reversal of a posted batch (the movement inquiry's PostReversal).</summary>
    Partial Public Class MovementTests
        <Fact>
        Public Sub Posted_batch_is_reversed_under_a_new_batch_and_its_balances_restored()
            Post("RCV", "V1", "PI-A", "L1", 10, 2)
            Dim transfer = Post("TRF", "V2", "PI-A", "L1", 4, 0, "L2")
            Dim reversal = M.Reverse(transfer.ToString)
            Assert.Equal(transfer + 1, reversal)
            Dim rows = IAList.GetIAListByMvmntRef("V2")
            Assert.Equal({-4D, 4D, 4D, -4D}, rows.Select(Function(row) row.Quantity))
            Assert.Equal({-8D, 8D, 8D, -8D}, rows.Select(Function(row) row.MvmntValue))
            ' The reversing rows are the next line of the reference, in the new batch.
            Assert.Equal({1, 1, 2, 2}, rows.Select(Function(row) row.MvmntLine))
            Assert.Equal(reversal.ToString, rows(2).BatchNo)
            Assert.Equal(10D, Balance("PI-A", "L1").Physical)
            Assert.Equal(0D, Balance("PI-A", "L2").Physical)
            Assert.Throws(Of LanletecException)(Function() M.Reverse("999"))
        End Sub
    End Class
End Namespace
