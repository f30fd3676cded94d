Imports System.Reflection

Public Class WindowTests

    <Fact>
    Public Sub ChosenLanguageCaptionsBothWindowsAndOpensTheNextStart()
        WithMain(
            Sub(main)
                ' Setting the text chooses German, and the captions change at once, also on the
                ' advanced window, which is never shown in this test.
                main.CboLanguage.Text = "German"
                Assert.Equal("Windows XP Index-Dienst", main.chkXPIndexService.Text)
                Assert.Equal("Schließen", Global.SSDTweaker.My.MyProject.Forms.frmAdvancedOption.cmdClose.Text)
                ' The choice is saved to the program's settings, where the next start reads it.
                Assert.Equal("German", GetSetting("SSDMan", "Settings", "Language"))
                main.Close()
                ' Close disposed the window, so ShowMain gets a new default instance, which must
                ' open in the saved language.
                main = ShowMain()
                Assert.Equal("German", main.CboLanguage.Text)
                Assert.Equal("Windows XP Index-Dienst", main.chkXPIndexService.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub HoverWritesTheHelpIntoMoreInfo()
        ' Control's protected OnMouseMove and OnMouseHover are invoked by reflection, raising the
        ' events as a real pointer would.
        Dim hover = Sub(control As Control, handler As String, args As EventArgs)
                        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {args})
                    End Sub
        WithMain(
            Sub(main)
                ' Moving over a main-window box writes that box's help text.
                hover(main.chkNtfsMemoryUsage, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
                Assert.StartsWith("Limit NTFS Momory Usage: ", main.lblMoreInfo.Text)
                hover(main.chkLargeSystemCache, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
                Assert.StartsWith("If the Large Cache option is unchecked", main.lblMoreInfo.Text)
                main.cmdAdvancedShow.PerformClick()
                ' The advanced window's boxes react to hover, and they write into the main
                ' window's lblMoreInfo.
                hover(Global.SSDTweaker.My.MyProject.Forms.frmAdvancedOption.chkServicesThemes, "OnMouseHover", EventArgs.Empty)
                Assert.Equal("Themes: Disabling it will default you to the classic Windows theme.", main.lblMoreInfo.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub RamDiskInfoWritesTheTopTextBox()
        WithMain(
            Sub(main)
                main.cmdRAMDisk.PerformClick()
                Assert.StartsWith("You can download Dataram's RAMDisk from the URL Below", main.txtAbout.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub DownloadUpdateWritesWhereToDownloadFrom()
        WithMain(
            Sub(main)
                ' Mono cannot open an address here, so the code's own fallback shows.
                main.cmdUpdate.PerformClick()
                Assert.Equal("Error Finding Internet Explorer, Download from http://downloads.example/ssdtweaker/SSDTweaker.zip", main.txtAbout.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAndExitAsksForADonationUntilOneIsSaved()
        WithMain(
            Sub(main)
                ' Answering No to the donation question still closes and disposes the window.
                Dim boxes = Answering(Sub() main.cmdExit.PerformClick(), DialogResult.No)
                Assert.Equal({"I hope you have found this App handy." & vbCrLf & vbCrLf & "Would you like to make a donation?"}, boxes)
                Assert.True(main.IsDisposed)
                ' Once Donated is saved as "1", exit asks nothing.
                SaveSetting("SSDMan", "Settings", "Donated", "1")
                main = ShowMain()
                boxes = Answering(Sub() main.cmdExit.PerformClick())
                Assert.Empty(boxes)
                Assert.True(main.IsDisposed)
            End Sub)
    End Sub

End Class
