Imports velvatix.BO.HR
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.HR
    ''' <summary>
    ''' The employee file's screens: the employee (EMP) and the records kept on each employee
    ''' (certificates, insurance, CV, assets, health, relatives, contracts, events).
    ''' </summary>
    Public Class EmployeeScreensTests
        Inherits HRScreenTest

        <Fact>
        Public Sub An_employee_is_added_changed_and_deleted_through_the_screen()
            Clear("velvatix_EMP")
            Dim screen = Open("EMP")
            Run(screen, "Create")
            TypeIn(screen, "EmplCodeKryptonTextBox", "U1")
            Commit(screen)
            TypeIn(screen, "FirstNameKryptonTextBox", "Ann")
            TypeIn(screen, "LastNameKryptonTextBox", "Lee")
            Commit(screen)
            Assert.Equal("Lee", EMP.GetEMP("U1").LastName)

            Run(screen, "Amend")
            TypeIn(screen, "LastNameKryptonTextBox", "Kim")
            Commit(screen)
            Assert.Equal("Kim", EMP.GetEMP("U1").LastName)

            DialogAnswer.Next(Of ConfirmDialog)(Sub(d) DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick())
            Run(screen, "Delete")
            Commit(screen)
            Assert.False(EMP.Exists("U1"))
        End Sub

        <Fact>
        Public Sub The_employee_screen_opens_the_one_named_and_walks_the_list()
            Clear("velvatix_EMP")
            Employee("U1", "Ann", "Lee")
            Employee("U2", "Bob", "Ray")
            Dim screen = Open("EMP", New velvatixCmdArgs("EMP", "U1"))
            Assert.Equal("Lee", Shown(screen, "LastNameKryptonTextBox"))
            Run(screen, "Next")
            Assert.Equal("U2", Shown(screen, "EmplCodeKryptonTextBox"))
            Run(screen, "Previous")
            Assert.Equal("Ann", Shown(screen, "FirstNameKryptonTextBox"))
        End Sub

        <Fact>
        Public Sub Creating_a_code_that_exists_adds_nothing()
            Clear("velvatix_EMP")
            Employee("U1", "Ann", "Lee")
            Dim screen = Open("EMP")
            Run(screen, "Create")
            TypeIn(screen, "EmplCodeKryptonTextBox", "U1")
            Commit(screen)
            TypeIn(screen, "LastNameKryptonTextBox", "Kim")
            Commit(screen)
            Assert.Equal("Lee", EMP.GetEMP("U1").LastName)
        End Sub

        ''' <summary>
        ''' A record screen opened from the employee's button (the employee handed over as the
        ''' arguments' object): a record added there is the employee's, and opening it by its key
        ''' shows what was typed.
        ''' </summary>
        <Theory>
        <InlineData("CER", "velvatix_CER", "CerNoKryptonTextBox", "C1", "CerTypeKryptonTextBox", "DIPLOMA")>
        <InlineData("INS", "velvatix_INS", "InsRegNoKryptonTextBox", "R1", "InsTypeKryptonTextBox", "HEALTH")>
        <InlineData("ECV", "velvatix_ECV", "PageNoKryptonTextBox", "0", "CompanyKryptonTextBox", "ACME")>
        <InlineData("EAS", "velvatix_EAS", "LineIdKryptonTextBox", "0", "AssetNameKryptonTextBox", "Laptop")>
        <InlineData("ESN", "velvatix_ESN", "LineNoKryptonTextBox", "0", "ContactNameKryptonTextBox", "Mia Lee")>
        <InlineData("EHR", "velvatix_EHR", "PageNoKryptonTextBox", "0", "BloodGroupKryptonTextBox", "AB")>
        Public Sub A_record_added_from_the_employee_is_the_employees(code As String, table As String, keyBox As String, key As String, fieldBox As String, value As String)
            Clear("velvatix_EMP", table)
            Dim ann = Employee("U1", "Ann", "Lee")
            Dim screen = Open(code, New velvatixCmdArgs(code, ann))
            Assert.Equal("Ann  Lee-(U1)", Shown(screen, "miniEmployee"))
            Run(screen, "Create")
            TypeIn(screen, keyBox, key)
            Commit(screen)
            TypeIn(screen, fieldBox, value)
            Commit(screen)

            Dim again = Open(code, New velvatixCmdArgs(code, Shown(screen, keyBox)))
            Assert.Equal(value, Shown(again, fieldBox))
            Assert.Equal("U1", Shown(again, "EmplCodeKryptonTextBox"))
        End Sub
    End Class
End Namespace
