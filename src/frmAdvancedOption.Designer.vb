<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedOption
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedOption))
        Me.FrameServices = New System.Windows.Forms.GroupBox()
        Me.chkServiceWebClient = New System.Windows.Forms.CheckBox()
        Me.chkServicesThemes = New System.Windows.Forms.CheckBox()
        Me.chkServiceTabletPC = New System.Windows.Forms.CheckBox()
        Me.chkServiceUxSms = New System.Windows.Forms.CheckBox()
        Me.chkServiceApplicationExperience = New System.Windows.Forms.CheckBox()
        Me.FrameAdvanced = New System.Windows.Forms.GroupBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblMoreToCome = New System.Windows.Forms.Label()
        Me.FrameServices.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameServices
        '
        Me.FrameServices.Controls.Add(Me.chkServiceWebClient)
        Me.FrameServices.Controls.Add(Me.chkServicesThemes)
        Me.FrameServices.Controls.Add(Me.chkServiceTabletPC)
        Me.FrameServices.Controls.Add(Me.chkServiceUxSms)
        Me.FrameServices.Controls.Add(Me.chkServiceApplicationExperience)
        Me.FrameServices.Location = New System.Drawing.Point(0, 3)
        Me.FrameServices.Name = "FrameServices"
        Me.FrameServices.Size = New System.Drawing.Size(352, 181)
        Me.FrameServices.TabIndex = 1
        Me.FrameServices.TabStop = False
        Me.FrameServices.Text = "Windows Services"
        '
        'chkServiceWebClient
        '
        Me.chkServiceWebClient.AutoSize = True
        Me.chkServiceWebClient.Location = New System.Drawing.Point(9, 108)
        Me.chkServiceWebClient.Name = "chkServiceWebClient"
        Me.chkServiceWebClient.Size = New System.Drawing.Size(75, 17)
        Me.chkServiceWebClient.TabIndex = 5
        Me.chkServiceWebClient.Text = "WebClient"
        Me.chkServiceWebClient.UseVisualStyleBackColor = True
        '
        'chkServicesThemes
        '
        Me.chkServicesThemes.AutoSize = True
        Me.chkServicesThemes.Location = New System.Drawing.Point(9, 85)
        Me.chkServicesThemes.Name = "chkServicesThemes"
        Me.chkServicesThemes.Size = New System.Drawing.Size(110, 17)
        Me.chkServicesThemes.TabIndex = 4
        Me.chkServicesThemes.Text = "Vista Aero Theme"
        Me.chkServicesThemes.UseVisualStyleBackColor = True
        '
        'chkServiceTabletPC
        '
        Me.chkServiceTabletPC.AutoSize = True
        Me.chkServiceTabletPC.Location = New System.Drawing.Point(9, 62)
        Me.chkServiceTabletPC.Name = "chkServiceTabletPC"
        Me.chkServiceTabletPC.Size = New System.Drawing.Size(139, 17)
        Me.chkServiceTabletPC.TabIndex = 2
        Me.chkServiceTabletPC.Text = "Tablet PC Input Service"
        Me.chkServiceTabletPC.UseVisualStyleBackColor = True
        '
        'chkServiceUxSms
        '
        Me.chkServiceUxSms.AutoSize = True
        Me.chkServiceUxSms.Location = New System.Drawing.Point(9, 39)
        Me.chkServiceUxSms.Name = "chkServiceUxSms"
        Me.chkServiceUxSms.Size = New System.Drawing.Size(153, 17)
        Me.chkServiceUxSms.TabIndex = 1
        Me.chkServiceUxSms.Text = "Desktop Window Manager"
        Me.chkServiceUxSms.UseVisualStyleBackColor = True
        '
        'chkServiceApplicationExperience
        '
        Me.chkServiceApplicationExperience.AutoSize = True
        Me.chkServiceApplicationExperience.Location = New System.Drawing.Point(9, 16)
        Me.chkServiceApplicationExperience.Name = "chkServiceApplicationExperience"
        Me.chkServiceApplicationExperience.Size = New System.Drawing.Size(134, 17)
        Me.chkServiceApplicationExperience.TabIndex = 0
        Me.chkServiceApplicationExperience.Text = "Application Experience"
        Me.chkServiceApplicationExperience.UseVisualStyleBackColor = True
        '
        'FrameAdvanced
        '
        Me.FrameAdvanced.Location = New System.Drawing.Point(3, 190)
        Me.FrameAdvanced.Name = "FrameAdvanced"
        Me.FrameAdvanced.Size = New System.Drawing.Size(349, 108)
        Me.FrameAdvanced.TabIndex = 2
        Me.FrameAdvanced.TabStop = False
        Me.FrameAdvanced.Text = "Advanced Settings"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(289, 314)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(63, 24)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 352)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(355, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'lblMoreToCome
        '
        Me.lblMoreToCome.AutoSize = True
        Me.lblMoreToCome.Location = New System.Drawing.Point(12, 320)
        Me.lblMoreToCome.Name = "lblMoreToCome"
        Me.lblMoreToCome.Size = New System.Drawing.Size(110, 13)
        Me.lblMoreToCome.TabIndex = 0
        Me.lblMoreToCome.Text = "More to come soon...."
        '
        'frmAdvancedOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 374)
        Me.Controls.Add(Me.lblMoreToCome)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.FrameAdvanced)
        Me.Controls.Add(Me.FrameServices)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvancedOption"
        Me.ShowInTaskbar = False
        Me.Text = "Advanced Tweaking Option"
        Me.FrameServices.ResumeLayout(False)
        Me.FrameServices.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FrameServices As System.Windows.Forms.GroupBox
    Friend WithEvents FrameAdvanced As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents chkServiceApplicationExperience As System.Windows.Forms.CheckBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents chkServiceWebClient As System.Windows.Forms.CheckBox
    Friend WithEvents chkServicesThemes As System.Windows.Forms.CheckBox
    Friend WithEvents chkServiceTabletPC As System.Windows.Forms.CheckBox
    Friend WithEvents chkServiceUxSms As System.Windows.Forms.CheckBox
    Friend WithEvents lblMoreToCome As System.Windows.Forms.Label
End Class
