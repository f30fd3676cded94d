Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub OpensWithTheSeededValuesInEnglish()
        WithMain(
            Sub(main)
                Assert.Equal("SSD Drive Tweaker", main.FrameTop.Text)
                Assert.Equal("Windows Indexing Service", main.chkXPIndexService.Text)
                Assert.Equal("English", main.CboLanguage.Text)
                ' Six prefetcher entries against four for superfetch; one prefetcher entry is
                ' blank, as TweakTests shows.
                Assert.Equal(6, main.ddbPrefetcher.Items.Count)
                Assert.Equal("Application launch and boot enabled", main.ddbPrefetcher.Text)
                Assert.Equal(4, main.ddbSuperfetch.Items.Count)
                Assert.Equal("Application launch and boot enabled", main.ddbSuperfetch.Text)
                ' Services: WSearch 2, CiSvc 3 and srservice 2 all tick their box.
                Assert.True(main.chkIndexService.Checked)
                Assert.True(main.chkXPIndexService.Checked)
                Assert.True(main.chkXPSystemRestore.Checked)
                Assert.False(main.chkclearPageFilesAtShutdown.Checked)
                Assert.True(main.chkLargeSystemCache.Checked)
                Assert.True(main.chkNtfsMemoryUsage.Checked)
                Assert.True(main.chkNtfsDisable8dot3NameCreation.Checked)
                Assert.False(main.chkNtfsDisableLastAccessUpdate.Checked)
                Assert.False(main.chkBootTracing.Checked)
                ' An empty label means the start read reported no error.
                Assert.Equal("", main.ToolStripStatusLabel1.Text)
                ' The first line of /proc/meminfo is MemTotal, with the kB figure as its second
                ' field; the label shows it in MB, so 8052636 kB gives 7863.9, rounded to 7864MB.
                Dim memTotalKB = CLng(File.ReadLines("/proc/meminfo").First().Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(1))
                Assert.EndsWith(" RAM: " & Math.Round(memTotalKB / 1024) & "MB", main.lblWindows.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub DisablesTheBoxOfAMissingService()
        WithMain(
            Sub(main)
                ' With CiSvc's key deleted, its box is expected to be clear and disabled, while
                ' the other service boxes stay usable.
                Assert.False(main.chkXPIndexService.Enabled)
                Assert.False(main.chkXPIndexService.Checked)
                Assert.True(main.chkIndexService.Enabled)
            End Sub,
            Sub() Registry.LocalMachine.DeleteSubKeyTree(Services & "CiSvc"))
    End Sub

End Class
