Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReqRemediationForm
    Inherits ThemedContainerIconRedrawIssueExample.SelectVendorBaseForm
    
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RemediationSummaryPanel1 = New ThemedContainerIconRedrawIssueExample.RemediationSummaryPanel
        Me.tcRequirementInfo = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedContainer
        Me.lblRequirementName = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.lblRequirementKey = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label3 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label2 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        CType(Me.ramsHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RemediationSummaryPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tcRequirementInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcRequirementInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'ramsHeader
        '
        Me.ramsHeader.DetailText = "View vendor remediations for a requirement."
        Me.ramsHeader.Location = New System.Drawing.Point(0, 60)
        Me.ramsHeader.Title = "Requirement Remediation"
        '
        'RemediationSummaryPanel1
        '
        Me.RemediationSummaryPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RemediationSummaryPanel1.Location = New System.Drawing.Point(0, 208)
        Me.RemediationSummaryPanel1.Name = "RemediationSummaryPanel1"
        Me.RemediationSummaryPanel1.ParentContainer = Me
        Me.RemediationSummaryPanel1.ProjectID = 0
        Me.RemediationSummaryPanel1.RequirementKey = 0
        Me.RemediationSummaryPanel1.Size = New System.Drawing.Size(559, 313)
        Me.RemediationSummaryPanel1.TabIndex = 2
        Me.RemediationSummaryPanel1.VendorID = 0
        '
        'tcRequirementInfo
        '
        Me.tcRequirementInfo.CloseButtonHotImage = Global.ThemedContainerIconRedrawIssueExample.My.Resources.Resources.view_hot
        Me.tcRequirementInfo.CloseButtonNormalImage = Global.ThemedContainerIconRedrawIssueExample.My.Resources.Resources.view_normal
        Me.tcRequirementInfo.CloseButtonPressedImage = Global.ThemedContainerIconRedrawIssueExample.My.Resources.Resources.view_pressed
        Me.tcRequirementInfo.CloseButtonStyle = MicroFour.StrataFrame.UI.CloseButtonType.TitlebarImage
        Me.tcRequirementInfo.Controls.Add(Me.lblRequirementName)
        Me.tcRequirementInfo.Controls.Add(Me.lblRequirementKey)
        Me.tcRequirementInfo.Controls.Add(Me.Label3)
        Me.tcRequirementInfo.Controls.Add(Me.Label2)
        Me.tcRequirementInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.tcRequirementInfo.Location = New System.Drawing.Point(0, 144)
        Me.tcRequirementInfo.Name = "tcRequirementInfo"
        Me.tcRequirementInfo.ParentContainer = Me
        Me.tcRequirementInfo.Size = New System.Drawing.Size(559, 64)
        Me.tcRequirementInfo.SpecialEffect = MicroFour.StrataFrame.UI.Windows.Forms.ApplicationThemeEffects.GradientBackTitle
        Me.tcRequirementInfo.TabIndex = 3
        Me.tcRequirementInfo.Title = "Requirement: {0}"
        Me.tcRequirementInfo.TitleForeColor = System.Drawing.Color.White
        Me.tcRequirementInfo.TitlePrimaryColor = System.Drawing.Color.Peru
        Me.tcRequirementInfo.TitleSecondaryColor = System.Drawing.Color.Sienna
        '
        'lblRequirementName
        '
        Me.lblRequirementName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRequirementName.AutoEllipsis = True
        Me.lblRequirementName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRequirementName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblRequirementName.IgnoreManageReadOnlyState = True
        Me.lblRequirementName.Location = New System.Drawing.Point(224, 33)
        Me.lblRequirementName.Name = "lblRequirementName"
        Me.lblRequirementName.ParentContainer = Me
        Me.lblRequirementName.Size = New System.Drawing.Size(323, 23)
        Me.lblRequirementName.TabIndex = 3
        '
        'lblRequirementKey
        '
        Me.lblRequirementKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRequirementKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblRequirementKey.IgnoreManageReadOnlyState = True
        Me.lblRequirementKey.Location = New System.Drawing.Point(58, 33)
        Me.lblRequirementKey.Name = "lblRequirementKey"
        Me.lblRequirementKey.ParentContainer = Me
        Me.lblRequirementKey.Size = New System.Drawing.Size(100, 23)
        Me.lblRequirementKey.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.IgnoreManageReadOnlyState = True
        Me.Label3.Location = New System.Drawing.Point(164, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.ParentContainer = Me
        Me.Label3.Size = New System.Drawing.Size(54, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.IgnoreManageReadOnlyState = True
        Me.Label2.Location = New System.Drawing.Point(12, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.ParentContainer = Me
        Me.Label2.Size = New System.Drawing.Size(40, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Key:"
        '
        'ReqRemediationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(559, 521)
        Me.Controls.Add(Me.RemediationSummaryPanel1)
        Me.Controls.Add(Me.tcRequirementInfo)
        Me.Name = "ReqRemediationForm"
        Me.NoItemCaption = "<No Remediation>"
        Me.TitleTemplate = "{0} - Requirement Remediation"
        Me.Controls.SetChildIndex(Me.ramsHeader, 0)
        Me.Controls.SetChildIndex(Me.tcRequirementInfo, 0)
        Me.Controls.SetChildIndex(Me.RemediationSummaryPanel1, 0)
        CType(Me.ramsHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RemediationSummaryPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tcRequirementInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcRequirementInfo.ResumeLayout(False)
        Me.tcRequirementInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RemediationSummaryPanel1 As RemediationSummaryPanel
    Friend WithEvents tcRequirementInfo As MicroFour.StrataFrame.UI.Windows.Forms.ThemedContainer
    Friend WithEvents lblRequirementKey As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label3 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label2 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents lblRequirementName As MicroFour.StrataFrame.UI.Windows.Forms.Label
End Class
