<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RamsProjectHeader
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.tlpInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.lblProject = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.lblClient = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.lblClientNameTitle = New System.Windows.Forms.Label()
        Me.lblProjectNameTitle = New System.Windows.Forms.Label()
        Me.ramsHeader = New ThemedContainerIconRedrawIssueExample.RamsStandardHeader()
        Me.tlpInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpInfo
        '
        Me.tlpInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tlpInfo.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.tlpInfo.ColumnCount = 4
        Me.tlpInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpInfo.Controls.Add(Me.lblProject, 2, 0)
        Me.tlpInfo.Controls.Add(Me.lblClient, 0, 0)
        Me.tlpInfo.Controls.Add(Me.lblClientNameTitle, 1, 0)
        Me.tlpInfo.Controls.Add(Me.lblProjectNameTitle, 3, 0)
        Me.tlpInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpInfo.Location = New System.Drawing.Point(0, 59)
        Me.tlpInfo.Name = "tlpInfo"
        Me.tlpInfo.RowCount = 1
        Me.tlpInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.tlpInfo.Size = New System.Drawing.Size(426, 24)
        Me.tlpInfo.TabIndex = 8
        '
        'lblProject
        '
        Me.lblProject.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProject.IgnoreManageReadOnlyState = True
        Me.lblProject.Location = New System.Drawing.Point(212, 2)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.ParentContainer = Me
        Me.lblProject.Size = New System.Drawing.Size(64, 17)
        Me.lblProject.TabIndex = 7
        Me.lblProject.Text = "Project:"
        Me.lblProject.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClient
        '
        Me.lblClient.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClient.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClient.IgnoreManageReadOnlyState = True
        Me.lblClient.Location = New System.Drawing.Point(5, 2)
        Me.lblClient.Name = "lblClient"
        Me.lblClient.ParentContainer = Me
        Me.lblClient.Size = New System.Drawing.Size(54, 17)
        Me.lblClient.TabIndex = 6
        Me.lblClient.Text = "Client:"
        Me.lblClient.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClientNameTitle
        '
        Me.lblClientNameTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClientNameTitle.AutoEllipsis = True
        Me.lblClientNameTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientNameTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblClientNameTitle.Location = New System.Drawing.Point(67, 2)
        Me.lblClientNameTitle.Name = "lblClientNameTitle"
        Me.lblClientNameTitle.Size = New System.Drawing.Size(137, 20)
        Me.lblClientNameTitle.TabIndex = 8
        Me.lblClientNameTitle.Text = "client name"
        Me.lblClientNameTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProjectNameTitle
        '
        Me.lblProjectNameTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProjectNameTitle.AutoEllipsis = True
        Me.lblProjectNameTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectNameTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblProjectNameTitle.Location = New System.Drawing.Point(284, 2)
        Me.lblProjectNameTitle.Name = "lblProjectNameTitle"
        Me.lblProjectNameTitle.Size = New System.Drawing.Size(137, 18)
        Me.lblProjectNameTitle.TabIndex = 9
        Me.lblProjectNameTitle.Text = "Project name here..."
        Me.lblProjectNameTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ramsHeader
        '
        Me.ramsHeader.DetailText = "Detail text goes here..."
        Me.ramsHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.ramsHeader.Location = New System.Drawing.Point(0, 0)
        Me.ramsHeader.Name = "ramsHeader"
        Me.ramsHeader.ParentContainer = Me
        Me.ramsHeader.Size = New System.Drawing.Size(426, 59)
        Me.ramsHeader.TabIndex = 0
        Me.ramsHeader.Title = "Title..."
        '
        'RamsProjectHeader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlpInfo)
        Me.Controls.Add(Me.ramsHeader)
        Me.Name = "RamsProjectHeader"
        Me.Size = New System.Drawing.Size(426, 84)
        Me.tlpInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ramsHeader As ThemedContainerIconRedrawIssueExample.RamsStandardHeader
    Friend WithEvents tlpInfo As System.Windows.Forms.TableLayoutPanel
    Private WithEvents lblProject As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Private WithEvents lblClient As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Private WithEvents lblClientNameTitle As System.Windows.Forms.Label
    Private WithEvents lblProjectNameTitle As System.Windows.Forms.Label

End Class
