<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RamsStandardHeader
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
        Me.ramsHeader = New MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader(Me.components)
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ramsHeader
        '
        Me.ramsHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.ramsHeader.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.ramsHeader.HeaderImage = My.Resources.Resources.Earth
        Me.ramsHeader.Location = New System.Drawing.Point(0, 0)
        Me.ramsHeader.Name = "ramsHeader"
        Me.ramsHeader.ParentContainer = Me
        Me.ramsHeader.PrimaryGradient = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ramsHeader.PropertyToLocalize = "Title"
        Me.ramsHeader.SecondaryGradient = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ramsHeader.Size = New System.Drawing.Size(338, 60)
        Me.ramsHeader.TabIndex = 0
        Me.ramsHeader.TabStop = False
        Me.ramsHeader.TitleShadowColor = System.Drawing.Color.LightSteelBlue
        '
        'RamsStandardHeader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ramsHeader)
        Me.Name = "RamsStandardHeader"
        Me.Size = New System.Drawing.Size(338, 61)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ramsHeader As MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader

End Class
