' Shows and changes a set of Windows memory-management, prefetch, NTFS and service-startup
' settings under HKEY_LOCAL_MACHINE through checkboxes and drop-down lists on one form.
' GetSettingsFromReg reads the registry into the controls while DontSave is raised. The change
' handlers that fire during that read reach SaveValueDWORD or ServiceManager but return without
' writing. Once the flag is lowered, each user change is written back at once. cmdAutoTweak and
' cmdDefault only set control states and rely on those same handlers to do the writing. Option
' Compare Text makes string comparisons here, such as the startup type test in ServiceManager,
' case-insensitive.
Option Compare Text

Partial Class frmSSD

    ''' <summary>
    ''' Write guard shared by SaveValueDWORD, SaveValueMULTI and ServiceManager: while True they
    ''' return at once. Load and GetSettingsFromReg set it before filling controls, and only the end
    ''' of GetSettingsFromReg clears it.
    ''' </summary>
    Private DontSave As Boolean

    ''' <summary>
    ''' Hovering shows a help line in lblMoreInfo, taken from LanguageText by index; the
    ''' neighbouring handlers use indexes 39 to 44 in the same way.
    ''' </summary>
    Private Sub chkclearPageFilesAtShutdown_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkclearPageFilesAtShutdown.MouseMove
        lblMoreInfo.Text = LanguageText(38)
    End Sub

    Private Sub chkIndexService_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkIndexService.MouseMove
        lblMoreInfo.Text = LanguageText(39)
    End Sub

    Private Sub chkNtfsDisable8dot3NameCreation_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkNtfsDisable8dot3NameCreation.MouseMove
        lblMoreInfo.Text = LanguageText(40)
    End Sub

    Private Sub chkNtfsDisableLastAccessUpdate_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkNtfsDisableLastAccessUpdate.MouseMove
        lblMoreInfo.Text = LanguageText(41)
    End Sub

    Private Sub chkNtfsMemoryUsage_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkNtfsMemoryUsage.MouseMove
        lblMoreInfo.Text = LanguageText(42)
    End Sub

    Private Sub chkPageFile_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        lblMoreInfo.Text = LanguageText(43)
    End Sub

    Private Sub chkXPSystemRestore_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkXPSystemRestore.MouseMove
        lblMoreInfo.Text = LanguageText(44)
    End Sub

    ''' <summary>
    ''' DontSave is raised first so that adding list items and selecting indexes cannot trigger
    ''' registry writes before GetSettingsFromReg has loaded real values.
    ''' </summary>
    Private Sub frmSSD_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        DontSave = True
        LanguageSelect(GetSetting("SSDMan", "Settings", "Language", "English"))
        Me.Text = "SSD Tweaker for Windows XP/Vista/7 x86 & x64 (5-June-2010)"
        ToolStripStatusLabel1.Text = ""

        ' The list position is written unchanged as the EnablePrefetcher value, so item order must
        ' match the registry numbers 0 to 5.
        Me.ddbPrefetcher.Items.Add("Disabled")
        Me.ddbPrefetcher.Items.Add("Application launch prefetching enabled")
        Me.ddbPrefetcher.Items.Add("Boot prefetching enabled")
        Me.ddbPrefetcher.Items.Add("Application launch and boot enabled")
        ' Blank placeholder that keeps "Experimental" at index 5;
        ' ddbPrefetcher_SelectedIndexChanged moves any choice of index 4 to 5.
        Me.ddbPrefetcher.Items.Add("")
        Me.ddbPrefetcher.Items.Add("Experimental")

        ' Four items, so only EnableSuperfetch values 0 to 3 can be shown; GetSettingsFromReg
        ' reports larger values in the status bar instead.
        Me.ddbSuperfetch.Items.Add("Disabled")
        Me.ddbSuperfetch.Items.Add("Application launch prefetching enabled")
        Me.ddbSuperfetch.Items.Add("Boot prefetching enabled")
        Me.ddbSuperfetch.Items.Add("Application launch and boot enabled")

        GetSettingsFromReg()

        Dim TotalRam As Integer

        ' Bytes divided twice by 1024 give megabytes, rounded to a whole number, e.g. 4294967296
        ' bytes gives 4096.
        TotalRam = Math.Round(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024, 0)
        Me.lblWindows.Text = My.Computer.Info.OSFullName & " " & My.Computer.Info.OSVersion _
                       & " RAM: " & CStr(TotalRam) & "MB"
    End Sub

    ''' <summary>
    ''' Writes one integer value under HKEY_LOCAL_MACHINE and reports it in the status bar. Does
    ''' nothing while DontSave is set.
    ''' </summary>
    Private Sub SaveValueDWORD(ByVal RegKeyPath As String, ByVal RegKeyName As String, ByVal RegKeyValue As Integer)
        On Error GoTo ErrorHandler
        If DontSave = True Then Exit Sub

        ' The status text is set before the write, so on failure GeneralError replaces it with the
        ' error message.
        ToolStripStatusLabel1.Text = RegKeyName & " set to: " & CStr(RegKeyValue)

        ' OpenSubKey with True opens the key for writing; a missing key returns Nothing, and the
        ' call on it raises an error that jumps to ErrorHandler. An Integer argument is stored as
        ' a DWORD.
        My.Computer.Registry.LocalMachine.OpenSubKey(RegKeyPath, True).SetValue(RegKeyName, RegKeyValue)
        Exit Sub
ErrorHandler:
        GeneralError("SaveValueDWORD (" & RegKeyName & "): ", Err.GetException)
    End Sub

    ''' <summary>
    ''' Same flow as SaveValueDWORD but with a String argument, which SetValue stores as a string
    ''' value. Here the status text is set only after a successful write.
    ''' </summary>
    Private Sub SaveValueMULTI(ByVal RegKeyPath As String, ByVal RegKeyName As String, ByVal RegKeyValue As String)
        On Error GoTo ErrorHandler
        If DontSave = True Then Exit Sub

        My.Computer.Registry.LocalMachine.OpenSubKey(RegKeyPath, True).SetValue(RegKeyName, RegKeyValue)
        ToolStripStatusLabel1.Text = RegKeyName & " set to: " & RegKeyValue
        Exit Sub
ErrorHandler:
        GeneralError("SaveValueMULTI (" & RegKeyName & "): ", Err.GetException)
    End Sub

    ''' <summary>
    ''' Sets a service's startup type with sc.exe and then stops or starts it. Does nothing while
    ''' DontSave is set.
    ''' </summary>
    Public Sub ServiceManager(ByVal ServiceName As String, ByVal StartupType As String)
        On Error GoTo ErrorHandler
        If DontSave = True Then Exit Sub

        ' Quotes inside the arguments are removed before wrapping, so a value cannot end the
        ' quoted argument early, e.g. WSearch becomes "WSearch". sc.exe expects the space after
        ' "start=".
        Dim QuotedName As String = """" & Replace(ServiceName, """", "") & """"
        Dim QuotedType As String = """" & Replace(StartupType, """", "") & """"
        ' Shell waits for this call to finish, so the service is no longer disabled when the later
        ' sc.exe call starts it.
        Shell("sc.exe config " & QuotedName & " start= " & QuotedType, vbHide, True)
        ' Case-insensitive under Option Compare Text, so "Disabled" also stops the service. The
        ' stop and start calls are not waited for.
        If StartupType = "disabled" Then
            Shell("sc.exe stop " & QuotedName, vbHide)
        Else
            Shell("sc.exe start " & QuotedName, vbHide)
        End If
        ToolStripStatusLabel1.Text = "Service: " & ServiceName & " set to " & StartupType
        Exit Sub
' Only failures to launch sc.exe reach this handler; sc.exe exit codes are not read, so the status
' text above appears even when sc.exe itself fails.
ErrorHandler:
        GeneralError("ServiceManager (" & ServiceName & "): ", Err.GetException)
    End Sub

    ''' <summary>
    ''' Handles both CheckedChanged and CheckStateChanged, so one click can write the same value
    ''' twice. The Indeterminate state is skipped because it has no registry value here.
    ''' </summary>
    Private Sub chkclearPageFilesAtShutdown_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkclearPageFilesAtShutdown.CheckedChanged, chkclearPageFilesAtShutdown.CheckStateChanged
        If chkclearPageFilesAtShutdown.CheckState = CheckState.Indeterminate Then
            Exit Sub
        End If
        ' The string is padded and then converted to the Integer parameter, e.g. Checked (1) gives
        ' "00000001", which is written as 1, and Unchecked gives 0.
        SaveValueDWORD("System\CurrentControlSet\Control\Session Manager\Memory Management", "ClearPageFileAtShutdown", "0000000" & CStr(chkclearPageFilesAtShutdown.CheckState))

    End Sub

    ''' <summary>
    ''' Unchecked maps to the "disabled" startup type. Checked or Indeterminate maps to "auto". The
    ''' two handlers below follow the same pattern for their services.
    ''' </summary>
    Private Sub chkIndexService_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkIndexService.CheckStateChanged
        If chkIndexService.CheckState = CheckState.Unchecked Then
            ServiceManager("WSearch", "disabled")
        Else
            ServiceManager("WSearch", "auto")
        End If
    End Sub

    Private Sub chkXPIndexService_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkXPIndexService.CheckStateChanged
        If chkXPIndexService.CheckState = CheckState.Unchecked Then
            ServiceManager("CiSvc", "disabled")
        Else
            ServiceManager("CiSvc", "auto")
        End If
    End Sub

    Private Sub chkXPSystemRestore_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkXPSystemRestore.CheckStateChanged
        If chkXPSystemRestore.CheckState = CheckState.Unchecked Then
            ServiceManager("srservice", "disabled")
        Else
            ServiceManager("srservice", "auto")
        End If
    End Sub

    ''' <summary>
    ''' Sets every available control to its reduced-activity state. Each assignment fires that
    ''' control's change handler, which does the actual registry or service write.
    ''' </summary>
    Private Sub cmdAutoTweak_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAutoTweak.Click
        ' A list left at -1 was disabled by GetSettingsFromReg because its value was missing or
        ' out of range, so it is not changed here.
        If Not (ddbSuperfetch.SelectedIndex = -1) Then ddbSuperfetch.SelectedIndex = 0
        If Not (ddbPrefetcher.SelectedIndex = -1) Then ddbPrefetcher.SelectedIndex = 0
        ' Disabled checkboxes are skipped because GetSettingsFromReg disables them when their
        ' service key or Start value was not found.
        If chkIndexService.Enabled = True Then chkIndexService.CheckState = CheckState.Unchecked
        If chkXPIndexService.Enabled = True Then chkXPIndexService.CheckState = CheckState.Unchecked
        If chkXPSystemRestore.Enabled = True Then chkXPSystemRestore.CheckState = CheckState.Unchecked
        If chkclearPageFilesAtShutdown.Enabled = True Then chkclearPageFilesAtShutdown.CheckState = CheckState.Unchecked
        If chkLargeSystemCache.Enabled = True Then chkLargeSystemCache.CheckState = CheckState.Unchecked
        If chkNtfsMemoryUsage.Enabled = True Then chkNtfsMemoryUsage.CheckState = CheckState.Unchecked
        If chkNtfsDisable8dot3NameCreation.Enabled = True Then chkNtfsDisable8dot3NameCreation.CheckState = CheckState.Unchecked
        If chkNtfsDisableLastAccessUpdate.Enabled = True Then chkNtfsDisableLastAccessUpdate.CheckState = CheckState.Unchecked
        If chkBootTracing.Enabled = True Then chkBootTracing.CheckState = CheckState.Unchecked

        ' These buttons only open system tools for the user to change settings by hand; nothing is
        ' written here.
        If Me.cmdWindowsVistaDefrag.Enabled = True Then
            If MsgBox("Do you Wish to View Information to Disable the Windows Defrag", MsgBoxStyle.YesNo, "Disable Windows Defrag") = MsgBoxResult.Yes Then
                cmdWindowsVistaDefrag_Click(Me.cmdWindowsVistaDefrag, New System.EventArgs())
            End If
        End If

        If Me.cmdVistaSystemRestore.Enabled = True Then
            If MsgBox("Do you Wish to View Information to Disable the Windows System Restore", MsgBoxStyle.YesNo, "Disable Windows System Restore") = MsgBoxResult.Yes Then
                cmdVistaSystemRestore_Click(Me.cmdVistaSystemRestore, New System.EventArgs())
            End If
        End If

        ' GetSettingsFromReg disables this button when OSVersion begins with "6.1", so this
        ' reminder appears only on those systems.
        If Me.cmdWindowsVistaDefrag.Enabled = False Then
            MsgBox("Dont forget to Check the Windows Defrag Schedule to Disable it.", MsgBoxStyle.Information)
        End If
        MsgBox("Please Reboot the Computer for changes to take effect.", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Restores the opposite states to cmdAutoTweak: lists go to index 3 and most checkboxes are
    ''' checked. ClearPageFileAtShutdown stays unchecked, and boot tracing is not touched.
    ''' </summary>
    Private Sub cmdDefault_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDefault.Click
        If Not (ddbSuperfetch.SelectedIndex = -1) Then ddbSuperfetch.SelectedIndex = 3
        If Not (ddbPrefetcher.SelectedIndex = -1) Then ddbPrefetcher.SelectedIndex = 3
        If chkIndexService.Enabled = True Then chkIndexService.CheckState = CheckState.Checked
        If chkXPIndexService.Enabled = True Then chkXPIndexService.CheckState = CheckState.Checked
        If chkXPSystemRestore.Enabled = True Then chkXPSystemRestore.CheckState = CheckState.Checked
        If chkclearPageFilesAtShutdown.Enabled = True Then chkclearPageFilesAtShutdown.CheckState = CheckState.Unchecked
        If chkLargeSystemCache.Enabled = True Then chkLargeSystemCache.CheckState = CheckState.Checked
        If chkNtfsMemoryUsage.Enabled = True Then chkNtfsMemoryUsage.CheckState = CheckState.Checked
        If chkNtfsDisable8dot3NameCreation.Enabled = True Then chkNtfsDisable8dot3NameCreation.CheckState = CheckState.Checked
        If chkNtfsDisableLastAccessUpdate.Enabled = True Then chkNtfsDisableLastAccessUpdate.CheckState = CheckState.Checked

        If Me.cmdWindowsVistaDefrag.Enabled = True Then
            If MsgBox("Do you Wish to View Information to Enable the Windows Defrag", MsgBoxStyle.YesNo, "Enable Windows Defrag") = MsgBoxResult.Yes Then
                cmdWindowsVistaDefrag_Click(Me.cmdWindowsVistaDefrag, New System.EventArgs())
            End If
        End If

        If Me.cmdVistaSystemRestore.Enabled = True Then
            If MsgBox("Do you Wish to View Information to Enable the Windows System Restore", MsgBoxStyle.YesNo, "Enable Windows System Restore") = MsgBoxResult.Yes Then
                cmdVistaSystemRestore_Click(Me.cmdVistaSystemRestore, New System.EventArgs())
            End If
        End If

        ' GetSettingsFromReg disables both of these buttons together, so testing this one gives
        ' the same result as testing the defrag button.
        If Me.cmdVistaSystemRestore.Enabled = False Then
            MsgBox("Dont forget to Check the Windows Scheduler for a Defrag Schedule to Delete it.", MsgBoxStyle.Information)
        End If
        MsgBox("Please Reboot the Computer for changes to take effect.", MsgBoxStyle.Information)
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' GetSetting returns a string, which is converted for the numeric comparison with 0. The
        ' flag is stored only when the user answers Yes, so the prompt repeats on each exit until
        ' then.
        If (GetSetting("SSDMan", "Settings", "Donated", "0")) = 0 Then
            If MessageBox.Show("I hope you have found this App handy." & vbCrLf & vbCrLf & "Would you like to make a donation?", "SSD Tweaker", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                ShowDonate()
                SaveSetting("SSDMan", "Settings", "Donated", "1")
            End If
        End If

        Me.Close()
    End Sub
    Private Sub cmdRAMDisk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRAMDisk.Click
        Me.txtAbout.Text = "You can download Dataram's RAMDisk from the URL Below" & vbCrLf & "http://www.cenatek.com/product_page_ramdisk_download_list.php" & vbCrLf & "You can set your internet browser and Temp folder to this drive."
    End Sub

    Private Sub cmdReloadSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        GetSettingsFromReg()
    End Sub

    Public Sub FirstRun()
    End Sub

    Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdate.Click
        On Error GoTo ErrorHandler
        ' Process.Start with an address opens it in the system's default handler. If that fails,
        ' ErrorHandler still shows the address in txtAbout.
        Process.Start("http://downloads.example/ssdtweaker/SSDTweaker.zip")
        Me.txtAbout.Text = "Download from " & "http://downloads.example/ssdtweaker/SSDTweaker.zip"
        Exit Sub
ErrorHandler:
        Me.txtAbout.Text = "Error Finding Internet Explorer, Download from " & "http://downloads.example/ssdtweaker/SSDTweaker.zip"
    End Sub

    Private Sub cmdVistaSystemRestore_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdVistaSystemRestore.Click
        ' Resume Next in the handler below carries on with the following statement, so the second
        ' message still appears if launching the control panel fails.
        On Error GoTo ErrorHandler
        MsgBox("Press OK to launch System Properties, Then Click System Restore and Untick the Local Disk (C:)(System)", MsgBoxStyle.Information)
        Shell("control.exe sysdm.cpl", AppWinStyle.NormalFocus)
        MsgBox("Click 'System Restore' and Untick the 'Local Disk (C:)(System)' to Disable.", MsgBoxStyle.Information)
        Exit Sub
ErrorHandler:
        GeneralError("cmdVistaSystemRestore_Click", Err.GetException)
        Resume Next
    End Sub

    Private Sub cmdWhatIsIntelTurboMemory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.txtAbout.Text = "Intel TurboMemory Info: http://www.intel.com/design/flash/nand/turbomemory/index.htm"
    End Sub

    Private Sub cmdWindowsVistaDefrag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWindowsVistaDefrag.Click
        On Error GoTo ErrorHandler

        ' Only the first character of OSVersion is read: "6.1.7600" gives 6 and opens dfrgui.exe,
        ' while "5.1.2600" gives 5 and runs Defrag.exe. A version starting with "10" gives 1 and
        ' also takes Case Else.
        Select Case CInt(Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion, 1))
            Case 6
                Process.Start(System.Environment.SystemDirectory & "\dfrgui.exe")
            Case Else
                Shell(System.Environment.SystemDirectory & "\Defrag.exe", AppWinStyle.NormalFocus)
        End Select

        Exit Sub
ErrorHandler:
        GeneralError("cmdWindowsVistaDefrag_Click", Err.GetException)
        Resume Next
    End Sub

    Private Sub ddbSuperfetch_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ddbSuperfetch.SelectedIndexChanged
        ' -1 means no selection, which happens while the list is being reset, so nothing is
        ' written. Otherwise the index itself is the registry value.
        If ddbSuperfetch.SelectedIndex = -1 Then Exit Sub
        SaveValueDWORD("System\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", ddbSuperfetch.SelectedIndex)
    End Sub

    Private Sub ddbPrefetcher_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ddbPrefetcher.SelectedIndexChanged
        If ddbPrefetcher.SelectedIndex = -1 Then Exit Sub
        ' Setting the index here raises this event again, and that nested call writes 5. The outer
        ' call then continues and writes SelectedIndex, which is now 5, a second time.
        If ddbPrefetcher.SelectedIndex = 4 Then ddbPrefetcher.SelectedIndex = 5
        SaveValueDWORD("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", ddbPrefetcher.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Reloads every control from the registry with writes suppressed, and enables writes only at
    ''' the end. Until On Error Resume Next, any error, such as a missing key making OpenSubKey
    ''' return Nothing, is passed up to the caller.
    ''' </summary>
    Public Sub GetSettingsFromReg()
        Dim Settings As Microsoft.Win32.RegistryKey = Nothing
        Dim ddbSuperfetchSelect, ddbPrefetcherSelect As Integer
        Dim ValueCheck As Decimal
        DontSave = True

        Settings = My.Computer.Registry.LocalMachine
        ' A missing value falls back to "-1", which selects nothing and then disables the list.
        ddbPrefetcherSelect = CInt(Settings.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True).GetValue("EnablePrefetcher", "-1"))
        ' Values 6 and above have no list item, so the previous selection is kept and the value is
        ' reported in the status bar.
        If ddbPrefetcherSelect < 6 Then
            ddbPrefetcher.SelectedIndex = ddbPrefetcherSelect
        Else
            ToolStripStatusLabel1.Text = "PrefetchBox Error: " & CStr(ddbPrefetcherSelect)
        End If
        If ddbPrefetcher.SelectedIndex = -1 Then ddbPrefetcher.Enabled = False

        ddbSuperfetchSelect = CInt(Settings.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True).GetValue("EnableSuperfetch", "-1"))
        If ddbSuperfetchSelect < 4 Then
            ddbSuperfetch.SelectedIndex = ddbSuperfetchSelect
        Else
            ToolStripStatusLabel1.Text = "ddbSuperfetchSelect Error: " & CStr(ddbSuperfetchSelect)
        End If
        If ddbSuperfetch.SelectedIndex = -1 Then ddbSuperfetch.Enabled = False

        ' CInt maps 0 to Unchecked, 1 to Checked and 2 to Indeterminate.
        chkBootTracing.CheckState = CInt(Settings.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True).GetValue("EnableBootTrace", "0"))
        chkclearPageFilesAtShutdown.CheckState = CInt(Settings.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", True).GetValue("ClearPageFileAtShutdown", "0"))

        ' The default of 2 when the value is missing matches neither test below, so the checkbox
        ' keeps its current state. The mapping is inverted: 0 means checked, matching
        ' chkLargeSystemCache_CheckedChanged.
        ValueCheck = CDec(Settings.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", True).GetValue("LargeSystemCache", "2"))
        If ValueCheck = 0 Then
            chkLargeSystemCache.CheckState = CheckState.Checked
        End If
        If ValueCheck = 1 Then
            chkLargeSystemCache.CheckState = CheckState.Unchecked
        End If

        'NtfsMemoryUsage
        ValueCheck = CDec(Settings.OpenSubKey("SYSTEM\CurrentControlSet\Control\FileSystem", True).GetValue("NtfsMemoryUsage", "0"))
        ' Both 0 and 2 show as unchecked, but unchecking writes 2, so a stored 0 becomes 2 after
        ' the next change.
        If ValueCheck = 1 Then
            chkNtfsMemoryUsage.CheckState = CheckState.Checked
        End If
        If ValueCheck = 2 Then
            chkNtfsMemoryUsage.CheckState = CheckState.Unchecked
        End If
        If ValueCheck = 0 Then
            chkNtfsMemoryUsage.CheckState = CheckState.Unchecked
        End If

        'NtfsDisableLastAccessUpdate
        ValueCheck = CDec(Settings.OpenSubKey("SYSTEM\CurrentControlSet\Control\FileSystem", True).GetValue("NtfsDisableLastAccessUpdate", "2"))
        ' Inverted like LargeSystemCache: 0 is checked and 1 is unchecked, and the default of 2
        ' leaves the checkbox alone.
        If ValueCheck = 0 Then
            chkNtfsDisableLastAccessUpdate.CheckState = CheckState.Checked
        End If
        If ValueCheck = 1 Then
            chkNtfsDisableLastAccessUpdate.CheckState = CheckState.Unchecked
        End If

        'NtfsDisable8dot3NameCreation
        ValueCheck = CDec(Settings.OpenSubKey("SYSTEM\CurrentControlSet\Control\FileSystem", True).GetValue("NtfsDisable8dot3NameCreation", "2"))
        If ValueCheck = 0 Then
            chkNtfsDisable8dot3NameCreation.CheckState = CheckState.Checked
        End If
        If ValueCheck = 1 Then
            chkNtfsDisable8dot3NameCreation.CheckState = CheckState.Unchecked
        End If

        ' From here on, a missing service key makes the read below fail. Its assignment is
        ' skipped, so the preset ValueCheck = 5 survives and marks the service as absent.
        On Error Resume Next

        '*********************************************************************
        'XP or Vista Only ******************************************************
        'System Restore
        'Get Values
        ValueCheck = 5
        ' A Start value of 5 (also the fallback) disables the checkbox. Values 1 to 3 map to
        ' checked and 4 to unchecked, mirroring ServiceManager's "auto" and "disabled". The tests
        ' run in order, so a value already mapped to 1 or 0 is not remapped by a later test.
        ValueCheck = CDec(Settings.OpenSubKey("System\CurrentControlSet\Services\srservice", True).GetValue("Start", "5"))
        If ValueCheck = "5" Then
            chkXPSystemRestore.Enabled = False
        End If
        If ValueCheck = "1" Then
            ValueCheck = "1"
        End If
        If ValueCheck = "2" Then
            ValueCheck = "1"
        End If
        If ValueCheck = "3" Then
            ValueCheck = "1"
        End If
        If ValueCheck = "4" Then
            ValueCheck = "0"
        End If 'Disabled
        If ValueCheck = "5" Then
            ValueCheck = "0"
        End If
        ' This assignment fires the CheckStateChanged handler, which reaches ServiceManager but
        ' returns because DontSave is still set.
        chkXPSystemRestore.CheckState = ValueCheck

        'XP or Vista Only ******************************************************
        'XP Index Services
        'Get Values
        ValueCheck = 5
        ' Same Start-value mapping as for srservice; a missing key leaves the checkbox disabled
        ' and unchecked.
        ValueCheck = CDec(Settings.OpenSubKey("System\CurrentControlSet\Services\CiSvc", True).GetValue("Start", "5"))
        If ValueCheck = "5" Then
            chkXPIndexService.Enabled = False
        End If
        If ValueCheck = "1" Then
            ValueCheck = "1"
        End If
        If ValueCheck = "2" Then
            ValueCheck = "1"
        End If
        If ValueCheck = "3" Then
            ValueCheck = "1"
        End If
        If ValueCheck = "4" Then
            ValueCheck = "0"
        End If 'Disabled
        If ValueCheck = "5" Then
            ValueCheck = "0"
        End If
        chkXPIndexService.CheckState = ValueCheck

        'XP or Vista Only ******************************************************
        'Vista Index Services
        'Get Values
        ValueCheck = 5
        ' Same Start-value mapping again, feeding the WSearch checkbox used by
        ' chkIndexService_CheckStateChanged.
        ValueCheck = CDec(Settings.OpenSubKey("System\CurrentControlSet\Services\Wsearch", True).GetValue("Start", "5"))
        If ValueCheck = "5" Then
            chkIndexService.Enabled = False
        End If
        If ValueCheck = "1" Then
            ValueCheck = "1"
        End If
        If ValueCheck = "2" Then
            ValueCheck = "1"
        End If
        If ValueCheck = "3" Then
            ValueCheck = "1"
        End If
        If ValueCheck = "4" Then
            ValueCheck = "0"
        End If 'Disabled
        If ValueCheck = "5" Then
            ValueCheck = "0"
        End If
        chkIndexService.CheckState = ValueCheck

        ' The defrag and system restore helper buttons are turned off when OSVersion starts with
        ' "6.1".
        If Strings.Left(My.Computer.Info.OSVersion, 3) = "6.1" Then
            'Disable Vista or Greater Only Options
            cmdWindowsVistaDefrag.Enabled = False
            cmdVistaSystemRestore.Enabled = False
        End If

        ' Writes are re-enabled only here. The change handlers fired during this method have
        ' already returned without saving.
        DontSave = False
    End Sub

    ''' <summary>
    ''' Unchecked writes 1 and checked writes 0, the inverse of the checkbox, matching how
    ''' GetSettingsFromReg reads LargeSystemCache.
    ''' </summary>
    Private Sub chkLargeSystemCache_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLargeSystemCache.CheckedChanged
        Dim RegValue As Int16
        If chkLargeSystemCache.CheckState = CheckState.Unchecked Then
            RegValue = 1
        Else
            RegValue = 0
        End If
        SaveValueDWORD("System\CurrentControlSet\Control\Session Manager\Memory Management", "LargeSystemCache", RegValue)
    End Sub

    Private Sub chkLargeSystemCache_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkLargeSystemCache.MouseMove
        Me.lblMoreInfo.Text = "If the Large Cache option is unchecked, the manager marks all the free memory, which isn't being used by the system and/or applications, as freely available for disk caching."
    End Sub

    ''' <summary>
    ''' Unchecked writes 2 and checked writes 1. GetSettingsFromReg also shows 0 as unchecked.
    ''' </summary>
    Private Sub chkNtfsMemoryUsage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNtfsMemoryUsage.CheckedChanged
        Dim RegValue As Integer
        If chkNtfsMemoryUsage.CheckState = CheckState.Unchecked Then
            RegValue = 2
        Else
            RegValue = 1
        End If
        SaveValueDWORD("System\CurrentControlSet\Control\FileSystem", "NtfsMemoryUsage", RegValue)
    End Sub

    ''' <summary>
    ''' Inverted like LargeSystemCache: checked writes 0 and unchecked writes 1. The Int16 widens to
    ''' the Integer parameter.
    ''' </summary>
    Private Sub chkNtfsDisable8dot3NameCreation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNtfsDisable8dot3NameCreation.CheckedChanged
        Dim RegValue As Int16
        If chkNtfsDisable8dot3NameCreation.CheckState = CheckState.Unchecked Then
            RegValue = 1
        Else
            RegValue = 0
        End If
        SaveValueDWORD("System\CurrentControlSet\Control\FileSystem", "NtfsDisable8dot3NameCreation", RegValue)
    End Sub

    ''' <summary>
    ''' Inverted: checked writes 0 and unchecked writes 1, matching the read in GetSettingsFromReg.
    ''' </summary>
    Private Sub chkNtfsDisableLastAccessUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNtfsDisableLastAccessUpdate.CheckedChanged
        Dim RegValue As Int16
        If chkNtfsDisableLastAccessUpdate.CheckState = CheckState.Unchecked Then
            RegValue = 1
        Else
            RegValue = 0
        End If
        SaveValueDWORD("System\CurrentControlSet\Control\FileSystem", "NtfsDisableLastAccessUpdate", RegValue)
    End Sub

    ''' <summary>
    ''' Each tick reloads all controls from the registry, so changes made outside the form show up.
    ''' DontSave keeps the reload from writing anything back.
    ''' </summary>
    Private Sub TimerGetSettings_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerGetSettings.Tick
        GetSettingsFromReg()
    End Sub

    Private Sub chkBootTracing_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkBootTracing.MouseMove
        Me.lblMoreInfo.Text = "EnableBootTrace: Enabling this will cause the system to analyze the next system boot and adapt the prefetching data. It should reset itself to 0 after the first boot."
    End Sub

    Private Sub chkBootTracing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBootTracing.CheckedChanged
        ' The check state is written directly as a number: Unchecked 0, Checked 1, Indeterminate
        ' 2.
        SaveValueDWORD("System\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableBootTrace", chkBootTracing.CheckState)
    End Sub

    Private Sub PictureBoxDonate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxDonate.Click
        ShowDonate()
    End Sub

    Public Sub ShowDonate()
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub cmdAdvancedShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvancedShow.Click
        frmAdvancedOption.Visible = True
        MoveAdvancedWindow()
    End Sub

    ''' <summary>
    ''' Places frmAdvancedOption 15 pixels to the right of this form's right edge, level with its
    ''' top, and brings it to the front.
    ''' </summary>
    Public Sub MoveAdvancedWindow()
        frmAdvancedOption.Left = Me.Left + Me.Width + 15
        frmAdvancedOption.Top = Me.Top
        frmAdvancedOption.BringToFront()
    End Sub

    ''' <summary>
    ''' Runs on every move of this form, so the advanced window follows it.
    ''' </summary>
    Private Sub frmSSD_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        MoveAdvancedWindow()
    End Sub

    ''' <summary>
    ''' Reports errors only in the status bar, so the next status message overwrites them.
    ''' </summary>
    Public Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)
        Me.ToolStripStatusLabel1.Text = "Error: '" & routineName & "': " & theError.Message
    End Sub

    ''' <summary>
    ''' Empty text is ignored. The choice is stored under the same Language setting that Load reads
    ''' at startup, so it persists, and is then loaded and applied to the form at once.
    ''' </summary>
    Private Sub CboLanguage_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboLanguage.SelectedValueChanged
        If CboLanguage.Text = Nothing Then Exit Sub
        SaveSetting("SSDMan", "Settings", "Language", CboLanguage.Text)
        LanguageLoad(CboLanguage.Text)
        LanguageApply()
    End Sub

End Class
