<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RamsProjectBaseForm
    Inherits BaseForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RamsProjectBaseForm))
        Me.ramsHeader = New RamsProjectHeader
        Me.SuspendLayout()
        '
        'ramsHeader
        '
        Me.ramsHeader.DetailsFormatString = ""
        Me.ramsHeader.DetailText = "Detail text goes here..."
        Me.ramsHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.ramsHeader.Location = New System.Drawing.Point(0, 0)
        Me.ramsHeader.Name = "ramsHeader"
        Me.ramsHeader.ParentContainer = Me
        Me.ramsHeader.Size = New System.Drawing.Size(559, 84)
        Me.ramsHeader.TabIndex = 0
        Me.ramsHeader.Title = "Title..."
        '
        'RamsProjectBaseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(559, 521)
        Me.Controls.Add(Me.ramsHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RamsEditorBase"
        Me.Text = "RamsEditorBase"
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents ramsHeader As RamsProjectHeader
End Class
