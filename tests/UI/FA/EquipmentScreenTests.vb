Imports velvatix.BO.EAM
Imports velvatix.UI.EAM

Namespace UI.FA
    ''' <summary>The equipment screens: the equipment record and its certificates.</summary>
    Public Class EquipmentScreenTests
        Inherits Screens

        <Fact>
        Public Sub EquipmentIsKept()
            If EQU.KeyDuplicated("UFE-1") Then EQU.DeleteEQU("UFE-1")
            KeptAndDeleted(Function(a) New EQUUI(a), "UFE-1", {"EquNoKryptonTextBox", "UFE-1"}, {"DescriptnKryptonTextBox", "Pump"},
                                            Function() If(EQU.Exists("UFE-1"), EQU.GetEQU("UFE-1").Descriptn, Nothing))
        End Sub

        <Fact>
        Public Sub EquipmentOfAnAssetNotOnFileIsNotSaved()
            If EQU.KeyDuplicated("UFE-2") Then EQU.DeleteEQU("UFE-2")
            Dim screen = Open(New EQUUI(Args()))
            Run(screen, "Create")
            Type(screen, "EquNoKryptonTextBox", "UFE-2")
            Commit(screen)
            Type(screen, "AssetCodeKryptonTextBox", "NO-SUCH-ASSET")
            Commit(screen)
            Assert.False(EQU.Exists("UFE-2"))
        End Sub

        <Fact>
        Public Sub ACertificateIsKeptAndOneExpiringBeforeItsIssueIsNot()
            If CER.KeyDuplicated("UFC-1") Then CER.DeleteCER("UFC-1")
            Dim screen = Open(New CERUI(Args()))
            Run(screen, "Escape")
            Run(screen, "Create")
            Type(screen, "CerNoKryptonTextBox", "UFC-1")
            Commit(screen)
            Type(screen, "CerTypeKryptonTextBox", "Pressure test")
            Type(screen, "IssuedDateKryptonTextBox", "01/03/2024")
            Type(screen, "ExpiryDateKryptonTextBox", "01/02/2024")
            Commit(screen)
            Assert.False(CER.Exists("UFC-1"))
            Type(screen, "ExpiryDateKryptonTextBox", "01/03/2025")
            Commit(screen)
            Assert.Equal("Pressure test", CER.GetCER("UFC-1").CerType)

            screen = Open(New CERUI(Args("UFC-1")))
            Assert.Equal("Pressure test", Shown(screen, "CerTypeKryptonTextBox"))
            Delete(screen)
            Assert.False(CER.Exists("UFC-1"))
        End Sub
    End Class
End Namespace
