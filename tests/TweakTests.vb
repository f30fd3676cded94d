''' <summary>
''' Checks that each tweak control writes its registry value, and that the tick each box shows is
''' not always the value it stores. Each test opens the window through WithMain, changes controls or
''' clicks a button, and then reads the values back with Dword. The one-click buttons are driven
''' through Answering, which answers their message boxes and returns their texts in order. Service
''' changes are checked through the sc.exe lines in the record file. Only the refresh test starts
''' TimerGetSettings again; in the other tests it stays stopped as ShowMain left it.
''' </summary>
Public Class TweakTests

    <Fact>
    Public Sub ListsWriteTheIndexChosen()
        WithMain(
            Sub(main)
                ' Index 1 writes 1, and the status label shows the name and the value written.
                main.ddbPrefetcher.SelectedIndex = 1
                Assert.Equal(1, Dword(PrefetchParameters, "EnablePrefetcher"))
                Assert.Equal("EnablePrefetcher set to: 1", main.ToolStripStatusLabel1.Text)
                ' The blank entry stands for 4, which is never written: "Experimental" (5) is.
                main.ddbPrefetcher.SelectedIndex = 4
                Assert.Equal("Experimental", main.ddbPrefetcher.Text)
                Assert.Equal(5, Dword(PrefetchParameters, "EnablePrefetcher"))
                ' Superfetch maps index 0 straight to 0.
                main.ddbSuperfetch.SelectedIndex = 0
                Assert.Equal(0, Dword(PrefetchParameters, "EnableSuperfetch"))
            End Sub)
    End Sub

    <Fact>
    Public Sub BoxesWriteTheirValuesAndKeepThemAtTheRefresh()
        WithMain(
            Sub(main)
                ' Every box is flipped from its seeded tick, so each handler sees a real change.
                main.chkclearPageFilesAtShutdown.CheckState = CheckState.Checked
                main.chkLargeSystemCache.CheckState = CheckState.Unchecked
                main.chkNtfsMemoryUsage.CheckState = CheckState.Unchecked
                main.chkNtfsDisable8dot3NameCreation.CheckState = CheckState.Unchecked
                main.chkNtfsDisableLastAccessUpdate.CheckState = CheckState.Checked
                main.chkBootTracing.CheckState = CheckState.Checked
                ' Some stored values run opposite to the tick: unticking LargeSystemCache writes
                ' 1, unticking NtfsMemoryUsage writes 2, unticking 8dot3 writes 1, and ticking
                ' LastAccessUpdate writes 0.
                Assert.Equal(1, Dword(MemoryManagement, "ClearPageFileAtShutdown"))
                Assert.Equal(1, Dword(MemoryManagement, "LargeSystemCache"))
                Assert.Equal(2, Dword(FileSystem, "NtfsMemoryUsage"))
                Assert.Equal(1, Dword(FileSystem, "NtfsDisable8dot3NameCreation"))
                Assert.Equal(0, Dword(FileSystem, "NtfsDisableLastAccessUpdate"))
                Assert.Equal(1, Dword(PrefetchParameters, "EnableBootTrace"))

                ' Another program changes a value: the timer's refresh shows it and keeps the boxes.
                Store(PrefetchParameters, "EnablePrefetcher", 2)
                ' ShowMain stopped the timer, so starting it here is the only way the refresh runs
                ' in this test.
                main.TimerGetSettings.Start()
                Dim waited = Stopwatch.StartNew()
                ' Timer ticks arrive through this thread's message loop, so the loop pumps it;
                ' after ten seconds it gives up and lets the assertion below report.
                While main.ddbPrefetcher.SelectedIndex <> 2 AndAlso waited.Elapsed.TotalSeconds < 10
                    Application.DoEvents()
                End While
                Assert.Equal(2, main.ddbPrefetcher.SelectedIndex)
                ' After the refresh each box still shows the tick set above, so reading the stored
                ' values back must map to the same ticks.
                Assert.True(main.chkclearPageFilesAtShutdown.Checked)
                Assert.False(main.chkLargeSystemCache.Checked)
                Assert.False(main.chkNtfsMemoryUsage.Checked)
                Assert.False(main.chkNtfsDisable8dot3NameCreation.Checked)
                Assert.True(main.chkNtfsDisableLastAccessUpdate.Checked)
                Assert.True(main.chkBootTracing.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub AutoTweakSetsTheSsdValues()
        WithMain(
            Sub(main)
                ' Both buttons are enabled so that Auto Tweak asks both questions; answering No to
                ' each skips the information.
                main.cmdWindowsVistaDefrag.Enabled = True
                main.cmdVistaSystemRestore.Enabled = True
                Dim boxes = Answering(Sub() main.cmdAutoTweak.PerformClick(), DialogResult.No, DialogResult.No)
                Assert.Equal({"Do you Wish to View Information to Disable the Windows Defrag",
                              "Do you Wish to View Information to Disable the Windows System Restore",
                              "Please Reboot the Computer for changes to take effect."}, boxes)
                ' These are the values Auto Tweak writes.
                Assert.Equal(0, Dword(PrefetchParameters, "EnablePrefetcher"))
                Assert.Equal(0, Dword(PrefetchParameters, "EnableSuperfetch"))
                Assert.Equal(1, Dword(MemoryManagement, "LargeSystemCache"))
                Assert.Equal(2, Dword(FileSystem, "NtfsMemoryUsage"))
                Assert.Equal(1, Dword(FileSystem, "NtfsDisable8dot3NameCreation"))
                Assert.Equal(1, Dword(FileSystem, "NtfsDisableLastAccessUpdate"))
                Assert.Equal(0, Dword(MemoryManagement, "ClearPageFileAtShutdown"))
                Assert.Equal(0, Dword(PrefetchParameters, "EnableBootTrace"))
                AssertRecorded("sc.exe config WSearch start= disabled", "sc.exe config CiSvc start= disabled", "sc.exe config srservice start= disabled",
                               "sc.exe stop WSearch", "sc.exe stop CiSvc", "sc.exe stop srservice")
            End Sub)
    End Sub

    <Fact>
    Public Sub RestoreDefaultsSetsTheWindowsValues()
        WithMain(
            Sub(main)
                ' With both buttons disabled, Restore Defaults asks no question and shows only the
                ' scheduler reminder and the reboot notice.
                main.cmdWindowsVistaDefrag.Enabled = False
                main.cmdVistaSystemRestore.Enabled = False
                Dim boxes = Answering(Sub() main.cmdDefault.PerformClick())
                Assert.Equal({"Dont forget to Check the Windows Scheduler for a Defrag Schedule to Delete it.",
                              "Please Reboot the Computer for changes to take effect."}, boxes)
                ' Restore Defaults writes 3 for both prefetch values.
                Assert.Equal(3, Dword(PrefetchParameters, "EnablePrefetcher"))
                Assert.Equal(3, Dword(PrefetchParameters, "EnableSuperfetch"))
                Assert.Equal(0, Dword(MemoryManagement, "LargeSystemCache"))
                Assert.Equal(1, Dword(FileSystem, "NtfsMemoryUsage"))
                Assert.Equal(0, Dword(FileSystem, "NtfsDisable8dot3NameCreation"))
                Assert.Equal(0, Dword(FileSystem, "NtfsDisableLastAccessUpdate"))
                Assert.Equal(0, Dword(MemoryManagement, "ClearPageFileAtShutdown"))
                AssertRecorded("sc.exe config WSearch start= auto", "sc.exe config CiSvc start= auto", "sc.exe config srservice start= auto",
                               "sc.exe start WSearch", "sc.exe start CiSvc", "sc.exe start srservice")
            End Sub,
            Sub()
                ' The SSD values that Auto Tweak leaves.
                Store(PrefetchParameters, "EnablePrefetcher", 0)
                Store(PrefetchParameters, "EnableSuperfetch", 0)
                Store(MemoryManagement, "ClearPageFileAtShutdown", 1)
                Store(MemoryManagement, "LargeSystemCache", 1)
                Store(FileSystem, "NtfsMemoryUsage", 2)
                Store(FileSystem, "NtfsDisable8dot3NameCreation", 1)
                ' All three services start at 4, so setting them to auto and starting them is a
                ' change from disabled.
                For Each service In {"WSearch", "CiSvc", "srservice"}
                    Store(Services & service, "Start", 4)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub AWriteToAMissingKeyShowsItsErrorAndTheProgramGoesOn()
        WithMain(
            Sub(main)
                ' The key is deleted after the window has opened, so only the write fails and the
                ' start read does not.
                Registry.LocalMachine.DeleteSubKeyTree(FileSystem)
                main.chkNtfsMemoryUsage.CheckState = CheckState.Unchecked
                ' The label names the failing routine and the value it tried to write.
                Assert.StartsWith("Error: 'SaveValueDWORD (NtfsMemoryUsage): ': ", main.ToolStripStatusLabel1.Text)
                ' A write under another key still succeeds after the error.
                main.chkBootTracing.CheckState = CheckState.Checked
                Assert.Equal("EnableBootTrace set to: 1", main.ToolStripStatusLabel1.Text)
                Assert.Equal(1, Dword(PrefetchParameters, "EnableBootTrace"))
            End Sub)
    End Sub

End Class
