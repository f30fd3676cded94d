<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSSD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' components owns ToolTip1 and TimerGetSettings, so disposing it also stops the
        ' five-second refresh.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    ''' <summary>
    ''' This timer is enabled at design time with a 5000 ms interval, so settings refresh from the
    ''' registry every five seconds without user action.
    ''' </summary>
    Friend WithEvents TimerGetSettings As System.Windows.Forms.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The hover handlers write their help text here. The label is fixed at 145 by 185 px, so
    ''' longer texts are cut off.
    ''' </summary>
    Public WithEvents lblMoreInfo As System.Windows.Forms.Label
    Public WithEvents frameMoreInfo As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSSD))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdWindowsVistaDefrag = New System.Windows.Forms.Button
        Me.chkIndexService = New System.Windows.Forms.CheckBox
        Me.chkNtfsDisableLastAccessUpdate = New System.Windows.Forms.CheckBox
        Me.chkNtfsDisable8dot3NameCreation = New System.Windows.Forms.CheckBox
        Me.chkNtfsMemoryUsage = New System.Windows.Forms.CheckBox
        Me.chkclearPageFilesAtShutdown = New System.Windows.Forms.CheckBox
        Me.chkLargeSystemCache = New System.Windows.Forms.CheckBox
        Me.chkXPSystemRestore = New System.Windows.Forms.CheckBox
        Me.chkXPIndexService = New System.Windows.Forms.CheckBox
        Me.chkBootTracing = New System.Windows.Forms.CheckBox
        Me.frameMoreInfo = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblMoreInfo = New System.Windows.Forms.Label
        Me.cmdAutoTweak = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdDefault = New System.Windows.Forms.Button
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.FrameTop = New System.Windows.Forms.GroupBox
        Me.txtAbout = New System.Windows.Forms.TextBox
        Me.FrameVista7 = New System.Windows.Forms.GroupBox
        Me.lblWindows = New System.Windows.Forms.Label
        Me.cmdRAMDisk = New System.Windows.Forms.Button
        Me.cmdVistaSystemRestore = New System.Windows.Forms.Button
        Me.ddbSuperfetch = New System.Windows.Forms.ComboBox
        Me.lblSuperfetch = New System.Windows.Forms.Label
        Me.FrameXPVista = New System.Windows.Forms.GroupBox
        Me.ddbPrefetcher = New System.Windows.Forms.ComboBox
        Me.lblPrefetcher = New System.Windows.Forms.Label
        Me.lblReboot = New System.Windows.Forms.Label
        Me.TimerGetSettings = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBoxDonate = New System.Windows.Forms.PictureBox
        Me.lblDonate = New System.Windows.Forms.Label
        Me.cmdAdvancedShow = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.CboLanguage = New System.Windows.Forms.ComboBox
        Me.frameMoreInfo.SuspendLayout()
        Me.FrameTop.SuspendLayout()
        Me.FrameVista7.SuspendLayout()
        Me.FrameXPVista.SuspendLayout()
        CType(Me.PictureBoxDonate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdWindowsVistaDefrag
        '
        Me.cmdWindowsVistaDefrag.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWindowsVistaDefrag.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWindowsVistaDefrag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdWindowsVistaDefrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWindowsVistaDefrag.Location = New System.Drawing.Point(8, 80)
        Me.cmdWindowsVistaDefrag.Name = "cmdWindowsVistaDefrag"
        Me.cmdWindowsVistaDefrag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWindowsVistaDefrag.Size = New System.Drawing.Size(145, 25)
        Me.cmdWindowsVistaDefrag.TabIndex = 22
        Me.cmdWindowsVistaDefrag.Text = "_Windows Defrag"
        Me.ToolTip1.SetToolTip(Me.cmdWindowsVistaDefrag, "Windows Degfrag can be bad for SSDs as it wears them out and is not required for l" & _
                "ow latency drives")
        Me.cmdWindowsVistaDefrag.UseVisualStyleBackColor = False
        '
        'chkIndexService
        '
        Me.chkIndexService.BackColor = System.Drawing.SystemColors.Control
        Me.chkIndexService.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIndexService.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIndexService.Location = New System.Drawing.Point(8, 56)
        Me.chkIndexService.Name = "chkIndexService"
        Me.chkIndexService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkIndexService.Size = New System.Drawing.Size(233, 17)
        Me.chkIndexService.TabIndex = 4
        Me.chkIndexService.Text = "_Windows Vista Indexing Service"
        Me.ToolTip1.SetToolTip(Me.chkIndexService, "Untick to Disable the Windows Indexing Service, some configs need this for Start " & _
                "Menu searching.")
        Me.chkIndexService.UseVisualStyleBackColor = False
        '
        'chkNtfsDisableLastAccessUpdate
        '
        Me.chkNtfsDisableLastAccessUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.chkNtfsDisableLastAccessUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNtfsDisableLastAccessUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNtfsDisableLastAccessUpdate.Location = New System.Drawing.Point(8, 151)
        Me.chkNtfsDisableLastAccessUpdate.Name = "chkNtfsDisableLastAccessUpdate"
        Me.chkNtfsDisableLastAccessUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNtfsDisableLastAccessUpdate.Size = New System.Drawing.Size(169, 17)
        Me.chkNtfsDisableLastAccessUpdate.TabIndex = 21
        Me.chkNtfsDisableLastAccessUpdate.Text = "_Enable File Date Stamping"
        Me.ToolTip1.SetToolTip(Me.chkNtfsDisableLastAccessUpdate, "Untick to disable file DateStamping on access.")
        Me.chkNtfsDisableLastAccessUpdate.UseVisualStyleBackColor = False
        '
        'chkNtfsDisable8dot3NameCreation
        '
        Me.chkNtfsDisable8dot3NameCreation.BackColor = System.Drawing.SystemColors.Control
        Me.chkNtfsDisable8dot3NameCreation.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNtfsDisable8dot3NameCreation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNtfsDisable8dot3NameCreation.Location = New System.Drawing.Point(8, 136)
        Me.chkNtfsDisable8dot3NameCreation.Name = "chkNtfsDisable8dot3NameCreation"
        Me.chkNtfsDisable8dot3NameCreation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNtfsDisable8dot3NameCreation.Size = New System.Drawing.Size(209, 17)
        Me.chkNtfsDisable8dot3NameCreation.TabIndex = 20
        Me.chkNtfsDisable8dot3NameCreation.Text = "_Ntfs 8.3 Name Creation (16bit)"
        Me.ToolTip1.SetToolTip(Me.chkNtfsDisable8dot3NameCreation, "Untick to skip the file system generating 8.3 file names for DOS apps.")
        Me.chkNtfsDisable8dot3NameCreation.UseVisualStyleBackColor = False
        '
        'chkNtfsMemoryUsage
        '
        Me.chkNtfsMemoryUsage.BackColor = System.Drawing.SystemColors.Control
        Me.chkNtfsMemoryUsage.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNtfsMemoryUsage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNtfsMemoryUsage.Location = New System.Drawing.Point(8, 120)
        Me.chkNtfsMemoryUsage.Name = "chkNtfsMemoryUsage"
        Me.chkNtfsMemoryUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNtfsMemoryUsage.Size = New System.Drawing.Size(209, 17)
        Me.chkNtfsMemoryUsage.TabIndex = 15
        Me.chkNtfsMemoryUsage.Text = "_Limit Ntfs Memory Usage"
        Me.ToolTip1.SetToolTip(Me.chkNtfsMemoryUsage, "Untick to allow the file system to use more cache.")
        Me.chkNtfsMemoryUsage.UseVisualStyleBackColor = False
        '
        'chkclearPageFilesAtShutdown
        '
        Me.chkclearPageFilesAtShutdown.BackColor = System.Drawing.SystemColors.Control
        Me.chkclearPageFilesAtShutdown.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkclearPageFilesAtShutdown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkclearPageFilesAtShutdown.Location = New System.Drawing.Point(8, 88)
        Me.chkclearPageFilesAtShutdown.Name = "chkclearPageFilesAtShutdown"
        Me.chkclearPageFilesAtShutdown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkclearPageFilesAtShutdown.Size = New System.Drawing.Size(201, 17)
        Me.chkclearPageFilesAtShutdown.TabIndex = 14
        Me.chkclearPageFilesAtShutdown.Text = "_Clear Page Files At Shutdown"
        Me.ToolTip1.SetToolTip(Me.chkclearPageFilesAtShutdown, "Tick to Clear the Pagefile on Shutdown (This may cause slowdown on some systems)")
        Me.chkclearPageFilesAtShutdown.UseVisualStyleBackColor = False
        '
        'chkLargeSystemCache
        '
        Me.chkLargeSystemCache.BackColor = System.Drawing.SystemColors.Control
        Me.chkLargeSystemCache.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLargeSystemCache.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLargeSystemCache.Location = New System.Drawing.Point(8, 104)
        Me.chkLargeSystemCache.Name = "chkLargeSystemCache"
        Me.chkLargeSystemCache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLargeSystemCache.Size = New System.Drawing.Size(201, 17)
        Me.chkLargeSystemCache.TabIndex = 13
        Me.chkLargeSystemCache.Text = "_Disable Large System Cache"
        Me.ToolTip1.SetToolTip(Me.chkLargeSystemCache, "Untick to let windows use more cache.")
        Me.chkLargeSystemCache.UseVisualStyleBackColor = False
        '
        'chkXPSystemRestore
        '
        Me.chkXPSystemRestore.BackColor = System.Drawing.SystemColors.Control
        Me.chkXPSystemRestore.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkXPSystemRestore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkXPSystemRestore.Location = New System.Drawing.Point(8, 72)
        Me.chkXPSystemRestore.Name = "chkXPSystemRestore"
        Me.chkXPSystemRestore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkXPSystemRestore.Size = New System.Drawing.Size(201, 17)
        Me.chkXPSystemRestore.TabIndex = 2
        Me.chkXPSystemRestore.Text = "_Windows XP System Restore Service"
        Me.ToolTip1.SetToolTip(Me.chkXPSystemRestore, "Tick to Enable System Restore")
        Me.chkXPSystemRestore.UseVisualStyleBackColor = False
        '
        'chkXPIndexService
        '
        Me.chkXPIndexService.BackColor = System.Drawing.SystemColors.Control
        Me.chkXPIndexService.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkXPIndexService.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkXPIndexService.Location = New System.Drawing.Point(8, 56)
        Me.chkXPIndexService.Name = "chkXPIndexService"
        Me.chkXPIndexService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkXPIndexService.Size = New System.Drawing.Size(201, 17)
        Me.chkXPIndexService.TabIndex = 1
        Me.chkXPIndexService.Text = "_Windows XP Indexing Service"
        Me.ToolTip1.SetToolTip(Me.chkXPIndexService, "Tick to Enable Indexing Service")
        Me.chkXPIndexService.UseVisualStyleBackColor = False
        '
        'chkBootTracing
        '
        Me.chkBootTracing.BackColor = System.Drawing.SystemColors.Control
        Me.chkBootTracing.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBootTracing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBootTracing.Location = New System.Drawing.Point(8, 165)
        Me.chkBootTracing.Name = "chkBootTracing"
        Me.chkBootTracing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBootTracing.Size = New System.Drawing.Size(169, 17)
        Me.chkBootTracing.TabIndex = 22
        Me.chkBootTracing.Text = "_Enable Boot Tracing"
        Me.ToolTip1.SetToolTip(Me.chkBootTracing, "Untick to speed boot time")
        Me.chkBootTracing.UseVisualStyleBackColor = False
        '
        'frameMoreInfo
        '
        Me.frameMoreInfo.BackColor = System.Drawing.SystemColors.Control
        Me.frameMoreInfo.Controls.Add(Me.Label2)
        Me.frameMoreInfo.Controls.Add(Me.lblMoreInfo)
        Me.frameMoreInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameMoreInfo.Location = New System.Drawing.Point(504, 0)
        Me.frameMoreInfo.Name = "frameMoreInfo"
        Me.frameMoreInfo.Padding = New System.Windows.Forms.Padding(0)
        Me.frameMoreInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameMoreInfo.Size = New System.Drawing.Size(161, 257)
        Me.frameMoreInfo.TabIndex = 32
        Me.frameMoreInfo.TabStop = False
        Me.frameMoreInfo.Text = "_More info:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 30)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Some features have been removed by popular demand. "
        '
        'lblMoreInfo
        '
        Me.lblMoreInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblMoreInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMoreInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMoreInfo.Location = New System.Drawing.Point(8, 16)
        Me.lblMoreInfo.Name = "lblMoreInfo"
        Me.lblMoreInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMoreInfo.Size = New System.Drawing.Size(145, 185)
        Me.lblMoreInfo.TabIndex = 33
        '
        'cmdAutoTweak
        '
        Me.cmdAutoTweak.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAutoTweak.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAutoTweak.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdAutoTweak.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAutoTweak.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAutoTweak.Location = New System.Drawing.Point(0, 265)
        Me.cmdAutoTweak.Name = "cmdAutoTweak"
        Me.cmdAutoTweak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAutoTweak.Size = New System.Drawing.Size(241, 33)
        Me.cmdAutoTweak.TabIndex = 30
        Me.cmdAutoTweak.Text = "_Auto Tweak Settings"
        Me.cmdAutoTweak.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(543, 328)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(122, 25)
        Me.cmdExit.TabIndex = 5
        Me.cmdExit.Text = "_Save and E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdDefault
        '
        Me.cmdDefault.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDefault.Location = New System.Drawing.Point(543, 297)
        Me.cmdDefault.Name = "cmdDefault"
        Me.cmdDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDefault.Size = New System.Drawing.Size(122, 25)
        Me.cmdDefault.TabIndex = 27
        Me.cmdDefault.Text = "_Restore Defaults"
        Me.cmdDefault.UseVisualStyleBackColor = False
        '
        'txtEmail
        '
        Me.txtEmail.AcceptsReturn = True
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Control
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.Location = New System.Drawing.Point(0, 304)
        Me.txtEmail.MaxLength = 0
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.Size = New System.Drawing.Size(241, 21)
        Me.txtEmail.TabIndex = 17
        Me.txtEmail.Text = "author@mail.example"
        Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdate.Location = New System.Drawing.Point(418, 328)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdate.Size = New System.Drawing.Size(119, 25)
        Me.cmdUpdate.TabIndex = 16
        Me.cmdUpdate.Text = "_Download Update"
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'FrameTop
        '
        Me.FrameTop.BackColor = System.Drawing.SystemColors.Control
        Me.FrameTop.Controls.Add(Me.txtAbout)
        Me.FrameTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameTop.Location = New System.Drawing.Point(0, 0)
        Me.FrameTop.Name = "FrameTop"
        Me.FrameTop.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameTop.Size = New System.Drawing.Size(497, 73)
        Me.FrameTop.TabIndex = 10
        Me.FrameTop.TabStop = False
        Me.FrameTop.Text = "_SSD Hard Drive Tweaker"
        '
        'txtAbout
        '
        Me.txtAbout.AcceptsReturn = True
        Me.txtAbout.BackColor = System.Drawing.SystemColors.Control
        Me.txtAbout.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAbout.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAbout.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAbout.Location = New System.Drawing.Point(8, 16)
        Me.txtAbout.MaxLength = 0
        Me.txtAbout.Multiline = True
        Me.txtAbout.Name = "txtAbout"
        Me.txtAbout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAbout.Size = New System.Drawing.Size(481, 49)
        Me.txtAbout.TabIndex = 11
        Me.txtAbout.Text = "_Disable all of the Options Below to optimise your system for Solid " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "State Drives or Just Press" & _
            " ""Auto Tweak"" to Automatically " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tweak windows for you." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtAbout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FrameVista7
        '
        Me.FrameVista7.BackColor = System.Drawing.SystemColors.Control
        Me.FrameVista7.Controls.Add(Me.lblWindows)
        Me.FrameVista7.Controls.Add(Me.cmdRAMDisk)
        Me.FrameVista7.Controls.Add(Me.cmdVistaSystemRestore)
        Me.FrameVista7.Controls.Add(Me.cmdWindowsVistaDefrag)
        Me.FrameVista7.Controls.Add(Me.chkIndexService)
        Me.FrameVista7.Controls.Add(Me.ddbSuperfetch)
        Me.FrameVista7.Controls.Add(Me.lblSuperfetch)
        Me.FrameVista7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameVista7.Location = New System.Drawing.Point(248, 72)
        Me.FrameVista7.Name = "FrameVista7"
        Me.FrameVista7.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameVista7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameVista7.Size = New System.Drawing.Size(249, 185)
        Me.FrameVista7.TabIndex = 7
        Me.FrameVista7.TabStop = False
        Me.FrameVista7.Text = "_Vista Only Tweaks"
        '
        'lblWindows
        '
        Me.lblWindows.Location = New System.Drawing.Point(8, 154)
        Me.lblWindows.Name = "lblWindows"
        Me.lblWindows.Size = New System.Drawing.Size(233, 28)
        Me.lblWindows.TabIndex = 27
        Me.lblWindows.Text = "Detected"
        '
        'cmdRAMDisk
        '
        Me.cmdRAMDisk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRAMDisk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRAMDisk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRAMDisk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRAMDisk.Location = New System.Drawing.Point(8, 128)
        Me.cmdRAMDisk.Name = "cmdRAMDisk"
        Me.cmdRAMDisk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRAMDisk.Size = New System.Drawing.Size(145, 25)
        Me.cmdRAMDisk.TabIndex = 25
        Me.cmdRAMDisk.Text = "_RAMDisk Info"
        Me.cmdRAMDisk.UseVisualStyleBackColor = False
        '
        'cmdVistaSystemRestore
        '
        Me.cmdVistaSystemRestore.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVistaSystemRestore.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdVistaSystemRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdVistaSystemRestore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVistaSystemRestore.Location = New System.Drawing.Point(8, 104)
        Me.cmdVistaSystemRestore.Name = "cmdVistaSystemRestore"
        Me.cmdVistaSystemRestore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdVistaSystemRestore.Size = New System.Drawing.Size(145, 25)
        Me.cmdVistaSystemRestore.TabIndex = 23
        Me.cmdVistaSystemRestore.Text = "_System Restore"
        Me.cmdVistaSystemRestore.UseVisualStyleBackColor = False
        '
        'ddbSuperfetch
        '
        Me.ddbSuperfetch.BackColor = System.Drawing.SystemColors.Window
        Me.ddbSuperfetch.Cursor = System.Windows.Forms.Cursors.Default
        Me.ddbSuperfetch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddbSuperfetch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ddbSuperfetch.Location = New System.Drawing.Point(8, 32)
        Me.ddbSuperfetch.Name = "ddbSuperfetch"
        Me.ddbSuperfetch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ddbSuperfetch.Size = New System.Drawing.Size(217, 21)
        Me.ddbSuperfetch.TabIndex = 3
        '
        'lblSuperfetch
        '
        Me.lblSuperfetch.BackColor = System.Drawing.SystemColors.Control
        Me.lblSuperfetch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSuperfetch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSuperfetch.Location = New System.Drawing.Point(8, 16)
        Me.lblSuperfetch.Name = "lblSuperfetch"
        Me.lblSuperfetch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSuperfetch.Size = New System.Drawing.Size(201, 17)
        Me.lblSuperfetch.TabIndex = 8
        Me.lblSuperfetch.Text = "_Windows Vista Superfetch"
        '
        'FrameXPVista
        '
        Me.FrameXPVista.BackColor = System.Drawing.SystemColors.Control
        Me.FrameXPVista.Controls.Add(Me.chkBootTracing)
        Me.FrameXPVista.Controls.Add(Me.chkNtfsDisableLastAccessUpdate)
        Me.FrameXPVista.Controls.Add(Me.chkNtfsDisable8dot3NameCreation)
        Me.FrameXPVista.Controls.Add(Me.chkNtfsMemoryUsage)
        Me.FrameXPVista.Controls.Add(Me.chkclearPageFilesAtShutdown)
        Me.FrameXPVista.Controls.Add(Me.chkLargeSystemCache)
        Me.FrameXPVista.Controls.Add(Me.chkXPSystemRestore)
        Me.FrameXPVista.Controls.Add(Me.chkXPIndexService)
        Me.FrameXPVista.Controls.Add(Me.ddbPrefetcher)
        Me.FrameXPVista.Controls.Add(Me.lblPrefetcher)
        Me.FrameXPVista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameXPVista.Location = New System.Drawing.Point(0, 72)
        Me.FrameXPVista.Name = "FrameXPVista"
        Me.FrameXPVista.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameXPVista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameXPVista.Size = New System.Drawing.Size(241, 185)
        Me.FrameXPVista.TabIndex = 6
        Me.FrameXPVista.TabStop = False
        Me.FrameXPVista.Text = "_Windows XP && Vista Tweaks"
        '
        'ddbPrefetcher
        '
        Me.ddbPrefetcher.BackColor = System.Drawing.SystemColors.Window
        Me.ddbPrefetcher.Cursor = System.Windows.Forms.Cursors.Default
        Me.ddbPrefetcher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddbPrefetcher.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ddbPrefetcher.Location = New System.Drawing.Point(8, 32)
        Me.ddbPrefetcher.Name = "ddbPrefetcher"
        Me.ddbPrefetcher.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ddbPrefetcher.Size = New System.Drawing.Size(201, 21)
        Me.ddbPrefetcher.TabIndex = 0
        '
        'lblPrefetcher
        '
        Me.lblPrefetcher.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrefetcher.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrefetcher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrefetcher.Location = New System.Drawing.Point(8, 16)
        Me.lblPrefetcher.Name = "lblPrefetcher"
        Me.lblPrefetcher.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrefetcher.Size = New System.Drawing.Size(201, 17)
        Me.lblPrefetcher.TabIndex = 12
        Me.lblPrefetcher.Text = "_Windows XP && Vista Prefetcher"
        '
        'lblReboot
        '
        Me.lblReboot.BackColor = System.Drawing.SystemColors.Control
        Me.lblReboot.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReboot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReboot.ForeColor = System.Drawing.Color.Red
        Me.lblReboot.Location = New System.Drawing.Point(-3, 328)
        Me.lblReboot.Name = "lblReboot"
        Me.lblReboot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReboot.Size = New System.Drawing.Size(415, 17)
        Me.lblReboot.TabIndex = 9
        Me.lblReboot.Text = "Please Reboot the Computer for settings to take affect."
        Me.lblReboot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TimerGetSettings
        '
        Me.TimerGetSettings.Enabled = True
        Me.TimerGetSettings.Interval = 5000
        '
        'PictureBoxDonate
        '
        Me.PictureBoxDonate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxDonate.Image = My.Resources.Resources.btn_donate_LG
        Me.PictureBoxDonate.Location = New System.Drawing.Point(250, 285)
        Me.PictureBoxDonate.Name = "PictureBoxDonate"
        Me.PictureBoxDonate.Size = New System.Drawing.Size(94, 28)
        Me.PictureBoxDonate.TabIndex = 33
        Me.PictureBoxDonate.TabStop = False
        '
        'lblDonate
        '
        Me.lblDonate.AutoSize = True
        Me.lblDonate.Location = New System.Drawing.Point(247, 269)
        Me.lblDonate.Name = "lblDonate"
        Me.lblDonate.Size = New System.Drawing.Size(112, 13)
        Me.lblDonate.TabIndex = 34
        Me.lblDonate.Text = "_Comments / Thanks?"
        '
        'cmdAdvancedShow
        '
        Me.cmdAdvancedShow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvancedShow.Location = New System.Drawing.Point(418, 263)
        Me.cmdAdvancedShow.Name = "cmdAdvancedShow"
        Me.cmdAdvancedShow.Size = New System.Drawing.Size(247, 25)
        Me.cmdAdvancedShow.TabIndex = 35
        Me.cmdAdvancedShow.Text = "_Show Advanced Settings"
        Me.cmdAdvancedShow.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 352)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(669, 22)
        Me.StatusStrip1.TabIndex = 36
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'CboLanguage
        '
        Me.CboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboLanguage.FormattingEnabled = True
        Me.CboLanguage.Location = New System.Drawing.Point(418, 297)
        Me.CboLanguage.Name = "CboLanguage"
        Me.CboLanguage.Size = New System.Drawing.Size(119, 21)
        Me.CboLanguage.Sorted = True
        Me.CboLanguage.TabIndex = 37
        '
        'frmSSD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(669, 374)
        Me.Controls.Add(Me.CboLanguage)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdAdvancedShow)
        Me.Controls.Add(Me.lblDonate)
        Me.Controls.Add(Me.PictureBoxDonate)
        Me.Controls.Add(Me.frameMoreInfo)
        Me.Controls.Add(Me.cmdAutoTweak)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdDefault)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.FrameTop)
        Me.Controls.Add(Me.FrameVista7)
        Me.Controls.Add(Me.FrameXPVista)
        Me.Controls.Add(Me.lblReboot)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(-1, 25)
        Me.MaximizeBox = False
        Me.Name = "frmSSD"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "_SSD Tweaker"
        Me.frameMoreInfo.ResumeLayout(False)
        Me.FrameTop.ResumeLayout(False)
        Me.FrameTop.PerformLayout()
        Me.FrameVista7.ResumeLayout(False)
        Me.FrameXPVista.ResumeLayout(False)
        CType(Me.PictureBoxDonate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdAutoTweak As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdDefault As System.Windows.Forms.Button
    Public WithEvents txtEmail As System.Windows.Forms.TextBox
    Public WithEvents cmdUpdate As System.Windows.Forms.Button
    Public WithEvents txtAbout As System.Windows.Forms.TextBox
    Public WithEvents FrameTop As System.Windows.Forms.GroupBox
    Public WithEvents cmdRAMDisk As System.Windows.Forms.Button
    Public WithEvents cmdVistaSystemRestore As System.Windows.Forms.Button
    Public WithEvents cmdWindowsVistaDefrag As System.Windows.Forms.Button
    Public WithEvents chkIndexService As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This is a DropDownList holding four entries. The selected index is written directly as
    ''' EnableSuperfetch.
    ''' </summary>
    Public WithEvents ddbSuperfetch As System.Windows.Forms.ComboBox
    Public WithEvents lblSuperfetch As System.Windows.Forms.Label
    Public WithEvents FrameVista7 As System.Windows.Forms.GroupBox
    Public WithEvents chkNtfsDisableLastAccessUpdate As System.Windows.Forms.CheckBox
    Public WithEvents chkNtfsDisable8dot3NameCreation As System.Windows.Forms.CheckBox
    Public WithEvents chkNtfsMemoryUsage As System.Windows.Forms.CheckBox
    Public WithEvents chkclearPageFilesAtShutdown As System.Windows.Forms.CheckBox
    Public WithEvents chkLargeSystemCache As System.Windows.Forms.CheckBox
    Public WithEvents chkXPSystemRestore As System.Windows.Forms.CheckBox
    Public WithEvents chkXPIndexService As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This is a DropDownList, so only listed items can be chosen. The selected index is written
    ''' directly as EnablePrefetcher.
    ''' </summary>
    Public WithEvents ddbPrefetcher As System.Windows.Forms.ComboBox
    Public WithEvents lblPrefetcher As System.Windows.Forms.Label
    Public WithEvents FrameXPVista As System.Windows.Forms.GroupBox
    Public WithEvents lblReboot As System.Windows.Forms.Label
    Public WithEvents chkBootTracing As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblWindows As System.Windows.Forms.Label
    Friend WithEvents PictureBoxDonate As System.Windows.Forms.PictureBox
    Friend WithEvents lblDonate As System.Windows.Forms.Label
    Friend WithEvents cmdAdvancedShow As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' This list is sorted, so item positions follow alphabetical order. The change handler uses
    ''' Text, not the index.
    ''' </summary>
    Friend WithEvents CboLanguage As System.Windows.Forms.ComboBox
End Class
