' Shows five Windows services as checkboxes and lets the user switch each one between automatic
' start and disabled. On load, GetCurrent reads each service's Start value under
' HKLM\System\CurrentControlSet\Services and sets the matching box. While it does, AllowSave stays
' False, so the CheckStateChanged handlers that fire as the boxes are set change nothing.
' Afterwards, each user change calls ServiceManager, which runs sc.exe to reconfigure the service
' and then start or stop it. Errors from both routines are shown as text in the status strip
' through GeneralError, and hovering a box puts a description into a label on frmSSD.
Option Compare Text
Option Explicit On

Imports Microsoft.Win32

Public Class frmAdvancedOption


    ''' <summary>
    ''' Gate for ServiceManager: False while GetCurrent is setting the boxes, and set True only
    ''' after all five reads succeed. If any read raises an error it stays False, so no later box
    ''' change runs sc.exe.
    ''' </summary>
    Dim AllowSave As Boolean

 
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
  

    Private Sub frmAdvancedOption_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Cleared before GetCurrent, so any text left after loading is an error message from the
        ' read.
        ToolStripStatusLabel1.Text = ""
        GetCurrent()

    End Sub

    Public Sub GetCurrent()

        On Error GoTo Err_Handler
        ' OpenSubKey below asks for write access. A missing key returns Nothing, and the chained
        ' GetValue then raises, which sends control to Err_Handler.
        Dim reg As RegistryKey = My.Computer.Registry.LocalMachine
        Dim StartValue As String
        Dim ServiceName As String

        ' Setting CheckState below raises CheckStateChanged. With AllowSave False, those handlers
        ' reach ServiceManager and return without running anything.
        AllowSave = False
    
        With chkServiceApplicationExperience
            ServiceName = "AeLookupSvc"
            ' Start is the Windows service start type: 1 system, 2 automatic, 3 manual, 4
            ' disabled. A missing value yields the default "0". Example: Start = 3 gives
            ' Unchecked, so checking the box later sets the service to auto, not back to manual.
            StartValue = reg.OpenSubKey("System\CurrentControlSet\Services\" & ServiceName, True).GetValue("Start", "0").ToString
            If StartValue = "1" Then
                .CheckState = CheckState.Checked
            ElseIf StartValue = "2" Then
                .CheckState = CheckState.Checked
            ElseIf StartValue = "3" Then
                .CheckState = CheckState.Unchecked
            ElseIf StartValue = "4" Then
                .Checked = False
            Else
                ' Any other value, including the "0" default, greys the box out, so that service
                ' cannot be changed from this form.
                .Enabled = False
            End If
        End With

        ' Same mapping as above for each of the remaining four services; only the service name
        ' differs.
        With chkServiceUxSms
            ServiceName = "UxSms"
            StartValue = reg.OpenSubKey("System\CurrentControlSet\Services\" & ServiceName, True).GetValue("Start", "0").ToString
            If StartValue = "1" Then
                .CheckState = CheckState.Checked
            ElseIf StartValue = "2" Then
                .CheckState = CheckState.Checked
            ElseIf StartValue = "3" Then
                .CheckState = CheckState.Unchecked
            ElseIf StartValue = "4" Then
                .Checked = False
            Else
                .Enabled = False
            End If
        End With


        With chkServiceTabletPC
            ServiceName = "TabletInputService"
            StartValue = reg.OpenSubKey("System\CurrentControlSet\Services\" & ServiceName, True).GetValue("Start", "0").ToString
            If StartValue = "1" Then
                .CheckState = CheckState.Checked
            ElseIf StartValue = "2" Then
                .CheckState = CheckState.Checked
            ElseIf StartValue = "3" Then
                .CheckState = CheckState.Unchecked
            ElseIf StartValue = "4" Then
                .Checked = False
            Else
                .Enabled = False
            End If
        End With

        With chkServicesThemes
            ServiceName = "Themes"
            StartValue = reg.OpenSubKey("System\CurrentControlSet\Services\" & ServiceName, True).GetValue("Start", "0").ToString
            If StartValue = "1" Then
                .CheckState = CheckState.Checked
            ElseIf StartValue = "2" Then
                .CheckState = CheckState.Checked
            ElseIf StartValue = "3" Then
                .CheckState = CheckState.Unchecked
            ElseIf StartValue = "4" Then
                .Checked = False
            Else
                .Enabled = False
            End If
        End With

        With chkServiceWebClient
            ServiceName = "WebClient"
            StartValue = reg.OpenSubKey("System\CurrentControlSet\Services\" & ServiceName, True).GetValue("Start", "0").ToString
            If StartValue = "1" Then
                .CheckState = CheckState.Checked
            ElseIf StartValue = "2" Then
                .CheckState = CheckState.Checked
            ElseIf StartValue = "3" Then
                .CheckState = CheckState.Unchecked
            ElseIf StartValue = "4" Then
                .Checked = False
            Else
                .Enabled = False
            End If
        End With
        ' Reached only when all five reads succeeded, because any error jumps straight to
        ' Err_Handler.
        AllowSave = True
      
Exit Sub

Err_Handler:
        ' Err.GetException turns the On Error state into an Exception whose Message GeneralError
        ' shows.
        GeneralError("GetCurrent", Err.GetException)
    End Sub

    Private Sub chkServiceApplicationExperience_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkServiceApplicationExperience.CheckStateChanged

        ' Only Unchecked and Checked act here: Unchecked maps to "disabled" and Checked to "auto",
        ' so a manual service becomes automatic once re-checked.
        If chkServiceApplicationExperience.CheckState = CheckState.Unchecked Then
            ServiceManager("AeLookupSvc", "disabled")
        End If
        If chkServiceApplicationExperience.CheckState = CheckState.Checked Then
            ServiceManager("AeLookupSvc", "auto")
        End If
    End Sub
    Private Sub chkServiceUxSms_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkServiceUxSms.CheckStateChanged

        If chkServiceUxSms.CheckState = CheckState.Unchecked Then
            ServiceManager("UxSms", "disabled")
        End If
        If chkServiceUxSms.CheckState = CheckState.Checked Then
            ServiceManager("UxSms", "auto")
        End If
    End Sub

    Public Sub ServiceManager(ByVal ServiceName As String, ByVal StartupType As String)
        On Error GoTo Err_Handler


        ' False during and after a failed GetCurrent, in which case the call does nothing and
        ' reports nothing.
        If AllowSave = True Then
            ' Rejects a name or start type containing anything but letters, digits or underscore
            ' before the two are joined into a command line. The exit is silent and leaves no
            ' status text. Both values used in this form pass.
            For Each ch As Char In ServiceName & StartupType
                If Not Char.IsLetterOrDigit(ch) AndAlso ch <> "_"c Then Exit Sub
            Next
            ' sc.exe needs the space after "start=". Shell waits for the config call, so the service
            ' is no longer disabled when it is started; it does not wait for the start or stop call,
            ' so the status text below does not reflect its result.
            Shell("sc.exe config " & ServiceName & " start= " & StartupType, AppWinStyle.Hide, True)
            ' Option Compare Text makes this comparison ignore case.
            If StartupType = "disabled" Then
                Shell("sc.exe stop " & ServiceName, AppWinStyle.Hide)
            Else
                Shell("sc.exe start " & ServiceName, AppWinStyle.Hide)
            End If
            ' Example: unchecking Themes runs "sc.exe config Themes start= disabled", waits for
            ' it, then launches "sc.exe stop Themes" and shows "Themes Changed Startup to:
            ' disabled".
            ToolStripStatusLabel1.Text = ServiceName & " Changed Startup to: " & StartupType
        Else
            Exit Sub
        End If

        Exit Sub

Err_Handler:
        ' Failures raised by Shell land here, and the message names the service being changed.
        GeneralError("ServiceManager (" & ServiceName & "): ", Err.GetException)
    End Sub
    ''' <summary>
    ''' Used by both error handlers. It only writes to the status strip, so errors never propagate
    ''' to the event handlers or to the caller.
    ''' </summary>
    Public Sub GeneralError(ByVal routineName As String, ByVal theError As System.Exception)
        ToolStripStatusLabel1.Text = "Error: '" & routineName & "': " & theError.Message
    End Sub


    Private Sub chkServiceApplicationExperience_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkServiceApplicationExperience.MouseHover
        ' frmSSD is referenced through its default instance, so the text appears in that form's
        ' label, not on this form.
        frmSSD.lblMoreInfo.Text = "Application compatibility. Essentially a database of 3rd party apps that Microsoft maintains to automatically apply proper settings to get well known programs with issues to run without user intervention (running in compatibility mode)"

    End Sub

    Private Sub chkServiceUxSms_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkServiceUxSms.MouseHover
        frmSSD.lblMoreInfo.Text = "Desktop Windows Manager: This is the main fancy processor for Aero fancy bits. It is one of the heavier background services, and pretty consistantly uses CPU power. Expect several % of CPU power to be used at all times. Some may find it worth the resources"

    End Sub

    ''' <summary>
    ''' Like the other boxes, this does nothing until GetCurrent has finished, because
    ''' ServiceManager checks AllowSave first.
    ''' </summary>
    Private Sub chkServiceTabletPC_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkServiceTabletPC.CheckStateChanged
        If chkServiceTabletPC.CheckState = CheckState.Unchecked Then
            ServiceManager("TabletInputService", "disabled")
        End If
        If chkServiceTabletPC.CheckState = CheckState.Checked Then
            ServiceManager("TabletInputService", "auto")
        End If
    End Sub

    Private Sub chkServiceTabletPC_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkServiceTabletPC.MouseHover
        frmSSD.lblMoreInfo.Text = "Tablet PC Software"

    End Sub

    Private Sub chkServicesThemes_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkServicesThemes.CheckStateChanged
        If chkServicesThemes.CheckState = CheckState.Unchecked Then
            ServiceManager("Themes", "disabled")
        End If
        If chkServicesThemes.CheckState = CheckState.Checked Then
            ServiceManager("Themes", "auto")
        End If
    End Sub

    Private Sub chkServicesThemes_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkServicesThemes.MouseHover
        frmSSD.lblMoreInfo.Text = "Themes: Disabling it will default you to the classic Windows theme."

    End Sub

    ''' <summary>
    ''' An Indeterminate state matches neither test, so it leaves the service unchanged.
    ''' </summary>
    Private Sub chkServiceWebClient_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkServiceWebClient.CheckStateChanged
        If chkServiceWebClient.CheckState = CheckState.Unchecked Then
            ServiceManager("WebClient", "disabled")
        End If
        If chkServiceWebClient.CheckState = CheckState.Checked Then
            ServiceManager("WebClient", "auto")
        End If
    End Sub

    Private Sub chkServiceWebClient_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkServiceWebClient.MouseHover
        ' Each hover replaces whatever text the previous hover left in the shared label.
        frmSSD.lblMoreInfo.Text = "Allows your programs to modify internet files via windows."
    End Sub
End Class
