Imports velvatix.Helper

Namespace Helper
    ''' <summary>
    ''' velvatixCmdArgs reading a command: a code, "CODE?k=v&amp;...", lanletec:// links and
    ''' compressed parameters.
    ''' </summary>
    Public Class CmdArgsTests
        <Fact>
        Public Sub ReadsCodesQueriesAndLinks()
            Dim plain As New velvatixCmdArgs("EMP")
            Assert.Equal("EMP", plain.ShortCut)
            Assert.Equal("", plain.ID)
            Assert.Null(plain.GetDictionary())

            Dim query As New velvatixCmdArgs("EMP?id=E01&Caption=Staff%20list&alert=Hi&action=Edit")
            Assert.Equal("EMP", query.ShortCut)
            Assert.Equal("E01", query.ID)
            Assert.Equal("Staff list", query.Caption)
            Assert.Equal("Hi", query._AlertText)
            Assert.Equal("Edit", query._Action)

            Dim link = velvatixCmdArgs.NewArgsFromURLLink("lanletec://CL?C001")
            Assert.Equal("CL", link.ShortCut)
            Assert.Equal("C001", link.ID)

            Dim packed As New velvatixCmdArgs("lanletec://EMP?" & Compressor.Compress("id=E%2001&window=popup"))
            Assert.Equal("EMP", packed.ShortCut)
            Assert.Equal("E 01", packed.ID)
            Assert.True(packed.ShowInSeperateWindow())
            Assert.Equal("E 01", New velvatixCmdArgs("EMP", Compressor.Compress("id=E%2001"), "", Nothing).ID)
        End Sub

        <Fact>
        Public Sub IdComesFromIdThenUnnamedThenFirstValue()
            Assert.Equal("2", New velvatixCmdArgs("X?a=1&id=2&free").ID)
            Assert.Equal("free", New velvatixCmdArgs("X?a=1&free").ID)
            Assert.Equal("1", New velvatixCmdArgs("X?a=1&b=2").ID)
            Assert.Equal("1", New velvatixCmdArgs("X", "a=1&b=2", "", Nothing).GetDefaultParameter())
        End Sub

        <Fact>
        Public Sub ReadsItsSwitches()
            Dim args As New velvatixCmdArgs("X?refresh=Yes&show=No&confirmation=Sure&message=Done&mode=new")
            Assert.True(args.TriggerRefresh())
            Assert.False(args.ShowUI())
            Assert.Equal("Sure", args.GetConfirmationText())
            Assert.Equal("Done", args.GetAcknowledmentMsg())
            Assert.Equal("new", args.InsertUpdateMode())
            Assert.Equal("", New velvatixCmdArgs(velvatixCmdArgs.SuppressConfirmationText("X?confirmation=Sure")).GetConfirmationText())
            Assert.False(New velvatixCmdArgs(velvatixCmdArgs.SuppressRefresh("X?refresh=1")).TriggerRefresh())
            Assert.True(New velvatixCmdArgs("X?a=1").ShowUI())
            Assert.False(New velvatixCmdArgs("X?window=0").ShowInSeperateWindow())
        End Sub

        <Fact>
        Public Sub WritesAndMergesParameters()
            Dim args As New velvatixCmdArgs("EMP", "E01")
            Assert.Equal("lanletec://EMP?id=E01", args.ToUrlCommandString(True))
            Assert.Equal("E01", New velvatixCmdArgs(args.ToUrlCommandString(True)).ID)

            Dim merged As New velvatixCmdArgs("X?a=1&b=2")
            merged.Merge(New Dictionary(Of String, String) From {{"b", "3"}, {"c", "4"}})
            Assert.Equal("3", merged.GetValueByKey("b", ""))
            Assert.Equal("4", merged.GetValueByKey("C", ""))
            Assert.Equal("none", merged.GetValueByKey("d", "none"))
        End Sub

        <Fact>
        Public Sub CarriesOutputAndAlerts()
            Dim args As New velvatixCmdArgs("X")
            Assert.False(args.HavingOutput())
            args.SetOutput(12)
            Assert.Equal(12, args.GetOutputVariable(Of Integer)())
            Assert.Null(args.GetOutputVariable(Of String)())

            Dim alert = velvatixCmdArgs.NewTextAlert("{0} rows saved", 3)
            Assert.Equal("Msg", alert.ShortCut)
            Assert.Equal("3 rows saved", alert._AlertText)
            ' A format that does not fit its arguments falls back to the plain text.
            Assert.Equal("{1} rows", velvatixCmdArgs.NewTextAlert("{1} rows", 3)._AlertText)
        End Sub
    End Class
End Namespace
