Imports velvatix.BO.HR
Imports velvatix.Helper

Namespace HR
    ''' <summary>Working locations, recruitment requests, candidates and their interviews.</summary>
    <Collection("HR")>
    Public Class RecruitmentTests
        Inherits HRDatabaseTest

        <Fact>
        Public Sub WLO_and_HRQ_saved_fetched_changed_deleted_and_listed()
            Clear("velvatix_WLO", "velvatix_HRQ")
            Dim location = WLO.NewWLO("HQ")
            location.Descriptn = "Head office"
            location.Save()
            Dim closed = WLO.NewWLO("OLD")
            closed.Descriptn = "Old site"
            closed.Closed = "Y"
            closed.Save()
            Dim fetched = WLO.GetWLO("HQ")
            fetched.CostCenter = "CC1"
            fetched.Save()
            Assert.Equal("CC1", WLOInfoList.GetWLOInfo("HQ").CostCenter)
            Assert.Equal("HQ", WLOInfoList.GetWLOInfoList_ForWorkFlow().Single.Code)
            Dim blank = WLO.BlankWLO()
            Assert.False(blank.IsValid)
            WLO.DeleteWLO("OLD")
            Assert.False(WLO.Exists("OLD"))

            Dim request = HRQ.NewHRQ(0)
            request.WloId = "HQ"
            request.Qty = 3
            request = request.Save()
            Dim read = HRQ.GetBO(CStr(request.ReqId))
            read.Skill = "VB.NET"
            read.Save()
            Assert.Equal(3, HRQInfoList.GetHRQInfo(request.ReqId).Qty)
            HRQ.DeleteHRQ(request.ReqId)
            Assert.False(HRQ.Exists(CStr(request.ReqId)))
        End Sub

        <Fact>
        Public Sub CDD_hired_or_rejected_once_and_offered_to_its_employee_code()
            Clear("velvatix_CDD")
            Dim candidate = CDD.NewCDD("K1")
            candidate.CddName = "Ann Smith"
            candidate.ApplyTo = "Clerk"
            candidate = candidate.Save()
            Dim info = CDDInfoList.GetCDDInfo("K1")
            Assert.True(info.Equals("k1"))
            Assert.False(info.CONF)
            candidate.MarkedAsHired("Hire")
            Dim hired = CDD.GetCDD("K1")
            Assert.True(hired.Hired)
            Assert.Contains("Hire", hired.Notes)
            Assert.Throws(Of LanletecException)(Sub() hired.MarkedAsReject("Reject"))
            hired.EmplCode = "E9"
            hired.Save()
            Assert.True(CDDInfoList.GetCDDInfo("K1").CONF)

            Dim other = CDD.NewCDD("K2")
            other.CddName = "Bob"
            other = other.Save()
            other.MarkedAsReject("No")
            Assert.Equal("Rejected", CDD.GetCDD("K2").CddStatus)
            CDD.DeleteCDD("K2")
            Assert.False(CDD.Exists("K2"))
        End Sub

        <Fact>
        Public Sub ITV_and_IVD_saved_and_listed_by_candidate_and_interview()
            Clear("velvatix_CDD", "velvatix_ITV", "velvatix_IVD")
            Dim candidate = CDD.NewCDD("K1")
            candidate.CddName = "Ann Smith"
            candidate.Save()
            Dim interview = ITV.NewITV(0)
            interview.CddCode = "K1"
            interview.IvDate = "2024-03-01"
            interview = interview.Save()
            Dim fetched = ITV.GetITV(interview.LineNo)
            Assert.False(fetched.IsFinished)
            fetched.IvStatus = "Finished"
            fetched.Save()
            Dim info = ITVInfoList.GetMyITVInfoListByCandidate("K1").Single
            Assert.True(info.IsFinished)
            Assert.Equal("Ann Smith", info.CddName)
            Assert.Equal(String.Empty, ITVInfoList.GetITVInfo(interview.LineNo + 1000).CddCode)

            For Each round In {2, 1}
                Dim result = IVD.NewIVD(0)
                result.ItvNo = interview.LineNo
                result.RoundNo = round
                result.Result1 = "Round " & round
                result.Save()
            Next
            Dim rounds = IVDInfoList.GetIVDInfoListByItvNo(interview.LineNo)
            Assert.Equal({"Round 1", "Round 2"}, rounds.Select(Function(r) r.Result1))
            IVD.DeleteIVD(rounds(0).LineNo)
            Assert.Single(IVDInfoList.GetIVDInfoListByItvNo(interview.LineNo))
            ITV.DeleteITV(interview.LineNo)
            Assert.Empty(ITVInfoList.GetMyITVInfoList())
        End Sub
    End Class
End Namespace
