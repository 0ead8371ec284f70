<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectVendorBaseForm
    Inherits ThemedContainerIconRedrawIssueExample.RamsProjectBaseForm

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
        Me.tcVendorSelection = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedContainer()
        Me.cboSelectVendor = New MicroFour.StrataFrame.UI.Windows.Forms.ComboBox()
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        CType(Me.ramsHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tcVendorSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcVendorSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcVendorSelection
        '
        Me.tcVendorSelection.CloseButtonHotImage = My.Resources.Resources.view_hot
        Me.tcVendorSelection.CloseButtonNormalImage = My.Resources.Resources.view_normal
        Me.tcVendorSelection.CloseButtonPressedImage = My.Resources.Resources.view_pressed
        Me.tcVendorSelection.CloseButtonStyle = MicroFour.StrataFrame.UI.CloseButtonType.None
        Me.tcVendorSelection.Controls.Add(Me.cboSelectVendor)
        Me.tcVendorSelection.Controls.Add(Me.Label1)
        Me.tcVendorSelection.Dock = System.Windows.Forms.DockStyle.Top
        Me.tcVendorSelection.Location = New System.Drawing.Point(0, 84)
        Me.tcVendorSelection.Margin = New System.Windows.Forms.Padding(0)
        Me.tcVendorSelection.MinimizeBodyBehavior = MicroFour.StrataFrame.UI.MinimizeBodyBehaviorType.None
        Me.tcVendorSelection.Name = "tcVendorSelection"
        Me.tcVendorSelection.ParentContainer = Me
        Me.tcVendorSelection.Size = New System.Drawing.Size(559, 60)
        Me.tcVendorSelection.SpecialEffect = MicroFour.StrataFrame.UI.Windows.Forms.ApplicationThemeEffects.None
        Me.tcVendorSelection.TabIndex = 1
        Me.tcVendorSelection.Title = "Vendor: {0}"
        Me.tcVendorSelection.TitleForeColor = System.Drawing.Color.White
        Me.tcVendorSelection.TitlePrimaryColor = System.Drawing.Color.Goldenrod
        Me.tcVendorSelection.TitleSecondaryColor = System.Drawing.Color.DarkGoldenrod
        '
        'cboSelectVendor
        '
        Me.cboSelectVendor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSelectVendor.BusinessObjectEvaluated = True
        Me.cboSelectVendor.FormattingEnabled = True
        Me.cboSelectVendor.Location = New System.Drawing.Point(121, 32)
        Me.cboSelectVendor.Name = "cboSelectVendor"
        Me.cboSelectVendor.ParentContainer = Me
        Me.cboSelectVendor.Size = New System.Drawing.Size(426, 21)
        Me.cboSelectVendor.TabIndex = 1
        Me.cboSelectVendor.TopMostItem.TopMostDescription = " "
        Me.cboSelectVendor.TopMostItem.TopMostValue = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(5, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(110, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Vendor:"
        '
        'SelectVendorBaseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(559, 521)
        Me.Controls.Add(Me.tcVendorSelection)
        Me.Name = "SelectVendorBaseForm"
        Me.Controls.SetChildIndex(Me.ramsHeader, 0)
        Me.Controls.SetChildIndex(Me.tcVendorSelection, 0)
        CType(Me.ramsHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tcVendorSelection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcVendorSelection.ResumeLayout(False)
        Me.tcVendorSelection.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcVendorSelection As MicroFour.StrataFrame.UI.Windows.Forms.ThemedContainer
    Friend WithEvents cboSelectVendor As MicroFour.StrataFrame.UI.Windows.Forms.ComboBox
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
End Class
