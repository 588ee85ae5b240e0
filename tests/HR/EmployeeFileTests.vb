Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.BO.LA
Imports velvatix.Helper

Namespace HR
    ''' <summary>
    ''' The employee file: employees and the records kept on each of them, saved through
    ''' their procedures, fetched, changed, deleted and read back through their cached lists.
    ''' </summary>
    <Collection("HR")>
    Public Class EmployeeFileTests
        Inherits HRDatabaseTest

        Private Shared Function NewEmployee(code As String, first As String, last As String) As EMP
            If EMP.KeyDuplicated(code) Then EMP.DeleteEMP(code)
            Dim item = EMP.NewEMP(code)
            item.FirstName = first
            item.LastName = last
            Return item.Save()
        End Function

        <Fact>
        Public Sub EMP_saved_fetched_changed_deleted_and_listed()
            Clear("velvatix_EMP")
            Dim item = EMP.NewEMP("E1")
            item.FirstName = "Ann"
            item.MidName = "B"
            item.LastName = "Smith"
            item.Dob = "1990-05-17"
            item.EmpPeriod0 = "2024003"
            item.Save()
            Dim fetched = EMP.GetEMP("E1")
            Assert.False(fetched.IsNew)
            Assert.Equal("Smith", fetched.LastName)
            Assert.Equal(New Date(1990, 5, 17), Date.Parse(fetched.Dob))
            Assert.Equal(New SmartPeriod("2024003").Text, fetched.EmpPeriod0)
            fetched.LastName = "Jones"
            fetched.Save()
            Dim info = EMPInfoList.GetEMPInfo("E1")
            Assert.Equal("Jones", info.LastName)
            Assert.Equal("Ann B Jones", info.Name)
            Assert.True(EMP.Exists("E1"))
            EMP.DeleteEMP("E1")
            Assert.False(EMP.Exists("E1"))
            Assert.Equal("E1", EMPInfoList.GetEMPInfo("E1").EmplCode)
            Assert.Empty(EMPInfoList.GetEMPInfoList())
        End Sub

        <Fact>
        Public Sub EMP_code_is_unique_and_a_copy_takes_a_new_code()
            Clear("velvatix_EMP")
            Dim original = NewEmployee("E1", "Ann", "Smith")
            Assert.Throws(Of LanletecException)(Function() EMP.NewEMP("E1"))
            Assert.Throws(Of LanletecException)(Function() original.CloneEMP("E1"))
            Dim copy = original.CloneEMP("E2")
            Assert.True(copy.IsNew)
            copy.Save()
            Assert.Equal("Smith", EMP.GetEMP("E2").LastName)
            Assert.Equal({"E1", "E2"}, EMPInfoList.GetEMPInfoList().Select(Function(i) i.EmplCode))
            Assert.Throws(Of LanletecException)(Function() EMP.GetEMP("NOBODY"))
        End Sub

        <Fact>
        Public Sub EMP_analysis_codes_must_be_live_codes_and_the_list_shows_their_descriptions()
            Clear("velvatix_EMP")
            If NC.KeyDuplicated("E0", "SAL") Then NC.DeleteNC("E0", "SAL")
            If ND.KeyDuplicated("E0", "") Then ND.DeleteND("E0", "")
            Dim dimension = ND.NewND("E0", "")
            dimension.Description = "Department"
            dimension.ShortDesc = "Dept"
            dimension.Save()
            Dim code = NC.NewNC("E0", "SAL")
            code.Name = "Sales"
            code.Save()
            NDInfoList.InvalidateCache()
            Try
                Dim item = EMP.NewEMP("E1")
                item.AnalE0 = "XYZ"
                Assert.False(item.IsValid)
                Assert.Throws(Of Csla.Validation.ValidationException)(Function() item.Save())
                item.AnalE0 = "SAL"
                Assert.True(item.IsValid)
                item.Save()
                Dim described = EMPInfoList.GetEMPInfoList().Add_E_Code_Descriptions().Single
                Assert.Equal("SAL - Sales", described.AnalE0)
                Assert.Equal("SAL", EMPInfoList.GetEMPInfo("E1").AnalE0)
            Finally
                NC.DeleteNC("E0", "SAL")
                ND.DeleteND("E0", "")
                NDInfoList.InvalidateCache()
                NCInfoList.InvalidateCache()
            End Try
        End Sub

        <Fact>
        Public Sub EMP_list_of_a_saved_query_holds_the_employees_it_selects()
            Clear("velvatix_EMP")
            NewEmployee("E1", "Ann", "Smith")
            NewEmployee("E2", "Bob", "Brown")
            Dim queries As New RFMSCRepository("QD")
            queries.SaveToRepository("HRTEST", "SELECT EMPL_CODE FROM velvatix_EMP WHERE DTB='HR1' AND LAST_NAME='Brown'")
            Dim selected = EMPInfoList.GetEMPInfoListByQD(SQLBuilder.QD.GetQD("HRTEST"))
            Assert.Equal("E2", selected.Single.EmplCode)
            Assert.Equal("velvatix.BO.HR.EMP", selected.myFullName)
            queries.DeleteItem("HRTEST")
        End Sub

        <Fact>
        Public Sub Employee_records_saved_fetched_changed_deleted_and_listed_by_employee()
            Clear("velvatix_CER", "velvatix_INS", "velvatix_ECV", "velvatix_EAS", "velvatix_EHR")
            Dim certificate = CER.NewCER("C-1")
            certificate.EmplCode = "E1"
            certificate.CerType = "IELTS"
            certificate.Save()
            Dim cer1 = CER.GetCER("C-1")
            cer1.IssuedBy = "British Council"
            cer1.Save()
            Assert.Equal("British Council", CERInfoList.GetCERInfoListByEmpl("E1").Single.IssuedBy)
            CER.DeleteCER("C-1")
            Assert.False(CER.Exists("C-1"))

            Dim insurance = INS.NewINS("R-9")
            insurance.EmplCode = "E1"
            insurance.ComPercent = 17.5D
            insurance.Save()
            Dim ins1 = INS.GetINS("R-9")
            Assert.Equal(17.5D, ins1.ComPercent)
            ins1.EmpPercent = 8D
            ins1.Save()
            Assert.Equal(8D, INSInfoList.GetINSInfoListByEmpl("E1").Single.EmpPercent)
            INS.DeleteINS("R-9")
            Assert.Empty(INSInfoList.GetINSInfoListByEmpl("E1"))

            Dim page = ECV.NewECV(0)
            page.EmplCode = "E1"
            page.Company = "ACME"
            page = page.Save()
            Dim ecv1 = ECV.GetECV(page.PageNo)
            ecv1.WorkPosition = "Clerk"
            ecv1.Save()
            Assert.Equal("Clerk", ECVInfoList.GetECVInfoListByEmpl("E1").Single.WorkPosition)
            ECV.DeleteECV(page.PageNo)
            Assert.False(ECV.Exists(CStr(page.PageNo)))

            Dim asset = EAS.NewEAS(0)
            asset.EmplCode = "E1"
            asset.AssetCode = "LAPTOP"
            asset = asset.Save()
            Dim eas1 = EAS.GetEAS(asset.LineId)
            eas1.ReturnDate = "2024-01-31"
            eas1.Save()
            Assert.Equal(New Date(2024, 1, 31), Date.Parse(EASInfoList.GetEASInfoListByEmpl("E1").Single.ReturnDate))
            EAS.DeleteEAS(asset.LineId)
            Assert.Empty(EASInfoList.GetEASInfoListByEmpl("E1"))

            Dim health = EHR.NewEHR(0)
            health.EmplCode = "E1"
            health.BloodGroup = "A+"
            health = health.Save()
            Dim ehr1 = EHR.GetEHR(health.PageNo)
            ehr1.Weight = "70"
            ehr1.Save()
            Assert.Equal("70", EHRInfoList.GetEHRInfoListByEmpl("E1").Single.Weight)
            EHR.DeleteEHR(health.PageNo)
            Assert.False(EHR.Exists(CStr(health.PageNo)))
        End Sub

        <Fact>
        Public Sub Employee_record_without_employee_is_refused()
            Dim contact = ESN.NewESN(0)
            contact.ContactName = "Ann"
            Assert.False(contact.IsValid)
            Assert.Throws(Of Csla.Validation.ValidationException)(Function() contact.Save())
        End Sub

        <Fact>
        Public Sub ESN_saved_fetched_changed_and_deleted_and_listed_by_employee()
            Clear("velvatix_ESN")
            Dim contact = ESN.NewESN(0)
            contact.EmplCode = "E1"
            contact.ContactName = "Ann"
            contact.Dob = "2001-02-03"
            contact.IsEmergency = True
            contact = contact.Save()
            Dim lineNo = contact.LineNo
            Assert.True(lineNo > 0)
            Dim fetched = ESN.GetESN(lineNo)
            Assert.Equal("Ann", fetched.ContactName)
            Assert.Equal(New Date(2001, 2, 3), Date.Parse(fetched.Dob))
            Assert.True(fetched.IsEmergency)
            fetched.ContactName = "Anna"
            fetched.Save()
            Assert.Equal("Anna", ESNInfoList.GetESNInfoListByEmpl("E1").Single.ContactName)
            ESN.DeleteESN(lineNo)
            Assert.False(ESN.Exists(CStr(lineNo)))
        End Sub
    End Class
End Namespace
