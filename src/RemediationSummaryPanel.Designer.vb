<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RemediationSummaryPanel
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.tscRemSummary = New System.Windows.Forms.ToolStripContainer
        Me.tpRemSummary = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedPanel
        Me.tscAuditing = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedSplitContainer
        Me.ThemedSplitContainer1 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedSplitContainer
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.txtComments = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Label2 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label7 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label3 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.cboRemediationAction = New MicroFour.StrataFrame.UI.Windows.Forms.ComboBox
        Me.cboScore = New MicroFour.StrataFrame.UI.Windows.Forms.ComboBox
        Me.Label4 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.txtUserID = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.ThemedToolStrip1 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedToolStrip
        Me.tsbAddDetail = New System.Windows.Forms.ToolStripButton
        Me.tsbViewDetails = New System.Windows.Forms.ToolStripButton
        Me.tsbRemoveDetail = New System.Windows.Forms.ToolStripButton
        Me.Label6 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.lvwDetails = New MicroFour.StrataFrame.UI.Windows.Forms.ListView
        Me.colhDate = New System.Windows.Forms.ColumnHeader
        Me.colhTitle = New System.Windows.Forms.ColumnHeader
        Me.txtAuditComments = New System.Windows.Forms.TextBox
        Me.Label5 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.ttsRemediationSummary = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedToolStrip
        Me.tsbEdit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbUndo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbToggleAudit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbRefresh = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.tscRemSummary.ContentPanel.SuspendLayout()
        Me.tscRemSummary.TopToolStripPanel.SuspendLayout()
        Me.tscRemSummary.SuspendLayout()
        Me.tpRemSummary.SuspendLayout()
        Me.tscAuditing.Panel1.SuspendLayout()
        Me.tscAuditing.Panel2.SuspendLayout()
        Me.tscAuditing.SuspendLayout()
        Me.ThemedSplitContainer1.Panel1.SuspendLayout()
        Me.ThemedSplitContainer1.Panel2.SuspendLayout()
        Me.ThemedSplitContainer1.SuspendLayout()
        Me.ThemedToolStrip1.SuspendLayout()
        Me.ttsRemediationSummary.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tscRemSummary
        '
        '
        'tscRemSummary.ContentPanel
        '
        Me.tscRemSummary.ContentPanel.Controls.Add(Me.tpRemSummary)
        Me.tscRemSummary.ContentPanel.Size = New System.Drawing.Size(630, 406)
        Me.tscRemSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tscRemSummary.Location = New System.Drawing.Point(0, 0)
        Me.tscRemSummary.Name = "tscRemSummary"
        Me.tscRemSummary.Size = New System.Drawing.Size(630, 431)
        Me.tscRemSummary.TabIndex = 0
        Me.tscRemSummary.Text = "ToolStripContainer1"
        '
        'tscRemSummary.TopToolStripPanel
        '
        Me.tscRemSummary.TopToolStripPanel.Controls.Add(Me.ttsRemediationSummary)
        '
        'tpRemSummary
        '
        Me.tpRemSummary.Controls.Add(Me.tscAuditing)
        Me.tpRemSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpRemSummary.Location = New System.Drawing.Point(0, 0)
        Me.tpRemSummary.Name = "tpRemSummary"
        Me.tpRemSummary.Size = New System.Drawing.Size(630, 406)
        Me.tpRemSummary.TabIndex = 0
        '
        'tscAuditing
        '
        Me.tscAuditing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tscAuditing.Location = New System.Drawing.Point(0, 0)
        Me.tscAuditing.Name = "tscAuditing"
        Me.tscAuditing.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'tscAuditing.Panel1
        '
        Me.tscAuditing.Panel1.AutoScroll = True
        Me.tscAuditing.Panel1.Controls.Add(Me.ThemedSplitContainer1)
        Me.tscAuditing.Panel1MinSize = 166
        '
        'tscAuditing.Panel2
        '
        Me.tscAuditing.Panel2.Controls.Add(Me.txtAuditComments)
        Me.tscAuditing.Panel2.Controls.Add(Me.Label5)
        Me.tscAuditing.Size = New System.Drawing.Size(630, 406)
        Me.tscAuditing.SplitterDistance = 334
        Me.tscAuditing.TabIndex = 5
        '
        'ThemedSplitContainer1
        '
        Me.ThemedSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThemedSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ThemedSplitContainer1.Name = "ThemedSplitContainer1"
        '
        'ThemedSplitContainer1.Panel1
        '
        Me.ThemedSplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.ThemedSplitContainer1.Panel1.Controls.Add(Me.txtComments)
        Me.ThemedSplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.ThemedSplitContainer1.Panel1.Controls.Add(Me.Label7)
        Me.ThemedSplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.ThemedSplitContainer1.Panel1.Controls.Add(Me.cboRemediationAction)
        Me.ThemedSplitContainer1.Panel1.Controls.Add(Me.cboScore)
        Me.ThemedSplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.ThemedSplitContainer1.Panel1.Controls.Add(Me.txtUserID)
        Me.ThemedSplitContainer1.Panel1MinSize = 191
        '
        'ThemedSplitContainer1.Panel2
        '
        Me.ThemedSplitContainer1.Panel2.Controls.Add(Me.ThemedToolStrip1)
        Me.ThemedSplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.ThemedSplitContainer1.Panel2.Controls.Add(Me.lvwDetails)
        Me.ThemedSplitContainer1.Size = New System.Drawing.Size(630, 334)
        Me.ThemedSplitContainer1.SplitterDistance = 318
        Me.ThemedSplitContainer1.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Summary ID:"
        '
        'txtComments
        '
        Me.txtComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComments.BindingEditable = True
        Me.txtComments.BindingField = "Comment"
        Me.txtComments.BusinessObjectEvaluated = True
        Me.txtComments.Location = New System.Drawing.Point(6, 134)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(309, 197)
        Me.txtComments.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.IgnoreManageReadOnlyState = True
        Me.Label2.Location = New System.Drawing.Point(3, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.ParentContainer = Me
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "User:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.IgnoreManageReadOnlyState = True
        Me.Label7.Location = New System.Drawing.Point(3, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.ParentContainer = Me
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Comments:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.IgnoreManageReadOnlyState = True
        Me.Label3.Location = New System.Drawing.Point(3, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.ParentContainer = Me
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Score:"
        '
        'cboRemediationAction
        '
        Me.cboRemediationAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboRemediationAction.BindingField = "RemediationAction"
        Me.cboRemediationAction.BusinessObjectEvaluated = True
        Me.cboRemediationAction.FormattingEnabled = True
        Me.cboRemediationAction.Location = New System.Drawing.Point(87, 86)
        Me.cboRemediationAction.Name = "cboRemediationAction"
        Me.cboRemediationAction.ParentContainer = Me
        Me.cboRemediationAction.Size = New System.Drawing.Size(228, 21)
        Me.cboRemediationAction.TabIndex = 8
        Me.cboRemediationAction.TopMostItem.TopMostDescription = " "
        Me.cboRemediationAction.TopMostItem.TopMostValue = "0"
        '
        'cboScore
        '
        Me.cboScore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboScore.BindingField = "Score"
        Me.cboScore.BusinessObjectEvaluated = True
        Me.cboScore.FormattingEnabled = True
        Me.cboScore.Location = New System.Drawing.Point(87, 59)
        Me.cboScore.Name = "cboScore"
        Me.cboScore.ParentContainer = Me
        Me.cboScore.PopulateOnFormLoad = MicroFour.StrataFrame.UI.PopulateOnLoadOptions.None
        Me.cboScore.Size = New System.Drawing.Size(228, 21)
        Me.cboScore.TabIndex = 7
        Me.cboScore.TopMostItem.TopMostDescription = " "
        Me.cboScore.TopMostItem.TopMostValue = "-1000"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.IgnoreManageReadOnlyState = True
        Me.Label4.Location = New System.Drawing.Point(3, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.ParentContainer = Me
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Action:"
        '
        'txtUserID
        '
        Me.txtUserID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserID.BindingEditable = True
        Me.txtUserID.BindingField = "UserID"
        Me.txtUserID.BusinessObjectEvaluated = True
        Me.txtUserID.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtUserID.Enabled = False
        Me.txtUserID.IgnoreManageReadOnlyState = True
        Me.txtUserID.Location = New System.Drawing.Point(87, 33)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(228, 20)
        Me.txtUserID.TabIndex = 5
        '
        'ThemedToolStrip1
        '
        Me.ThemedToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAddDetail, Me.tsbViewDetails, Me.tsbRemoveDetail})
        Me.ThemedToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ThemedToolStrip1.Name = "ThemedToolStrip1"
        Me.ThemedToolStrip1.Size = New System.Drawing.Size(308, 25)
        Me.ThemedToolStrip1.TabIndex = 13
        Me.ThemedToolStrip1.Text = "ThemedToolStrip1"
        '
        'tsbAddDetail
        '
        Me.tsbAddDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddDetail.Name = "tsbAddDetail"
        Me.tsbAddDetail.Size = New System.Drawing.Size(60, 22)
        Me.tsbAddDetail.Text = "Add Detail"
        '
        'tsbViewDetails
        '
        Me.tsbViewDetails.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewDetails.Name = "tsbViewDetails"
        Me.tsbViewDetails.Size = New System.Drawing.Size(63, 22)
        Me.tsbViewDetails.Text = "View Detail"
        Me.tsbViewDetails.ToolTipText = "View the selected remediation detail"
        '
        'tsbRemoveDetail
        '
        Me.tsbRemoveDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRemoveDetail.Name = "tsbRemoveDetail"
        Me.tsbRemoveDetail.Size = New System.Drawing.Size(80, 22)
        Me.tsbRemoveDetail.Text = "Remove Detail"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.IgnoreManageReadOnlyState = True
        Me.Label6.Location = New System.Drawing.Point(3, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.ParentContainer = Me
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Details:"
        '
        'lvwDetails
        '
        Me.lvwDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwDetails.CausesValidation = False
        Me.lvwDetails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colhDate, Me.colhTitle})
        Me.lvwDetails.FullRowSelect = True
        Me.lvwDetails.HideSelection = False
        Me.lvwDetails.Location = New System.Drawing.Point(6, 59)
        Me.lvwDetails.MultiSelect = False
        Me.lvwDetails.Name = "lvwDetails"
        Me.lvwDetails.ParentContainer = Me
        Me.lvwDetails.PopulateOnFormLoad = MicroFour.StrataFrame.UI.PopulateOnLoadOptions.None
        Me.lvwDetails.Size = New System.Drawing.Size(299, 272)
        Me.lvwDetails.TabIndex = 12
        Me.lvwDetails.UseCompatibleStateImageBehavior = False
        Me.lvwDetails.View = System.Windows.Forms.View.Details
        '
        'colhDate
        '
        Me.colhDate.Text = "Date"
        Me.colhDate.Width = 72
        '
        'colhTitle
        '
        Me.colhTitle.Text = "Title"
        Me.colhTitle.Width = 218
        '
        'txtAuditComments
        '
        Me.txtAuditComments.AcceptsReturn = True
        Me.txtAuditComments.AcceptsTab = True
        Me.txtAuditComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAuditComments.Location = New System.Drawing.Point(0, 19)
        Me.txtAuditComments.Multiline = True
        Me.txtAuditComments.Name = "txtAuditComments"
        Me.txtAuditComments.Size = New System.Drawing.Size(630, 49)
        Me.txtAuditComments.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.IgnoreManageReadOnlyState = True
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.ParentContainer = Me
        Me.Label5.Size = New System.Drawing.Size(630, 19)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Audit Comments:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ttsRemediationSummary
        '
        Me.ttsRemediationSummary.Dock = System.Windows.Forms.DockStyle.None
        Me.ttsRemediationSummary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEdit, Me.ToolStripSeparator1, Me.tsbSave, Me.tsbUndo, Me.ToolStripSeparator2, Me.tsbToggleAudit, Me.ToolStripSeparator4, Me.tsbRefresh, Me.tsbClose})
        Me.ttsRemediationSummary.Location = New System.Drawing.Point(0, 0)
        Me.ttsRemediationSummary.Name = "ttsRemediationSummary"
        Me.ttsRemediationSummary.Size = New System.Drawing.Size(630, 25)
        Me.ttsRemediationSummary.Stretch = True
        Me.ttsRemediationSummary.TabIndex = 0
        '
        'tsbEdit
        '
        Me.tsbEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEdit.Name = "tsbEdit"
        Me.tsbEdit.Size = New System.Drawing.Size(29, 22)
        Me.tsbEdit.Text = "Edit"
        Me.tsbEdit.ToolTipText = "Edit the remediation summary"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSave
        '
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(35, 22)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.ToolTipText = "Save changes"
        '
        'tsbUndo
        '
        Me.tsbUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUndo.Name = "tsbUndo"
        Me.tsbUndo.Size = New System.Drawing.Size(36, 22)
        Me.tsbUndo.Text = "Undo"
        Me.tsbUndo.ToolTipText = "Undo all changes to the remediation."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbToggleAudit
        '
        Me.tsbToggleAudit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToggleAudit.Name = "tsbToggleAudit"
        Me.tsbToggleAudit.Size = New System.Drawing.Size(79, 22)
        Me.tsbToggleAudit.Text = "Show Auditing"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbRefresh
        '
        Me.tsbRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRefresh.Name = "tsbRefresh"
        Me.tsbRefresh.Size = New System.Drawing.Size(49, 22)
        Me.tsbRefresh.Text = "Refresh"
        Me.tsbRefresh.ToolTipText = "Refresh the remediation summary"
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 22)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.ToolTipText = "Close the form"
        '
        'RemediationSummaryPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tscRemSummary)
        Me.Name = "RemediationSummaryPanel"
        Me.Size = New System.Drawing.Size(630, 431)
        Me.tscRemSummary.ContentPanel.ResumeLayout(False)
        Me.tscRemSummary.TopToolStripPanel.ResumeLayout(False)
        Me.tscRemSummary.TopToolStripPanel.PerformLayout()
        Me.tscRemSummary.ResumeLayout(False)
        Me.tscRemSummary.PerformLayout()
        Me.tpRemSummary.ResumeLayout(False)
        Me.tscAuditing.Panel1.ResumeLayout(False)
        Me.tscAuditing.Panel2.ResumeLayout(False)
        Me.tscAuditing.Panel2.PerformLayout()
        Me.tscAuditing.ResumeLayout(False)
        Me.ThemedSplitContainer1.Panel1.ResumeLayout(False)
        Me.ThemedSplitContainer1.Panel1.PerformLayout()
        Me.ThemedSplitContainer1.Panel2.ResumeLayout(False)
        Me.ThemedSplitContainer1.Panel2.PerformLayout()
        Me.ThemedSplitContainer1.ResumeLayout(False)
        Me.ThemedToolStrip1.ResumeLayout(False)
        Me.ThemedToolStrip1.PerformLayout()
        Me.ttsRemediationSummary.ResumeLayout(False)
        Me.ttsRemediationSummary.PerformLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tscRemSummary As System.Windows.Forms.ToolStripContainer
    Friend WithEvents tpRemSummary As MicroFour.StrataFrame.UI.Windows.Forms.ThemedPanel
    Friend WithEvents ttsRemediationSummary As MicroFour.StrataFrame.UI.Windows.Forms.ThemedToolStrip
    Friend WithEvents tsbEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents tscAuditing As MicroFour.StrataFrame.UI.Windows.Forms.ThemedSplitContainer
    Friend WithEvents Label4 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label3 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label2 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents tsbToggleAudit As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtAuditComments As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents txtUserID As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label7 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label6 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents cboRemediationAction As MicroFour.StrataFrame.UI.Windows.Forms.ComboBox
    Friend WithEvents cboScore As MicroFour.StrataFrame.UI.Windows.Forms.ComboBox
    Friend WithEvents txtComments As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents lvwDetails As MicroFour.StrataFrame.UI.Windows.Forms.ListView
    Friend WithEvents ThemedSplitContainer1 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedSplitContainer
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ThemedToolStrip1 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedToolStrip
    Friend WithEvents tsbViewDetails As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAddDetail As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRemoveDetail As System.Windows.Forms.ToolStripButton
    Friend WithEvents colhDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colhTitle As System.Windows.Forms.ColumnHeader
End Class
