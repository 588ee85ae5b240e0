Imports System.IO
Imports velvatix.Helper

Namespace Helper
    ''' <summary>
    ''' The key/value stores: files under the user's Lanletec folder, the registry (HKCU; Mono keeps
    ''' it under ~/.mono/registry) and isolated storage, and the help topics.
    ''' </summary>
    Public Class RepositoryTests
        <Fact>
        Public Sub FileRepository_SavesLoadsAndDeletes()
            Dim repo As New FileRepository(FileRepositorySubFolder.Variables)
            Dim key = "HelperTest." & Guid.NewGuid().ToString("N")
            repo.SaveToRepository(key, "<v>1</v>")
            Assert.True(repo.DataExists(key))
            Assert.Equal("<v>1</v>", repo.LoadFromRepository(key))
            Assert.StartsWith(FileRepository.GetVariablesFolder(), FileRepository.GetFullFileName(key, FileRepositorySubFolder.Variables))

            repo.DeleteRepositoryEntry(key)
            Assert.False(repo.DataExists(key))
            Assert.Equal("", repo.LoadFromRepository(key))
        End Sub

        <Fact>
        Public Sub FileRepository_NamesFilesBySubfolder()
            Assert.Equal(Path.Combine(FileRepository.GetBackupFolder(), "report.bak"), FileRepository.GetFullFileName("report", FileRepositorySubFolder.Backup))
            ' A key with a dot keeps its own extension; backslashes and colons are made safe.
            Assert.Equal(Path.Combine(FileRepository.GetBackupFolder(), "Sub.Item#1"), FileRepository.GetFullFileName("Sub\Item:1", FileRepositorySubFolder.Backup))
            Assert.Equal(Path.Combine(FileRepository.GetLogFolder(), "day.log"), FileRepository.GetFullFileName("day", FileRepositorySubFolder.Log))
            Assert.Equal(Path.Combine(FileRepository.GetAppFolder(), "plain.xml"), FileRepository.GetFullFileName("plain", FileRepositorySubFolder.NA))
            ' Tiles are kept under the layout folder, whichever of its names is used.
            Dim tile = FileRepository.GetFullFileName("home", FileRepositorySubFolder.TileFiles)
            Assert.Equal(Path.Combine(FileRepository.GetTilesFolder(), "home.tile"), tile)
            Assert.Equal(tile, FileRepository.GetFullFileName("home", FileRepositorySubFolder.Tiles))
            Assert.StartsWith(FileRepository.GetLayOutFolder(), tile)
            Assert.Equal("", FileRepository.GetFullFileName("", FileRepositorySubFolder.Log))
        End Sub

        <Fact>
        Public Sub FileRepository_LayoutFolderFollowsTheEntity()
            Using scope As New ClientContextScope("DTB", "HQ2")
                Assert.EndsWith("Layouts_HQ2", FileRepository.GetLayOutFolder())
                scope.Set("DTB", "Q2")
                Assert.EndsWith("Layouts_Q2", FileRepository.GetLayOutFolder())
            End Using
        End Sub

        <Fact>
        Public Sub RegRepository_SavesLoadsAndTellsWhatExists()
            Dim repo As New RegRepository() With {.ProductCode = "VelvatixTests"}
            Dim key = "K" & Guid.NewGuid().ToString("N")
            Assert.False(repo.DataExists(key))
            repo.SaveToRepository(key, "plain value")
            Assert.True(repo.DataExists(key))
            Assert.Equal("plain value", repo.LoadFromRepository(key))
            repo.SaveToRepository(key, "second")
            Assert.Equal("second", repo.LoadFromRepository(key))
            Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\SPC-Technology\VelvatixTests", True).DeleteValue(key)
            Dim e = Assert.ThrowsAny(Of Exception)(Function() repo.LoadFromRepository(key))
            Assert.Contains(key, e.Message)
        End Sub

        <Fact>
        Public Sub IsolatedRepository_SavesAndLoads()
            Dim repo As New IsolatedRepository()
            Dim missing = "K" & Guid.NewGuid().ToString("N")
            Assert.False(repo.DataExists(missing))
            Assert.Equal("", repo.LoadFromRepository(missing))
            Dim key = "HelperTest"
            repo.SaveToRepository(key, "stored")
            Assert.True(repo.DataExists(key))
            Assert.Equal("stored", repo.LoadFromRepository(key))
            repo.SaveToRepository(key, "again")
            Assert.Equal("again", repo.LoadFromRepository(key))
        End Sub

        <Fact>
        Public Sub IsolatedRepository_KeepsAnEncryptedValueUnreadable()
            Dim repo As New IsolatedRepository()
            Dim key = "HelperTest.Secret"
            repo.SaveToRepository(key, "Mật khẩu p@ss", True)
            Assert.DoesNotContain("p@ss", repo.LoadFromRepository(key))
            Assert.Equal("Mật khẩu p@ss", repo.LoadFromRepository(key, True))
        End Sub

        <Fact>
        Public Sub HelpRepository_SavesAndFindsTopics()
            Dim name = "HelperTest"
            File.Delete(Path.Combine(FileRepository.GetAppFolder(), "Help", name & ".help"))
            Dim help = HelpRepository.GetHelp(name)
            Assert.Equal("", help.GetTopic("EMPUI.Name"))
            help.SaveTopic("EMPUI.lbNameTextBox1", "Employee name")
            help.SaveTopic("EMPUI.lbName", "Name of the employee")
            help.SaveTopic("EMPUI", "Employee screen")
            help.UpdateHelp()

            ' A second file in between makes the first be read again from disk.
            HelpRepository.GetHelp("velvatixHelp")
            Dim reread = HelpRepository.GetHelp(name)
            Assert.NotSame(help, reread)
            Assert.Equal("Name of the employee", reread.GetTopic("EMPUI.NameTextBox2"))
            ' An unknown field falls back to its form's topic.
            Assert.Equal("Employee screen", reread.GetTopic("EMPUI.Unknown"))
            Assert.Equal({"EMPUI.NAME", "EMPUI"}, reread.GetRelatedKeys("EMPUI.Salary").ToArray())
            Assert.Equal("Form.Name", HelpRepository.CleanKeySuffix("Form.lbNameTextBox1"))
        End Sub
    End Class
End Namespace
