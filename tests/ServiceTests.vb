Imports System.Threading

''' <summary>
''' Each test runs through WithMain, so it starts from the seeded registry and an empty record file,
''' and checks the status text together with the sc.exe lines the record file gains.
''' </summary>
Public Class ServiceTests

    <Fact>
    Public Sub MainWindowBoxesDisableAndEnableTheirService()
        WithMain(
            Sub(main)
                ' Unticking a service box is expected to set the service to disabled and then stop
                ' it; AssertRecorded polls because Shell returns before sc.exe has run.
                main.chkXPIndexService.CheckState = CheckState.Unchecked
                Assert.Equal("Service: CiSvc set to disabled", main.ToolStripStatusLabel1.Text)
                AssertRecorded("sc.exe config CiSvc start= disabled", "sc.exe stop CiSvc")
                ' WSearch starts ticked, so it is unticked first to make the next line a real
                ' change that runs the enable path.
                main.chkIndexService.CheckState = CheckState.Unchecked
                main.chkIndexService.CheckState = CheckState.Checked
                Assert.Equal("Service: WSearch set to auto", main.ToolStripStatusLabel1.Text)
                ' The service is configured before it is started.
                Assert.Contains("sc.exe config WSearch start= auto", IO.File.ReadAllLines(RecordFile))
                AssertRecorded("sc.exe config WSearch start= auto", "sc.exe start WSearch")
                ' The system restore box drives srservice with the same disable-then-stop pair.
                main.chkXPSystemRestore.CheckState = CheckState.Unchecked
                AssertRecorded("sc.exe config srservice start= disabled", "sc.exe stop srservice")
            End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedWindowOpensBesideTheMainOneFollowsItAndCloses()
        WithMain(
            Sub(main)
                main.cmdAdvancedShow.PerformClick()
                ' DoEvents lets the new window finish showing before its Visible and position are
                ' read.
                Application.DoEvents()
                Dim advanced = Global.SSDTweaker.My.MyProject.Forms.frmAdvancedOption
                Assert.True(advanced.Visible)
                ' The advanced window sits 15 pixels past the main window's right edge and level
                ' with its top; a main window at Left 100 and Width 400 puts it at 515.
                Assert.Equal(main.Left + main.Width + 15, advanced.Left)
                Assert.Equal(main.Top, advanced.Top)
                ' No DoEvents follows these moves, so the advanced window must follow while the
                ' Left and Top assignments themselves run.
                main.Left += 40
                main.Top += 30
                Assert.Equal(main.Left + main.Width + 15, advanced.Left)
                Assert.Equal(main.Top, advanced.Top)
                advanced.cmdClose.PerformClick()
                ' Close must dispose the advanced window, not merely hide it.
                Assert.True(advanced.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedBoxesShowTheStartValuesAndSetTheirService()
        WithMain(
            Sub(main)
                main.cmdAdvancedShow.PerformClick()
                Application.DoEvents()
                Dim advanced = Global.SSDTweaker.My.MyProject.Forms.frmAdvancedOption
                ' These ticks follow the Start values stored by prepare: UxSms at 3 and
                ' TabletInputService at 4 leave their boxes clear, and of the boxes checked here
                ' only WebClient's 0 also disables its box.
                Assert.True(advanced.chkServiceApplicationExperience.Checked)
                Assert.False(advanced.chkServiceUxSms.Checked)
                Assert.False(advanced.chkServiceTabletPC.Checked)
                Assert.True(advanced.chkServicesThemes.Checked)
                Assert.False(advanced.chkServiceWebClient.Enabled)
                Assert.True(advanced.chkServiceTabletPC.Enabled)
                ' Recorded with no lines returns at once because All over an empty list is true,
                ' so the sleep first gives any late sc.exe time to land; opening the window must
                ' launch none.
                Thread.Sleep(1000)
                Assert.Empty(Recorded())

                advanced.chkServicesThemes.CheckState = CheckState.Unchecked
                ' This window's status text takes a different form from the main window's
                ' "Service: ... set to ...".
                Assert.Equal("Themes Changed Startup to: disabled", advanced.ToolStripStatusLabel1.Text)
                AssertRecorded("sc.exe config Themes start= disabled", "sc.exe stop Themes")
                ' prepare left TabletInputService at 4, so ticking is a real change that
                ' configures it as auto and then starts it.
                advanced.chkServiceTabletPC.CheckState = CheckState.Checked
                ' The file is read without waiting, so the config line must already be there, as
                ' it was for WSearch.
                Assert.Contains("sc.exe config TabletInputService start= auto", IO.File.ReadAllLines(RecordFile))
                AssertRecorded("sc.exe config TabletInputService start= auto", "sc.exe start TabletInputService")
            End Sub,
            Sub()
                ' These values are written before the window opens, so its first read of the start
                ' values sees them.
                Store(Services & "AeLookupSvc", "Start", 1)
                Store(Services & "UxSms", "Start", 3)
                Store(Services & "TabletInputService", "Start", 4)
                Store(Services & "WebClient", "Start", 0)
            End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedWindowWithAMissingServiceShowsTheErrorAndSetsNone()
        WithMain(
            Sub(main)
                main.cmdAdvancedShow.PerformClick()
                Application.DoEvents()
                Dim advanced = Global.SSDTweaker.My.MyProject.Forms.frmAdvancedOption
                ' Deleting UxSms's key makes the start-value read fail, and the label names the
                ' routine that failed.
                Assert.StartsWith("Error: 'GetCurrent': ", advanced.ToolStripStatusLabel1.Text)
                ' A tick and an untick are both tried, so neither the enable nor the disable path
                ' may launch sc.exe once the read has failed.
                advanced.chkServiceApplicationExperience.CheckState = CheckState.Checked
                advanced.chkServicesThemes.CheckState = CheckState.Unchecked
                Thread.Sleep(1000)
                Assert.Empty(Recorded())
            End Sub,
            Sub() Registry.LocalMachine.DeleteSubKeyTree(Services & "UxSms"))
    End Sub

    <Fact>
    Public Sub SystemRestoreOpensSystemProperties()
        WithMain(
            Sub(main)
                ' PerformClick does nothing on a disabled button, so the button is enabled by hand
                ' first.
                main.cmdVistaSystemRestore.Enabled = True
                ' No answers are given, so both boxes get OK; the second opens only once the first
                ' is answered.
                Dim boxes = Answering(Sub() main.cmdVistaSystemRestore.PerformClick())
                Assert.Equal({"Press OK to launch System Properties, Then Click System Restore and Untick the Local Disk (C:)(System)",
                              "Click 'System Restore' and Untick the 'Local Disk (C:)(System)' to Disable."}, boxes)
                ' Comparing the whole record expects control.exe to be the only program launched.
                Assert.Equal({"control.exe sysdm.cpl"}, Recorded("control.exe sysdm.cpl"))
            End Sub)
    End Sub

    <Fact>
    Public Sub DefragShowsItsErrorAndTheProgramGoesOn()
        WithMain(
            Sub(main)
                main.cmdWindowsVistaDefrag.Enabled = True
                main.cmdWindowsVistaDefrag.PerformClick()
                ' Had the click thrown, WithMain's worker would catch the exception and fail the
                ' test; instead the error must land in the status label.
                Assert.StartsWith("Error: 'cmdWindowsVistaDefrag_Click': ", main.ToolStripStatusLabel1.Text)
                ' A later change still writes its value, which shows the window keeps working
                ' after the error.
                main.chkBootTracing.CheckState = CheckState.Checked
                Assert.Equal("EnableBootTrace set to: 1", main.ToolStripStatusLabel1.Text)
            End Sub)
    End Sub

End Class
